Public Class frmClientes

    'Declaraciones
    Dim cn As New OleDb.OleDbConnection
    Dim daClientes As OleDb.OleDbDataAdapter
    Dim ds As New DataSet
    ''' <summary>
    ''' The file must sit next to the executable. The Jet 4.0 provider is only available to 32-bit
    ''' processes.
    ''' </summary>
    Dim nombreBBDD As String = Application.StartupPath & "\Ejemplo.mdb"
    Private WithEvents bs As New BindingSource
    Dim PosiciónActual As Long

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub frmClientes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Se configura el acceso a la base de datos
        ConfigurarAccesoADatos()

        'Se enlazan los datos
        EnlazarADatos()

        ' PositionChanged only fires when the position actually changes, and the list already
        ' starts at 0 after binding. Moving to the end and back forces the event, so lblPosición
        ' shows the first record's count.
        bs.MoveLast()
        bs.MoveFirst()

    End Sub

    Private Sub ConfigurarAccesoADatos()
        'Se conecta con la base de datos
        cn.ConnectionString = "PROVIDER=Microsoft.jet.oledb.4.0;" & _
        "Data Source=" & nombreBBDD

        cn.Open()

        'Se crea el adaptador de datos
        daClientes = New OleDb.OleDbDataAdapter("SELECT * FROM Clientes", cn)

        'Se rellena el conjunto de datos
        daClientes.Fill(ds, "Clientes")

        cn.Close()

        'Se define una clave para la tabla Clientes
        Dim Clave(0) As DataColumn
        Clave(0) = ds.Tables("Clientes").Columns("IdCliente")
        ' With IdCliente as the primary key, a repeated id raises ConstraintException, and an empty one
        ' NoNullAllowedException, when the row is committed by EndEdit. Both btnActualizar and
        ' FormClosing catch their common base, DataException.
        ds.Tables("Clientes").PrimaryKey = Clave

        'Se crea una comando generador
        Dim cb As New OleDb.OleDbCommandBuilder(daClientes)


    End Sub

    'Se crea una procedimiento para enlazarlos datos
    Private Sub EnlazarADatos()
        'Se enlazan los datos. Se enlaza el BindingSource con el DataSet y se especifica la tabla
        bs.DataSource = ds
        bs.DataMember = "Clientes"

        'Enlazar los objetos TextBox con el "BindingSource"
        txtIdCliente.DataBindings.Add(New Binding("Text", bs, "IdCliente", True))
        txtApellidos.DataBindings.Add(New Binding("Text", bs, "Apellidos", True))
        txtNombre.DataBindings.Add(New Binding("Text", bs, "Nombre", True))
        txtCiudad.DataBindings.Add(New Binding("Text", bs, "Ciudad", True))
        txtProvincia.DataBindings.Add(New Binding("Text", bs, "Provincia", True))
        txtCP.DataBindings.Add(New Binding("Text", bs, "CP", True))
    End Sub

    Private Sub bs_PositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles bs.PositionChanged, bs.ListChanged
        ' Position is zero-based, so position 0 of 5 rows reads "Pedido 1 de 5". An empty list
        ' reads "Pedido 0 de 0". ListChanged keeps the count right where a deletion leaves Position
        ' as it was, which raises no PositionChanged under Mono.
        lblPosición.Text = "Pedido " & bs.Position + 1 & " de " & bs.Count
    End Sub

    Private Sub btnSiguiente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSiguiente.Click
        If bs.Position < bs.Count - 1 Then
            bs.MoveNext()
        Else
            MessageBox.Show("Se ha llegado al último cliente", _
             Me.Text, MessageBoxButtons.OK, _
              MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub btnPrimero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrimero.Click
        bs.MoveFirst()
    End Sub

    Private Sub btnAnterior_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnterior.Click
        If bs.Position > 0 Then
            bs.MovePrevious()
        Else
            MessageBox.Show("Se ha llegado al primer cliente", _
            Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub btnÚltimo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnÚltimo.Click
        bs.MoveLast()
    End Sub

    Private Sub btnSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    Private Sub btnActualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActualizar.Click
        Try
            'Se confirman los cambios
            bs.EndEdit()
        Catch ex As System.Data.DataException
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try

        'Se actualizan los datos
        If ds.GetChanges Is Nothing = False Then
            Try
                ' The INSERT, UPDATE and DELETE commands come from the OleDbCommandBuilder created
                ' in ConfigurarAccesoADatos.
                daClientes.Update(ds, "Clientes")
                ds.AcceptChanges()
            Catch ex As System.Exception
                MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                ' This discards every pending change in the table, including edits made before the
                ' failing row. Rows that Update had already written stay in the file.
                ds.Tables("Clientes").RejectChanges()
                ' Mono does not show the rejected values in the bound boxes until the bindings are reset.
                bs.ResetBindings(False)
            End Try
        End If
    End Sub

    Private Sub btnBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBorrar.Click
        ' Current is Nothing when the table has no rows.
        If bs.Current Is Nothing = False Then
            If MessageBox.Show("¿Desea borrar el cliente actual?", Me.Text, _
            MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
            MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                'Se borra el registro
                bs.RemoveCurrent()
            End If
        End If
    End Sub

    Private Sub btnNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevo.Click
        'Se desactivan los botones no necesarios
        btnBorrar.Enabled = False
        btnSalir.Enabled = False
        btnNuevo.Enabled = False
        btnActualizar.Enabled = False
        ' Moving to another record commits the row made by AddNew. Navigation stays disabled so
        ' only Aceptar or Cancelar can end the new record.
        PanelNavegación.Enabled = False

        'Se visualizan los botones de aceptar y cancelar
        btnCancelar.Visible = True
        btnAceptar.Visible = True

        'Se almacena la ubicación del registro actual
        PosiciónActual = bs.Position

        'Se agrega un nuevo registro
        bs.AddNew()
        ' Mono's AddNew leaves Position on the former record; .NET moves to the new row, as here.
        bs.Position = bs.Count - 1
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        'No se ha efectuada ninguna modificación, se cancela la edición
        bs.CancelEdit()

        'Se activan los botones y el panel de navegación deshabilitado 
        'con anterioridad
        btnBorrar.Enabled = True
        btnSalir.Enabled = True
        btnNuevo.Enabled = True
        btnActualizar.Enabled = True
        PanelNavegación.Enabled = True

        'Se ocultan los botones Aceptar y Cancelar
        btnCancelar.Visible = False
        btnAceptar.Visible = False

        'Se restituye la ubicación almacenada
        bs.Position = PosiciónActual
    End Sub

    ''' <summary>
    ''' This method only restores the buttons. The new row is committed by the next EndEdit in
    ''' Actualizar, on closing, or by moving to another record.
    ''' </summary>
    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click


        'Se activan los botones y el panel de navegación deshabilitado 
        'con anterioridad
        btnBorrar.Enabled = True
        btnSalir.Enabled = True
        btnNuevo.Enabled = True
        btnActualizar.Enabled = True
        PanelNavegación.Enabled = True

        'Se ocultan los botones Aceptar y Cancelar
        btnCancelar.Visible = False
        btnAceptar.Visible = False
    End Sub

    Private Sub frmClientes_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            'Se confirman los cambios
            bs.EndEdit()
        Catch ex As System.Data.DataException
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            ' The form stays open so the repeated or empty key can be corrected.
            e.Cancel = True
            Exit Sub
        End Try

        'Se actualizan los datos
        If ds.GetChanges Is Nothing = False Then
            If MessageBox.Show("¿Guardar las modificaciones pendientes?", Me.Text, _
            MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                ' This runs the same save as Actualizar, also while Nuevo has disabled its button.
                ' If that save fails, its error is shown and changes are rejected, but the form still closes.
                btnActualizar_Click(btnActualizar, EventArgs.Empty)
            End If
        End If
    End Sub
End Class

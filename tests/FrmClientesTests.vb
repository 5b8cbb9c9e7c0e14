Imports GestiónDeClientes

' Drives the real frmClientes on a fresh copy of the sample database, where the form looks for it.
<TestFixture>
Public Class FrmClientesTests
    ''' <summary>
    ''' The sample database goes into the application's startup folder, which is the path the form
    ''' opens, so every test rewrites this one file.
    ''' </summary>
    Private ReadOnly bbdd As String = IO.Path.Combine(Application.StartupPath, "Ejemplo.mdb")
    Private frm As frmClientes

    <SetUp>
    Public Sub Abrir()
        ' File.Delete does nothing when the file is absent, so a first run works too. Deleting
        ' first means each test starts from the script's five clients rather than from rows an
        ' earlier test saved.
        IO.File.Delete(bbdd)
        Using cn As New SqliteConnection("Data Source=" & bbdd)
            cn.Open()
            ' The whole script is passed as one command text, and SQLite runs its statements one
            ' after another.
            Call New SqliteCommand(IO.File.ReadAllText(IO.Path.Combine(TestContext.CurrentContext.TestDirectory, "Ejemplo.sql")), cn).ExecuteNonQuery()
        End Using
        ' The form is created only after the file exists, because the connection opens with
        ' FailIfMissing and fails on a missing database.
        frm = New frmClientes()
        frm.Show()
    End Sub

    <TearDown>
    Public Sub Cerrar()
        frm.Dispose()
    End Sub

    Private Function Consultar(ByVal sql As String) As Object
        ' Each query opens its own connection, so it reads what the form's adapter actually wrote
        ' to the file, not the form's in-memory rows.
        Using cn As New SqliteConnection("Data Source=" & bbdd)
            cn.Open()
            ' ExecuteScalar returns the first column of the first row, or Nothing when no row
            ' matches. SQLite returns COUNT(*) as Long, hence the 5L and 6L in the asserts.
            Return New SqliteCommand(sql, cn).ExecuteScalar()
        End Using
    End Function

    ' What a user types reaches the row when focus leaves the box; the binding's WriteValue does the same.
    Private Sub Escribir(ByVal txt As TextBox, ByVal valor As String)
        txt.Text = valor
        ' This assumes the box's first binding is its Text binding.
        txt.DataBindings(0).WriteValue()
    End Sub

    ' Runs the action, clicks the button named boton ("Yes", "No", "OK") on the message box it opens,
    ' and returns that box's text, or Nothing when none opened.
    Private Function Responder(ByVal boton As String, ByVal accion As Action) As String
        Dim texto As String = Nothing
        ' A WinForms Timer ticks on the UI thread. The modal message box runs its own message
        ' loop, so ticks keep arriving while accion is blocked waiting for the box.
        Dim reloj As New Timer With {.Interval = 50}
        AddHandler reloj.Tick,
            Sub()
                ' ToList copies the list first, because clicking a button closes the box and
                ' changes Application.OpenForms during the loop.
                For Each caja As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If caja.GetType().Name = "MessageBoxForm" Then
                        ' The text is read through reflection from the box's non-public
                        ' msgbox_text field.
                        texto = caja.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(caja)
                        ' First throws if the box has no button with that caption, and the test
                        ' then fails.
                        caja.Controls.OfType(Of Button).First(Function(c) c.Text = boton).PerformClick()
                    End If
                Next
            End Sub
        ' The timer must start before accion, because accion does not return until the box is
        ' answered.
        reloj.Start()
        Try
            accion()
        Finally
            ' Disposing stops the ticks, so a later message box in the same test is not clicked by
            ' this timer.
            reloj.Dispose()
        End Try
        Return texto
    End Function

    <Test>
    Public Sub AbreEnElPrimerCliente()
        Assert.AreEqual({"1", "García López", "Ana", "Alcalá de Henares", "Madrid", "28801"},
                        {frm.txtIdCliente.Text, frm.txtApellidos.Text, frm.txtNombre.Text, frm.txtCiudad.Text, frm.txtProvincia.Text, frm.txtCP.Text})
        Assert.AreEqual("Pedido 1 de 5", frm.lblPosición.Text)
    End Sub

    <Test>
    Public Sub NavegaPorLosClientes()
        frm.btnSiguiente.PerformClick()
        Assert.AreEqual({"2", "Pedido 2 de 5"}, {frm.txtIdCliente.Text, frm.lblPosición.Text})
        frm.btnÚltimo.PerformClick()
        Assert.AreEqual({"5", "Pedido 5 de 5"}, {frm.txtIdCliente.Text, frm.lblPosición.Text})
        frm.btnAnterior.PerformClick()
        Assert.AreEqual({"4", "Pedido 4 de 5"}, {frm.txtIdCliente.Text, frm.lblPosición.Text})
        frm.btnPrimero.PerformClick()
        Assert.AreEqual({"1", "Pedido 1 de 5"}, {frm.txtIdCliente.Text, frm.lblPosición.Text})
    End Sub

    <Test>
    Public Sub AvisaEnLosExtremosYNoSeMueve()
        ' Anterior on the first client only shows a notice; the position stays at 1.
        Assert.AreEqual("Se ha llegado al primer cliente", Responder("OK", AddressOf frm.btnAnterior.PerformClick))
        Assert.AreEqual("Pedido 1 de 5", frm.lblPosición.Text)
        frm.btnÚltimo.PerformClick()
        Assert.AreEqual("Se ha llegado al último cliente", Responder("OK", AddressOf frm.btnSiguiente.PerformClick))
        Assert.AreEqual("Pedido 5 de 5", frm.lblPosición.Text)
    End Sub

    <Test>
    Public Sub ActualizarGuardaElCambio()
        Escribir(frm.txtCiudad, "Getafe")
        frm.btnActualizar.PerformClick()
        Assert.AreEqual("Getafe", Consultar("SELECT Ciudad FROM Clientes WHERE IdCliente = 1"))
    End Sub

    <Test>
    Public Sub ActualizarFallidoMuestraElErrorYRechazaLosCambios()
        ' Changing Nombre directly in the file makes the stored row differ from the original
        ' values the adapter holds. The builder's UPDATE matches on those originals, affects no
        ' row, and the adapter reports a concurrency violation.
        Consultar("UPDATE Clientes SET Nombre = 'Ana María' WHERE IdCliente = 1")
        Escribir(frm.txtCiudad, "Getafe")
        StringAssert.StartsWith("Concurrency violation", Responder("OK", AddressOf frm.btnActualizar.PerformClick))
        ' After the error the form rejects its changes, so the box shows the loaded city again.
        Assert.AreEqual("Alcalá de Henares", frm.txtCiudad.Text)
        Assert.AreEqual("Alcalá de Henares", Consultar("SELECT Ciudad FROM Clientes WHERE IdCliente = 1"))
    End Sub

    <Test>
    Public Sub BorrarPreguntaYBorraDelFichero()
        ' Answering No leaves the client in place.
        Assert.AreEqual("¿Desea borrar el cliente actual?", Responder("No", AddressOf frm.btnBorrar.PerformClick))
        Assert.AreEqual({"1", "Pedido 1 de 5"}, {frm.txtIdCliente.Text, frm.lblPosición.Text})
        Responder("Yes", AddressOf frm.btnBorrar.PerformClick)
        Assert.AreEqual({"2", "Pedido 1 de 4"}, {frm.txtIdCliente.Text, frm.lblPosición.Text})
        ' Until Actualizar sends the pending changes, the deletion exists only in memory; this
        ' call writes it to the file.
        frm.btnActualizar.PerformClick()
        Assert.IsNull(Consultar("SELECT IdCliente FROM Clientes WHERE IdCliente = 1"))
    End Sub

    Private Sub Nuevo(ByVal id As String)
        frm.btnNuevo.PerformClick()
        ' An empty id is one the user leaves untouched.
        If id <> "" Then Escribir(frm.txtIdCliente, id)
        Escribir(frm.txtApellidos, "Ortega Paz")
        Escribir(frm.txtNombre, "Elena")
        frm.btnAceptar.PerformClick()
    End Sub

    <Test>
    Public Sub NuevoAceptarYActualizarGuardaElCliente()
        ' Starting from client 2 checks two things: the new row is added at the end (6 of 6), and
        ' client 2 is left unchanged.
        frm.btnSiguiente.PerformClick()
        Nuevo("6")
        frm.btnActualizar.PerformClick()
        Assert.AreEqual("Pedido 6 de 6", frm.lblPosición.Text)
        Assert.AreEqual("Ortega Paz", Consultar("SELECT Apellidos FROM Clientes WHERE IdCliente = 6"))
        Assert.AreEqual("Martínez Ruiz", Consultar("SELECT Apellidos FROM Clientes WHERE IdCliente = 2"))
    End Sub

    <Test>
    Public Sub CancelarVuelveAlClienteAnteriorSinAñadir()
        frm.btnSiguiente.PerformClick()
        frm.btnNuevo.PerformClick()
        ' Nuevo adds a blank row at the end, so the label already reads 6 of 6 while the id box is
        ' still empty.
        Assert.AreEqual({"", "Pedido 6 de 6"}, {frm.txtIdCliente.Text, frm.lblPosición.Text})
        frm.btnCancelar.PerformClick()
        Assert.AreEqual({"2", "Martínez Ruiz", "Pedido 2 de 5"}, {frm.txtIdCliente.Text, frm.txtApellidos.Text, frm.lblPosición.Text})
        Assert.IsTrue(frm.btnNuevo.Enabled And Not frm.btnAceptar.Visible)
    End Sub

    ''' <summary>
    ''' "3" repeats an existing id and "" leaves it empty. Either way the update fails with a
    ''' message naming IdCliente, and the file keeps its five clients with client 3 unchanged.
    ''' </summary>
    <TestCase("3"), TestCase("")>
    Public Sub IdRepetidoOVacíoMuestraElErrorYNoEscribe(ByVal id As String)
        Nuevo(id)
        StringAssert.Contains("IdCliente", Responder("OK", AddressOf frm.btnActualizar.PerformClick))
        Assert.AreEqual(5L, Consultar("SELECT COUNT(*) FROM Clientes"))
        Assert.AreEqual("Sánchez Gil", Consultar("SELECT Apellidos FROM Clientes WHERE IdCliente = 3"))
    End Sub

    <Test>
    Public Sub SalirConCambiosPreguntaYGuarda()
        Escribir(frm.txtCiudad, "Getafe")
        ' Answering Yes to the save prompt writes the change and then hides the form.
        Assert.AreEqual("¿Guardar las modificaciones pendientes?", Responder("Yes", AddressOf frm.btnSalir.PerformClick))
        Assert.IsFalse(frm.Visible)
        Assert.AreEqual("Getafe", Consultar("SELECT Ciudad FROM Clientes WHERE IdCliente = 1"))
    End Sub

    <Test>
    Public Sub SalirSinGuardarNoEscribe()
        Escribir(frm.txtCiudad, "Getafe")
        Responder("No", AddressOf frm.btnSalir.PerformClick)
        Assert.IsFalse(frm.Visible)
        Assert.AreEqual("Alcalá de Henares", Consultar("SELECT Ciudad FROM Clientes WHERE IdCliente = 1"))
    End Sub

    <Test>
    Public Sub CerrarDuranteUnNuevoGuardaElCliente()
        frm.btnNuevo.PerformClick()
        Escribir(frm.txtIdCliente, "6")
        ' Closing while adding a client asks whether to save; answering Yes writes the new client,
        ' giving six rows.
        Responder("Yes", AddressOf frm.Close)
        Assert.AreEqual(6L, Consultar("SELECT COUNT(*) FROM Clientes"))
    End Sub

    <TestCase("3"), TestCase("")>
    Public Sub CerrarConIdRepetidoOVacíoDejaLaVentanaAbierta(ByVal id As String)
        Nuevo(id)
        ' When saving fails on close, the error is shown and the form stays open.
        StringAssert.Contains("IdCliente", Responder("OK", AddressOf frm.Close))
        Assert.IsTrue(frm.Visible)
    End Sub
End Class

-- Sample database: on Linux the build makes Ejemplo.mdb (SQLite) from this file; on Windows Ejemplo.mdb is an Access file with the same table.
CREATE TABLE Clientes (
    IdCliente INTEGER PRIMARY KEY,
    Apellidos TEXT,
    Nombre TEXT,
    Ciudad TEXT,
    Provincia TEXT,
    CP TEXT
);
INSERT INTO Clientes VALUES (1, 'García López', 'Ana', 'Alcalá de Henares', 'Madrid', '28801');
INSERT INTO Clientes VALUES (2, 'Martínez Ruiz', 'Luis', 'Sabadell', 'Barcelona', '08201');
INSERT INTO Clientes VALUES (3, 'Sánchez Gil', 'Marta', 'Écija', 'Sevilla', '41400');
INSERT INTO Clientes VALUES (4, 'Fernández Soto', 'Javier', 'Gijón', 'Asturias', '33201');
INSERT INTO Clientes VALUES (5, 'Romero Vidal', 'Lucía', 'Elche', 'Alicante', '03201');

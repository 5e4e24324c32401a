-- Schema of Prec_Unico.mdb, the program's database, as the stand-in for the Jet provider in
-- stubs/OleDb.vb reads it: the two tables, the view that Consulta lists, and the saved queries
-- that the forms run by name, with their parameters numbered in the order the forms add them.
CREATE TABLE db_01_Empresas (
    Nom_empresa VARCHAR(50),
    Ced_RUC VARCHAR(20),
    Dig_verificador VARCHAR(2),
    Ced_Patrono VARCHAR(20),
    Nom_RepLegal VARCHAR(50),
    Direccion VARCHAR(100),
    Tel_1 VARCHAR(8),
    Tel_2 VARCHAR(8),
    Fax VARCHAR(8),
    Fecha_propuesta VARCHAR(50)
);

CREATE TABLE db_04_Datos_precios (
    Renglon INTEGER PRIMARY KEY,
    Codigo VARCHAR(50),
    Marca_Modelo VARCHAR(250),
    Laboratorio_fabricante VARCHAR(250),
    Presentacion VARCHAR(250),
    Nombre_Comercial VARCHAR(250),
    Precio_ofertado VARCHAR(25),
    Clase_precio VARCHAR(250)
);

CREATE VIEW ConsultaDat AS
    SELECT Renglon, Codigo, Nombre_Comercial, Presentacion, Laboratorio_fabricante, Precio_ofertado, Clase_precio
    FROM db_04_Datos_precios;

CREATE TABLE Consultas_guardadas (
    Nombre VARCHAR(64) PRIMARY KEY,
    Sentencia TEXT NOT NULL
);

INSERT INTO Consultas_guardadas (Nombre, Sentencia) VALUES
('01AgregarEmpresa', 'INSERT INTO db_01_Empresas (Nom_empresa, Ced_RUC, Dig_verificador, Ced_Patrono, Nom_RepLegal, Direccion, Tel_1, Tel_2, Fax, Fecha_propuesta) VALUES (?1, ?2, ?3, ?4, ?5, ?6, ?7, ?8, ?9, ?10)'),
('03ModificarEmpresa', 'UPDATE db_01_Empresas SET Nom_empresa = ?1, Ced_RUC = ?2, Dig_verificador = ?3, Ced_Patrono = ?4, Nom_RepLegal = ?5, Direccion = ?6, Tel_1 = ?7, Tel_2 = ?8, Fax = ?9, Fecha_propuesta = ?10'),
('02EliminarEmpresa', 'DELETE FROM db_01_Empresas'),
('07AgregarPrecio', 'INSERT INTO db_04_Datos_precios (Renglon, Codigo, Marca_Modelo, Laboratorio_fabricante, Presentacion, Nombre_Comercial, Precio_ofertado, Clase_precio) VALUES (?1, ?2, ?3, ?4, ?5, ?6, ?7, ?8)'),
('09ModificarPrecio', 'UPDATE db_04_Datos_precios SET Codigo = ?2, Marca_Modelo = ?3, Laboratorio_fabricante = ?4, Presentacion = ?5, Nombre_Comercial = ?6, Precio_ofertado = ?7, Clase_precio = ?8 WHERE Renglon = ?1'),
('08EliminarPrecio', 'DELETE FROM db_04_Datos_precios WHERE Renglon = ?1');

-- The database of the cloakroom till (SQLite).
CREATE TABLE TipoVenta (IncluirEnTicket BOOLEAN, ImprimirTicketCambio BOOLEAN, ImprimirTicketRegalo BOOLEAN, ImprimirTicket BOOLEAN);
CREATE TABLE FormasdePago (IDFormaPago INTEGER, Descripcion TEXT, Prioridad INTEGER, ColorTicket INTEGER, Visible BOOLEAN);
CREATE TABLE ref_factura (nombre_ref TEXT, NumFactRealRelacionada INTEGER);
CREATE TABLE turno (nombre_turno TEXT, hora_apertura TEXT, hora_cierre TEXT);
CREATE TABLE factura (NumFactura INTEGER, Fecha, IdCliente, Cobrada, Descuento, Empleado, TipoDocumento, Total, Hora, IdEmpleado, TipoPago, HoraCobro, BaseImponible, Recargo, Propina, Anulada, NumCaja, DiaVenta, CifEmpresa, Enviada, Impresa);
CREATE TABLE configcajaropero (Id INTEGER, Precio_Con_Iva BOOLEAN, Redondear_Precio_Venta BOOLEAN);
CREATE TABLE Empleados (IdEmpleado INTEGER, Codigo TEXT, Nombre TEXT);
CREATE TABLE Entradas (Descripcion TEXT, Precio REAL, IVA REAL);
CREATE TABLE Colores (Nombre TEXT, Color INTEGER);
CREATE TABLE Traducciones (Texto TEXT, Traduccion TEXT);
CREATE TABLE FacturaElectronica (NumFactura INTEGER, NumFacReal INTEGER, Estado TEXT);

INSERT INTO ref_factura VALUES ('NumFactRealRelacionada', 1);
-- The screen's colours, as ARGB numbers.
INSERT INTO Colores VALUES ('letra', -16777216), ('hijo', -657931), ('resalto', -23296), ('fondoboton', -8531), ('marcoboton', -8355712), ('textbox', -1), ('foco', -128);

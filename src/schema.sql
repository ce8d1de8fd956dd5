-- Monitor's plaza database for MariaDB. The code spells tables in mixed case (DetalleTurno and
-- detalleturno), so the server runs with lower_case_table_names=1.
CREATE TABLE Casetas (
  CasetaID INT PRIMARY KEY,
  Caseta VARCHAR(60),
  Estatus INT NOT NULL DEFAULT 1,
  TopeRetiro DECIMAL(12,2),
  ToleranciaCorte INT NOT NULL DEFAULT 0
);
CREATE TABLE Usuario (
  UsuarioID INT PRIMARY KEY,
  Password VARCHAR(20) NOT NULL,
  UsuarioTipoID INT NOT NULL,
  Nombre VARCHAR(60) NOT NULL DEFAULT '',
  ApellidoPaterno VARCHAR(60) NOT NULL DEFAULT '',
  ApellidoMaterno VARCHAR(60) NOT NULL DEFAULT '',
  Activo VARCHAR(10) NOT NULL DEFAULT 'Activo',
  CasetaID INT
);
CREATE TABLE sc_log (
  ID INT AUTO_INCREMENT PRIMARY KEY,
  UserName VARCHAR(50),
  description VARCHAR(200),
  Inserted_date DATETIME
);
CREATE TABLE Carril (
  CasetaID INT NOT NULL,
  CarrilID INT NOT NULL,
  Cuerpo CHAR(1) NOT NULL,
  IP VARCHAR(40),
  TopeRetiro DECIMAL(12,2),
  EsExclusivo INT NOT NULL DEFAULT 0,
  PRIMARY KEY (CasetaID, CarrilID, Cuerpo)
);
-- An open shift has FechaFin 2000-01-01 and HoraFin 00:00:00; FechaCierre is its cut-off.
CREATE TABLE DetalleTurno (
  Consecutivo BIGINT AUTO_INCREMENT PRIMARY KEY,
  CasetaID INT NOT NULL,
  CarrilID INT NOT NULL,
  Cuerpo CHAR(1) NOT NULL,
  TurnoID INT NOT NULL,
  UsuarioID INT NOT NULL,
  OperacionID INT NOT NULL DEFAULT 1,
  FechaOperacion DATE NOT NULL,
  HoraInicio TIME NOT NULL,
  FechaFin DATE NOT NULL DEFAULT '2000-01-01',
  HoraFin TIME NOT NULL DEFAULT '00:00:00',
  FechaCierre DATETIME NOT NULL DEFAULT '2000-01-01 00:00:00',
  FolioCierre VARCHAR(20) NOT NULL DEFAULT ''
);
CREATE TABLE tipoalarma (
  TipoID INT PRIMARY KEY,
  Descripcion VARCHAR(100) NOT NULL DEFAULT ''
);
CREATE TABLE alarma (
  AlarmaID INT PRIMARY KEY,
  TipoID INT NOT NULL,
  Descripcion VARCHAR(100) NOT NULL DEFAULT ''
);
CREATE TABLE detallealarma (
  Consecutivo BIGINT AUTO_INCREMENT PRIMARY KEY,
  CasetaID INT,
  CarrilID INT,
  Cuerpo CHAR(1),
  TurnoID INT,
  UsuarioID INT,
  AlarmaID INT,
  Fecha DATE,
  Hora TIME,
  Descripcion VARCHAR(200),
  solicitud INT NOT NULL DEFAULT 0
);
CREATE TABLE tipoaccion (
  TipoAccionID INT PRIMARY KEY,
  Descripcion VARCHAR(60) NOT NULL
);
CREATE TABLE accionRemoto (
  TipoAccionID INT PRIMARY KEY,
  Activo INT NOT NULL DEFAULT 1
);
CREATE TABLE solicitud (
  SolicitudID BIGINT AUTO_INCREMENT PRIMARY KEY,
  Descripcion VARCHAR(200),
  FechaSolicitud DATETIME,
  FechaAtencion DATETIME,
  CarrilID INT,
  Cuerpo CHAR(1),
  TipoAccionID INT,
  Importe DECIMAL(12,2),
  JefeTurnoID INT,
  UsuarioID INT,
  Atendido INT NOT NULL DEFAULT 0,
  Consecutivo BIGINT
);
CREATE TABLE Aforo (
  ID BIGINT AUTO_INCREMENT PRIMARY KEY,
  CasetaID INT,
  CarrilID INT,
  Cuerpo CHAR(1),
  TurnoID INT,
  FechaOperacion DATE,
  HoraEvento TIME,
  PagoID VARCHAR(5),
  Importe_CR DECIMAL(12,2) NOT NULL DEFAULT 0,
  TarifaEE_CR DECIMAL(12,2) NOT NULL DEFAULT 0
);
-- TipoOperacion is FONDO (float) or RETIRO (withdrawal).
CREATE TABLE Operacion (
  ID BIGINT AUTO_INCREMENT PRIMARY KEY,
  CasetaID INT,
  CarrilID INT,
  Cuerpo CHAR(1),
  TurnoID INT,
  FechaOperacion DATE,
  HoraInicio TIME,
  TipoOperacion VARCHAR(10),
  Importe DECIMAL(12,2) NOT NULL DEFAULT 0
);
CREATE TABLE estadodispositivos (
  ID INT PRIMARY KEY,
  CasetaID INT,
  CarrilID INT,
  Cuerpo CHAR(1),
  Dispositivo VARCHAR(50),
  AlarmaID INT,
  Fecha DATETIME,
  Estatus VARCHAR(10)
);
CREATE TABLE Toll (
  NUMTAR VARCHAR(30) PRIMARY KEY,
  status INT NOT NULL DEFAULT 1,
  TIPO_TAG INT NOT NULL DEFAULT 0,
  Clase VARCHAR(10),
  SALDO DECIMAL(12,2) NOT NULL DEFAULT 0
);
-- Tag prefixes: a tag's letters (PreFijo, with #) get the suffix PosFijo in Toll's NUMTAR.
CREATE TABLE Antena (
  PreFijo VARCHAR(10) NOT NULL,
  PosFijo VARCHAR(10) NOT NULL DEFAULT '',
  Activo TINYINT(1) NOT NULL DEFAULT 1
);

INSERT INTO tipoaccion (TipoAccionID, Descripcion) VALUES
  (1, 'ABRIR'), (2, 'CERRAR'), (4, 'RETIRO'), (10, 'MENSAJE'), (16, 'COBRO TAG');
INSERT INTO accionRemoto (TipoAccionID, Activo) VALUES (4, 1), (10, 1), (16, 1);

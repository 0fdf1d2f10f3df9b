-- SirevRecep.accdb for the Access database engine stand-in (stubs/AccessDatabaseEngine), which runs
-- this SQLite script when the file is missing. Yes/No columns are BIT, dates DATETIME; the times of
-- Visita and Equipos are text. Text compares and sorts without regard to case, as in Access.

CREATE TABLE Visitantes (
    CveVisitante INTEGER PRIMARY KEY,
    NomVisitante TEXT COLLATE NOCASE,
    Empresa TEXT COLLATE NOCASE,
    Status TEXT COLLATE NOCASE,
    CategVisitante INTEGER,
    CveVisitado INTEGER,
    FchaIniVigencia DATETIME,
    FchaFinVigencia DATETIME,
    SwExamen BIT NOT NULL DEFAULT 0,
    FecExamen DATETIME,
    SwCapacitacion BIT NOT NULL DEFAULT 0,
    FecCapacitacion DATETIME,
    FecUltVisita DATETIME
);

-- Status 'A' active, 'B' removed.
CREATE TABLE Visitados (
    CveVisitado INTEGER PRIMARY KEY,
    NomVisitado TEXT COLLATE NOCASE,
    CveArea INTEGER,
    Extensión INTEGER,
    Ext_Asistente INTEGER,
    Status TEXT COLLATE NOCASE,
    Nomina TEXT COLLATE NOCASE,
    Categoria INTEGER,
    Turno INTEGER,
    N_Accion INTEGER
);

CREATE TABLE Area (
    CveArea INTEGER PRIMARY KEY,
    NumEmpresa INTEGER,
    NomArea TEXT COLLATE NOCASE,
    Piso TEXT COLLATE NOCASE,
    CveColorZona INTEGER
);

CREATE TABLE Empresas_Visitados (
    NumEmpresa INTEGER PRIMARY KEY,
    NomEmpresa TEXT COLLATE NOCASE,
    Status TEXT COLLATE NOCASE
);

-- A visit is open while FechaSalida is null.
CREATE TABLE Visita (
    CveVisitante INTEGER,
    CveVisitado INTEGER,
    Asunto TEXT COLLATE NOCASE,
    FechaEntrada DATETIME,
    HoraEntrada TEXT COLLATE NOCASE,
    PtoEntrada INTEGER,
    Gafete INTEGER,
    Comentario TEXT COLLATE NOCASE,
    Id_Usuario TEXT COLLATE NOCASE,
    FechaSalida DATETIME,
    HoraSalida TEXT COLLATE NOCASE,
    PtoSalida INTEGER
);

-- Appointments waiting for the visitor.
CREATE TABLE Visita_Espera (
    CveVisitante INTEGER,
    CveVisitado INTEGER,
    NomVisitante TEXT COLLATE NOCASE,
    Asunto TEXT COLLATE NOCASE,
    FechaEntrada DATETIME,
    HoraEspera DATETIME,
    HoraCita TEXT COLLATE NOCASE,
    Comentario TEXT COLLATE NOCASE,
    NumPersonas INTEGER,
    GrupoPersonas BIT NOT NULL DEFAULT 0,
    PtoEntrada INTEGER,
    EsUnaCita BIT NOT NULL DEFAULT 0,
    AutoOrigen INTEGER
);

-- Status 'D' free, 'U' in use by CveVisitante; Piso ' ' serves every floor.
CREATE TABLE Gafetes (
    NumGafete INTEGER PRIMARY KEY,
    Status TEXT COLLATE NOCASE,
    CveVisitante INTEGER,
    Piso TEXT COLLATE NOCASE
);

-- A Cve_Motivo_Especial above 0 takes no badge.
CREATE TABLE Motivos (
    Desc_Motivo TEXT COLLATE NOCASE,
    Cve_Motivo_Especial INTEGER
);

CREATE TABLE Vetados (
    CveVisitante INTEGER,
    Desc_Motivo TEXT COLLATE NOCASE
);

CREATE TABLE Covid (
    CveVisitante INTEGER,
    CveVisitado INTEGER,
    Aprobado BIT NOT NULL DEFAULT 0,
    FchaUltIngreso DATETIME,
    Sexo TEXT COLLATE NOCASE,
    Edad INTEGER,
    Telefono TEXT COLLATE NOCASE,
    Temperatura DOUBLE,
    Check0 BIT NOT NULL DEFAULT 0,
    Check1 BIT NOT NULL DEFAULT 0,
    Check2 BIT NOT NULL DEFAULT 0,
    Check3 BIT NOT NULL DEFAULT 0,
    Check4 BIT NOT NULL DEFAULT 0,
    Check5 BIT NOT NULL DEFAULT 0,
    Check6 BIT NOT NULL DEFAULT 0,
    Check7 BIT NOT NULL DEFAULT 0,
    Check8 BIT NOT NULL DEFAULT 0,
    Check9 BIT NOT NULL DEFAULT 0,
    Check10 BIT NOT NULL DEFAULT 0,
    Observaciones TEXT COLLATE NOCASE
);

-- A visitor's equipment: CveEquipo is a six-digit folio, CveSalida stays 0 while it is inside.
CREATE TABLE Equipos (
    CveEquipo TEXT COLLATE NOCASE,
    CveEntrada INTEGER,
    CveSalida INTEGER NOT NULL DEFAULT 0,
    Descripción TEXT COLLATE NOCASE,
    NumSerie TEXT COLLATE NOCASE,
    NumEmpresa INTEGER,
    FecEntrada DATETIME,
    HoraEntrada TEXT COLLATE NOCASE,
    FecSalida DATETIME,
    HoraSalida TEXT COLLATE NOCASE
);

-- Users are added by hand.
CREATE TABLE Usuarios (
    Id_Usuario TEXT COLLATE NOCASE PRIMARY KEY,
    Cve_PassWord TEXT COLLATE NOCASE,
    Nivel_Acceso INTEGER
);

CREATE TABLE Licencia (
    NumLicencias TEXT COLLATE NOCASE
);
INSERT INTO Licencia (NumLicencias) VALUES ('');

CREATE TABLE ParametrosGral (
    Folio_Ticket INTEGER
);

-- Employees' attendance: Entrada is true for an entry, false for an exit.
CREATE TABLE Registro_Visitados (
    CveVisitado INTEGER,
    Fecha DATETIME,
    Hora TEXT COLLATE NOCASE,
    PtoEntrada INTEGER,
    Entrada BIT NOT NULL DEFAULT 0
);

-- What the screens need and no screen maintains: a company with one area, visit reasons and free
-- badges.
INSERT INTO Empresas_Visitados (NumEmpresa, NomEmpresa, Status) VALUES (1, 'MI EMPRESA', 'A');
INSERT INTO Area (CveArea, NumEmpresa, NomArea, Piso, CveColorZona) VALUES (1, 1, 'RECEPCION', 'PB', 0);
INSERT INTO Motivos (Desc_Motivo, Cve_Motivo_Especial) VALUES ('JUNTA DE TRABAJO', 0), ('ENTREGA DE DOCUMENTOS', 0),
    ('ENTREVISTA DE TRABAJO', 0), ('PROVEEDOR', 0), ('VISITA PERSONAL', 0);
WITH RECURSIVE N(NumGafete) AS (SELECT 1 UNION ALL SELECT NumGafete + 1 FROM N WHERE NumGafete < 20)
INSERT INTO Gafetes (NumGafete, Status, CveVisitante, Piso) SELECT NumGafete, 'D', 0, ' ' FROM N;

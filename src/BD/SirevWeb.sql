-- SirevWeb.accdb for the Access database engine stand-in (stubs/AccessDatabaseEngine), which runs
-- this SQLite script when the file is missing. It stands in for the cloud pre-registration
-- database: FechaCita is text dd/MM/yyyy, HoraCita text "hh:mm am", SwBajada 'N' new or 'S'
-- downloaded. Text compares without regard to case, as in Access.
CREATE TABLE Preregistro (
    CveClteWeb TEXT COLLATE NOCASE,
    NomVisitante TEXT COLLATE NOCASE,
    NomVisitado TEXT COLLATE NOCASE,
    FechaCita TEXT COLLATE NOCASE,
    HoraCita TEXT COLLATE NOCASE,
    EmprVisitante TEXT COLLATE NOCASE,
    SwBajada TEXT COLLATE NOCASE
);

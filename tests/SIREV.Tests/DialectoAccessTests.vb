' The Access SQL that the program writes, run through Lee_Registros and Actualiza_Tabla on fresh databases.
<TestFixture>
Public Class DialectoAccessTests
    <SetUp>
    Public Sub Prepara()
        BasesNuevas()
    End Sub

    Private Function Fechas(ByVal C_Sql As String) As List(Of Object)
        Dim L_Lector As LectorRegistros = Lee_Registros(C_Sql, GC_ConexRecep)
        Fechas = New List(Of Object)
        While L_Lector.Read()
            Fechas.Add(L_Lector(0))
        End While
    End Function

    <Test>
    Public Sub LiteralesDeFecha_AñoPrimero_MesPrimeroSiEsValido_SinoEnLaCultura()
        Actualiza_Tabla("INSERT INTO Visita (CveVisitante, FechaEntrada) VALUES (1, #2026/12/05 23:59#)", GC_ConexRecep)
        Actualiza_Tabla("INSERT INTO Visita (CveVisitante, FechaEntrada) VALUES (2, #05/12/2026#)", GC_ConexRecep)
        Actualiza_Tabla("INSERT INTO Visita (CveVisitante, FechaEntrada) VALUES (3, #25/12/2026#)", GC_ConexRecep)
        CollectionAssert.AreEqual({#12/5/2026 11:59:00 PM#, #5/12/2026#, #12/25/2026#}, Fechas("SELECT FechaEntrada FROM Visita ORDER BY CveVisitante"))
        CollectionAssert.AreEqual({1}, Fechas("SELECT CveVisitante FROM Visita WHERE FechaEntrada>=#2026/12/01# And FechaEntrada<=#2026/12/15 23:59#"))
    End Sub

    <Test>
    Public Sub TextoEnColumnasDeFecha_SeConvierteComoAccess()
        Actualiza_Tabla("INSERT INTO Visita (CveVisitante, FechaEntrada, HoraEntrada) VALUES (1, '15/12/2026', '14:30')", GC_ConexRecep)
        Actualiza_Tabla("UPDATE Visita SET FechaSalida='16/dic/2026', HoraSalida='06:25:52 p. m.' WHERE CveVisitante=1", GC_ConexRecep)
        Actualiza_Tabla("INSERT INTO Visita_Espera (CveVisitante, HoraEspera) VALUES (1, '14:30')", GC_ConexRecep)
        Dim L_Visita As LectorRegistros = Lee_Registros("SELECT FechaEntrada, FechaSalida, HoraEntrada FROM Visita", GC_ConexRecep)
        Assert.AreEqual(#12/15/2026#, L_Visita(0))
        Assert.AreEqual(#12/16/2026#, L_Visita(1))
        Assert.AreEqual("14:30", L_Visita(2))
        Assert.AreEqual(#12/30/1899 2:30:00 PM#, Lee_Registros("SELECT HoraEspera FROM Visita_Espera", GC_ConexRecep)(0))
    End Sub

    <Test>
    Public Sub Funciones_IsNull_Left_YFormatComparadoConNumero()
        Actualiza_Tabla("INSERT INTO Visita (CveVisitante, FechaEntrada) VALUES (1, #2026/12/14#)", GC_ConexRecep)
        Actualiza_Tabla("INSERT INTO Visita (CveVisitante, FechaEntrada, FechaSalida) VALUES (2, #2026/12/15#, #2026/12/15#)", GC_ConexRecep)
        Actualiza_Tabla("INSERT INTO Visitantes (CveVisitante, NomVisitante) VALUES (1, 'JUAN PEREZ')", GC_ConexRecep)
        CollectionAssert.AreEqual({1}, Fechas("SELECT CveVisitante FROM Visita WHERE IsNull(FechaSalida)"))
        CollectionAssert.AreEqual({1}, Fechas("SELECT CveVisitante FROM Visita WHERE Format(FechaEntrada,'yyyyMMdd')<20261215"))
        CollectionAssert.AreEqual({"JUAN"}, Fechas("SELECT Left(NomVisitante, 4) FROM Visitantes"))
    End Sub

    <Test>
    Public Sub SiNoEsBooleano_YElLectorDaLaPrimeraFilaAntesDeRead()
        Assert.AreEqual(False, Lee_Registros("SELECT UsaGafetes FROM Parámetros", GC_ConexLocal)(0))
        Assert.AreEqual(1, Actualiza_Tabla("UPDATE Parámetros SET UsaGafetes=True", GC_ConexLocal))
        Assert.AreEqual(True, Lee_Registros("SELECT UsaGafetes FROM Parámetros", GC_ConexLocal)(0))

        Dim L_Gafetes As LectorRegistros = Lee_Registros("SELECT NumGafete FROM Gafetes WHERE NumGafete<=2 ORDER BY NumGafete", GC_ConexRecep)
        Assert.IsTrue(L_Gafetes.HasRows)
        Assert.AreEqual(1, L_Gafetes(0))
        Assert.IsTrue(L_Gafetes.Read())
        Assert.AreEqual(1, L_Gafetes(0))
        Assert.IsTrue(L_Gafetes.Read())
        Assert.AreEqual(2, L_Gafetes(0))
        Assert.IsFalse(L_Gafetes.Read())
    End Sub
End Class

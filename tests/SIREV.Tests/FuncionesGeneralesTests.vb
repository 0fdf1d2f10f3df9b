''' <summary>
''' Checks four general helpers: the three-character company code in both directions, the lock on a
''' file that waits while another handle holds it, and the collapsing of spaces in names.
''' </summary>
<TestFixture>
Public Class FuncionesGeneralesTests
    <Test>
    Public Sub Empresa_Web_CodificaYDecodificaTresDigitos()
        Assert.AreEqual("MLJ", Empresa_Web("123", True))
        Assert.AreEqual("123", Empresa_Web("MLJ", False))
        ' A round trip must give back the digits it started from.
        Assert.AreEqual("989", Empresa_Web(Empresa_Web("989", True), False))
    End Sub

    <Test>
    Public Sub Empresa_Web_LetraDesconocidaDaNueveYDiferenciaNegativaDa999()
        Assert.AreEqual("923", Empresa_Web("?LJ", False))
        Assert.AreEqual("999", Empresa_Web("DEJ", False))
    End Sub

    <Test>
    Public Sub BloqueaSemaforo_AbiertoPorOtro_EsperaAQueLoSuelte()
        ' The test writes its own lock file where BloqueaSemaforo is expected to look for the name
        ' Prueba. It holds that file with no sharing until a pool thread closes it half a second
        ' later.
        Dim C_Semaforo As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Conecciones", "Prueba.Txt")
        File.WriteAllText(C_Semaforo, "Archivo Semaforo")
        Dim S_Otro As New FileStream(C_Semaforo, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
        Threading.Tasks.Task.Delay(500).ContinueWith(Sub(T) S_Otro.Close())
        Dim R_Reloj As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew()
        Dim N_Arch As Integer = BloqueaSemaforo("Prueba")
        ' 400 rather than 500 leaves slack for timer granularity.
        Assert.GreaterOrEqual(R_Reloj.ElapsedMilliseconds, 400)
        Assert.Throws(Of IOException)(Sub() File.Open(C_Semaforo, FileMode.Open, FileAccess.ReadWrite, FileShare.None).Close())
        DesbloqueaSemaforo(N_Arch)
    End Sub

    <Test>
    Public Sub Un_Espacio_DejaUnSoloEspacioEntrePalabras()
        Assert.AreEqual("JUAN PEREZ LOPEZ", Un_Espacio("  JUAN   PEREZ  LOPEZ "))
    End Sub
End Class

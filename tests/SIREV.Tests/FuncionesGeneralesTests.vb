<TestFixture>
Public Class FuncionesGeneralesTests
    <Test>
    Public Sub Empresa_Web_CodificaYDecodificaTresDigitos()
        Assert.AreEqual("MLJ", Empresa_Web("123", True))
        Assert.AreEqual("123", Empresa_Web("MLJ", False))
        Assert.AreEqual("989", Empresa_Web(Empresa_Web("989", True), False))
    End Sub

    <Test>
    Public Sub Empresa_Web_LetraDesconocidaDaNueveYDiferenciaNegativaDa999()
        Assert.AreEqual("923", Empresa_Web("?LJ", False))
        Assert.AreEqual("999", Empresa_Web("DEJ", False))
    End Sub

    <Test>
    Public Sub Un_Espacio_DejaUnSoloEspacioEntrePalabras()
        Assert.AreEqual("JUAN PEREZ LOPEZ", Un_Espacio("  JUAN   PEREZ  LOPEZ "))
    End Sub
End Class

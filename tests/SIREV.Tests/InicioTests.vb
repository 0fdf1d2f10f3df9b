''' <summary>
''' Opens the start form with no installation key file. It checks that the form asks for the key,
''' that the logo's tooltip is fixed text, and that a wrong key is refused.
''' </summary>
<TestFixture>
Public Class InicioTests
    Private ReadOnly MC_ArchClave As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Conecciones", "InstallKeyVS.txt")

    <SetUp>
    Public Sub Prepara()
        ' Resets the collected messages and starts answering dialogs. Deleting the key file makes
        ' each test start as a first installation.
        Vigila()
        File.Delete(MC_ArchClave)
    End Sub

    <Test>
    Public Sub Inicio_SinClaveDeInstalacion_PideLaClaveConElUsuarioDeshabilitado()
        Using F As New Sirev_Ini
            F.Show()
            Assert.IsTrue(F.PanActiva.Visible)
            Assert.IsFalse(F.TxtUsuario.Enabled)
            StringAssert.StartsWith("SE REQUIERE CLAVE DE INSTALACION", F.LblAct.Text)
            Assert.AreEqual("Clave de Instalación:", F.LblAct2.Text)
        End Using
    End Sub

    <Test>
    Public Sub LaAyudaDelLogo_NoMuestraNingunaClave()
        Using F As New Sirev_Ini
            F.Show()
            Evento(F.ImgSirev, "OnMouseHover", EventArgs.Empty)
            Assert.AreEqual("Sistema para Recepción de Visitantes, Propiedad de Pelleza® 2020", F.ToolSirev.GetToolTip(F.ImgSirev))
        End Using
    End Sub

    <Test>
    Public Sub ClaveDeInstalacionIncorrecta_SeRechazaSinEscribirNada()
        Using F As New Sirev_Ini
            F.Show()
            F.TxtActiva.Text = "123"
            ' Enter goes through OnKeyDown, so the message box raised there is answered by
            ' Pantalla's timer while it is open.
            Tecla(F.TxtActiva, Keys.Enter)
            CollectionAssert.AreEqual({"CLAVE DE INSTALACIÓN INCORRECTA"}, Mensajes)
            Assert.AreEqual("", F.TxtActiva.Text)
            Assert.IsFalse(File.Exists(MC_ArchClave))
        End Using
    End Sub
End Class

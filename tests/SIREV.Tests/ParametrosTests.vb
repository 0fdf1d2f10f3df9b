''' <summary>
''' Drives the parameters form (Sirev_Par) on fresh databases. It checks what saving leaves in the
''' globals, in the Parámetros and ParametrosGral tables and in files under the program's folder.
''' Each test either reaches the form through Sirev_Pri with an AlAbrir action, or shows it directly
''' through AbreParametros. Dialogs the form opens itself are answered by Pantalla's timer. Tests
''' that touch shared globals or files put them back in Finally.
''' </summary>
<TestFixture>
Public Class ParametrosTests
    Private ReadOnly MC_Varias As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Imagen", "Varias")

    <SetUp>
    Public Sub Prepara()
        Vigila()
        BasesNuevas()
        ' What login and Sirev_Ini_Load leave set.
        GC_Empresa = "PELLEZA" : GC_UsuarioSirev = "RECEPCION" : GN_Edificio = 1 : GC_TitUbic = "PISO"
        GN_PtoEntrada = 1 : GB_Comentarios = False : GB_ManejaFoto = False : GC_TipoUsuario = "S"
    End Sub

    ''' <summary>
    ''' Shows Sirev_Par and hands it to A_Accion: the dialogs it opens are then answered by Pantalla,
    ''' which does not reach a dialog opened from inside an AlAbrir action.
    ''' </summary>
    Private Sub AbreParametros(ByVal A_Accion As Action(Of Sirev_Par))
        Using F_Par As New Sirev_Par
            F_Par.Show()
            A_Accion(F_Par)
        End Using
    End Sub

    <Test>
    Public Sub Guardar_EscribeParametrosYGlobalesQueElInicioLeeDeNuevo()
        ' Sirev_Pri opens Sirev_Par itself, so the edits are made by Pantalla's timer when that
        ' window appears. The assertions after the click rely on it returning only once that
        ' window has closed.
        AlAbrir("Sirev_Par", Sub(F)
                                 Dim P As Sirev_Par = F
                                 P.ChkFotoDig.Checked = True
                                 ' The apostrophe checks that the name reaches the database
                                 ' intact.
                                 P.TxtEmpresa.Text = "ACME O'BRIEN"
                                 P.MasPto.Text = "3"
                                 P.BtnModif.PerformClick()
                             End Sub)
        Using F_Pri As New Sirev_Pri
            F_Pri.Show()
            F_Pri.BtnParametros.PerformClick()
        End Using
        Assert.IsTrue(GB_ManejaFoto)
        Assert.AreEqual("ACME O'BRIEN", GC_Empresa)
        Assert.AreEqual(3, GN_PtoEntrada)
        ' As Sirev_Ini_Load reads them at the next start.
        GL_LectorGral1 = Lee_Registros("SELECT Identificación, Empresa, PtoEntrada FROM Parámetros", GC_ConexLocal)
        GL_LectorGral1.Read()
        ' The photo checkbox is stored in the Identificación column.
        Assert.IsTrue(GL_LectorGral1(0))
        Assert.AreEqual("ACME O'BRIEN", GL_LectorGral1(1))
        Assert.AreEqual(3, GL_LectorGral1(2))
    End Sub

    <Test>
    Public Sub EmpresaEnBlanco_SeRechazaSinGuardar()
        ' Read before the attempt, so the table can be compared afterwards whatever the fresh
        ' script put there.
        Dim C_Empresa As String = Lee_Registros("SELECT Empresa FROM Parámetros", GC_ConexLocal)(0)
        AbreParametros(Sub(P)
                           ' Only spaces: the form must treat this as blank.
                           P.TxtEmpresa.Text = "  "
                           P.BtnModif.PerformClick()
                           ' The form stays open after the refusal.
                           Assert.IsTrue(P.Visible)
                       End Sub)
        CollectionAssert.AreEqual({"NO HA PROPORCIONADO EL NOMBRE DE LA EMPRESA, REVISE..."}, Mensajes)
        Assert.AreEqual("PELLEZA", GC_Empresa)
        Assert.AreEqual(C_Empresa, Lee_Registros("SELECT Empresa FROM Parámetros", GC_ConexLocal)(0))
    End Sub

    <Test>
    Public Sub FolioDelTicket_SeInsertaSinRenglonYDespuesSeActualiza()
        Dim C_FolioMostrado As String = ""
        ' With no row in ParametrosGral, the first save has to insert one. The second open must
        ' show 25, and the second save must update that row, leaving one row holding 26.
        Actualiza_Tabla("DELETE FROM ParametrosGral", GC_ConexRecep)
        AbreParametros(Sub(P)
                           P.TxtFolio.Text = "25"
                           P.BtnModif.PerformClick()
                       End Sub)
        AbreParametros(Sub(P)
                           C_FolioMostrado = P.TxtFolio.Text
                           P.TxtFolio.Text = "26"
                           P.BtnModif.PerformClick()
                       End Sub)
        Assert.AreEqual("25", C_FolioMostrado)
        Dim T_Folios As DataTable = Registros_DGView("SELECT Folio_Ticket FROM ParametrosGral", "Folios", GC_ConexRecep).Tables(0)
        Assert.AreEqual(1, T_Folios.Rows.Count)
        Assert.AreEqual(26, T_Folios.Rows(0)(0))
    End Sub

    <Test>
    Public Sub CarpetaDeLaCamara_EscribeElArchivoQueLeeElInicio()
        Dim C_Archivo As String = GC_RutaLocal & "\Conecciones\Ruta_CamaraVS.txt"
        ' GC_RutaCamara is shared by all tests, so its previous value is restored in Finally,
        ' along with deleting the file.
        Dim C_Anterior As String = GC_RutaCamara
        AlAbrir("SirRutaImgs", Sub(F)
                                   Dim R As SirRutaImgs = F
                                   R.TxtCarpeta.Text = "/tmp/FotosCamara"
                                   R.BtnAcepta.PerformClick()
                               End Sub)
        AbreParametros(Sub(P)
                           P.ChkFotoDig.Checked = True
                           ' BtnFotoDig opens SirRutaImgs, which the AlAbrir action fills and
                           ' accepts.
                           P.BtnFotoDig.PerformClick()
                       End Sub)
        Try
            Assert.AreEqual("/tmp/FotosCamara", GC_RutaCamara)
            ' As login reads it.
            Assert.AreEqual("/tmp/FotosCamara", File.ReadAllText(C_Archivo, System.Text.Encoding.Default).Replace(vbNewLine, ""))
        Finally
            GC_RutaCamara = C_Anterior
            File.Delete(C_Archivo)
        End Try
    End Sub

    <Test>
    Public Sub LogoNuevo_SeGuardaComoEmprPriW()
        Dim C_Png As String = Path.Combine(Path.GetTempPath(), "LogoPrueba.png")
        Using B_Logo As New Bitmap(40, 30)
            B_Logo.Save(C_Png, Imaging.ImageFormat.Png)
        End Using
        AlAbrir("SirLogoFondo", Sub(F)
                                    Dim L As SirLogoFondo = F
                                    L.TxtLogo.Text = C_Png
                                    ' Clicked from the message loop, so that Pantalla answers its message.
                                    L.BeginInvoke(New MethodInvoker(AddressOf L.BtnAcepta.PerformClick))
                                End Sub)
        AbreParametros(Sub(P) P.BtnLogoFondo.PerformClick())
        Try
            ' Read through a byte copy, so the bitmap does not keep the file open and the Delete
            ' in Finally can remove it.
            Using Img_Logo As Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(Path.Combine(MC_Varias, "Empr_Pri_W.bmp"))))
                ' The PNG given is stored as a BMP of the same size.
                Assert.AreEqual(Imaging.ImageFormat.Bmp, Img_Logo.RawFormat)
                Assert.AreEqual(40, Img_Logo.Width)
            End Using
            ' Only the logo was given, so no background is written.
            Assert.IsFalse(File.Exists(Path.Combine(MC_Varias, "FondoSirev_W.bmp")))
            CollectionAssert.AreEqual({"LAS NUEVAS IMAGENES SE VERAN LA PROXIMA VEZ QUE SE CARGUE EL PROGRAMA"}, Mensajes)
        Finally
            File.Delete(Path.Combine(MC_Varias, "Empr_Pri_W.bmp"))
        End Try
    End Sub
End Class

''' <summary>
''' The folder where the camera (GN_OpcABC = 1) or the scanner (GN_OpcABC = 2) leaves its
''' pictures, opened from Sirev_Par. Accepting sets the global and writes the file that login reads.
''' </summary>
Public Class SirRutaImgs
    Private Sub SirRutaImgs_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = Sirev_Ini.Icon
        Me.BackgroundImage = Sirev_Ini.BackgroundImage
        ' Any value other than 1 is treated as the scanner, so only 1 selects the camera folder.
        If GN_OpcABC = 1 Then
            LblTitulo.Text = "CARPETA DE LAS FOTOGRAFIAS DE LA CAMARA"
            TxtCarpeta.Text = GC_RutaCamara
        Else
            LblTitulo.Text = "CARPETA DE LAS IDENTIFICACIONES ESCANEADAS"
            TxtCarpeta.Text = GC_RutaEscaner
        End If
    End Sub

    Private Sub BtnCambia_Click(sender As Object, e As EventArgs) Handles BtnCambia.Click
        ' The folder browser opens at the folder currently shown, and canceling it leaves the text
        ' unchanged.
        FB_Carpeta.SelectedPath = TxtCarpeta.Text
        If FB_Carpeta.ShowDialog() = DialogResult.OK Then TxtCarpeta.Text = FB_Carpeta.SelectedPath
    End Sub

    Private Sub BtnAcepta_Click(sender As Object, e As EventArgs) Handles BtnAcepta.Click
        If GN_OpcABC = 1 Then
            GC_RutaCamara = TxtCarpeta.Text
            ' The file is overwritten with the path alone, so the next login reads it; the global
            ' already applies in this session.
            My.Computer.FileSystem.WriteAllText(GC_RutaLocal & "\Conecciones\Ruta_CamaraVS.txt", GC_RutaCamara, False)
        Else
            GC_RutaEscaner = TxtCarpeta.Text
            My.Computer.FileSystem.WriteAllText(GC_RutaLocal & "\Conecciones\Ruta_ScanerVS.txt", GC_RutaEscaner, False)
        End If
        Me.Close()
    End Sub

    Private Sub BtnCancelar_Click(sender As Object, e As EventArgs) Handles BtnCancelar.Click
        ' Canceling changes neither the global nor the file.
        Me.Close()
    End Sub
End Class

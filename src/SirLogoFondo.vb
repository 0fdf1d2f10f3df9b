''' <summary>
''' The company logo and the screens' background, opened from Sirev_Par. The pictures chosen are
''' saved as Empr_Pri_W.bmp and FondoSirev_W.bmp, which Sirev_Ini_Load puts in place at the next
''' start (the pictures in use stay open until then).
''' </summary>
Public Class SirLogoFondo
    Private Sub SirLogoFondo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = Sirev_Ini.Icon
        Me.BackgroundImage = Sirev_Ini.BackgroundImage
        ImgLogo.Image = Sirev_Ini.ImgLogInicial.Image
        ImgFondo.Image = Sirev_Ini.BackgroundImage
    End Sub

    Private Sub BtnLogo_Click(sender As Object, e As EventArgs) Handles BtnLogo.Click
        If OF_Imagen.ShowDialog() = DialogResult.OK Then TxtLogo.Text = OF_Imagen.FileName
    End Sub

    Private Sub BtnFondo_Click(sender As Object, e As EventArgs) Handles BtnFondo.Click
        If OF_Imagen.ShowDialog() = DialogResult.OK Then TxtFondo.Text = OF_Imagen.FileName
    End Sub

    Private Sub TxtLogo_TextChanged(sender As Object, e As EventArgs) Handles TxtLogo.TextChanged
        ImgLogo.Image = Image.FromFile(TxtLogo.Text)
    End Sub

    Private Sub TxtFondo_TextChanged(sender As Object, e As EventArgs) Handles TxtFondo.TextChanged
        ImgFondo.Image = Image.FromFile(TxtFondo.Text)
    End Sub

    Private Sub BtnAcepta_Click(sender As Object, e As EventArgs) Handles BtnAcepta.Click
        ' The picture goes through a FileStream: GDI+ under Mono does not take the backslashes of
        ' a path.
        If TxtLogo.Text <> "" Then
            Using Archivo As New IO.FileStream(GC_RutaAplica & "\Imagen\Varias\Empr_Pri_W.bmp", IO.FileMode.Create)
                ImgLogo.Image.Save(Archivo, Imaging.ImageFormat.Bmp)
            End Using
        End If
        If TxtFondo.Text <> "" Then
            Using Archivo As New IO.FileStream(GC_RutaAplica & "\Imagen\Varias\FondoSirev_W.bmp", IO.FileMode.Create)
                ImgFondo.Image.Save(Archivo, Imaging.ImageFormat.Bmp)
            End Using
        End If
        If TxtLogo.Text <> "" Or TxtFondo.Text <> "" Then
            MsgBox("LAS NUEVAS IMAGENES SE VERAN LA PROXIMA VEZ QUE SE CARGUE EL PROGRAMA", MsgBoxStyle.Information, "A T E N C I Ó N")
        End If
        Me.Close()
    End Sub

    Private Sub BtnCancelar_Click(sender As Object, e As EventArgs) Handles BtnCancelar.Click
        Me.Close()
    End Sub
End Class

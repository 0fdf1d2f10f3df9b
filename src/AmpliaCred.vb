Imports System.IO

''' <summary>
''' The visitor's ID picture, enlarged. The caption is GA_DatosGral(10), the key and the name.
''' </summary>
Public Class AmpliaCred
    Dim MB_Salir As Boolean

    Private Sub AmpliaCred_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim LC_Archivo As String

        Me.Icon = Sirev_Ini.Icon
        Me.Text = GA_DatosGral(10)

        ' From the visit's detail the picture is the stored ID named by the 6-digit key; from the
        ' registration window GA_DatosGral(9) holds the file.
        If GB_VieneDeDetalleVisita Then
            LC_Archivo = GC_RutaAplica & "\Imagen\IDsDocum\" & Format(GN_CveVisitante, "000000") & ".JPG"
        Else
            LC_Archivo = GA_DatosGral(9)
        End If

        If Trim(Dir(LC_Archivo)) = "" Then
            MsgBox("ESTE VISITANTE NO TIENE IDENTIFICACIÓN GUARDADA", MsgBoxStyle.Exclamation, "A T E N C I Ó N")
            ' Closing is left to Shown, once the form is on screen.
            MB_Salir = True
            Exit Sub
        End If

        ' Read through a stream closed at once, so the file stays free to be replaced or deleted.
        Dim SnImgCred As New FileStream(LC_Archivo, FileMode.Open, FileAccess.Read)
        ImgCred.Image = New Bitmap(Image.FromStream(SnImgCred))
        SnImgCred.Close()
    End Sub

    Private Sub AmpliaCred_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If MB_Salir Then Close()
    End Sub

    Private Sub BtnCerrar_Click(sender As Object, e As EventArgs) Handles BtnCerrar.Click
        Close()
    End Sub
End Class

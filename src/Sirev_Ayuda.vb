Option Strict Off

Imports System.Drawing.Drawing2D
Imports System.Drawing
Public Class Sirev_Ayuda

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click

        Me.Close()

    End Sub
    Private Sub Sirev_Ayuda_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = Sirev_Ini.Icon
        Me.BackgroundImage = Sirev_Ini.BackgroundImage
        LblSirevVer.Text = "SIREV® versión " & GC_Versión
        LblEmpresa.Text = GC_Empresa
        ' The year range always ends with the current year, taken from the clock each time the
        ' window loads.
        LblPelleza.Text = "PELLEZA 2002 - " & Trim(Str(Year(Now)))
    End Sub

    'Se invoca el Manual del Usuario que está en la carpeta Ayuda en formato pdf.
    Private Sub BtnManual_Click(sender As System.Object, e As System.EventArgs) Handles BtnManual.Click
        Dim LN_Ret As Integer
        Me.Cursor = Cursors.WaitCursor
        ' The path is wrapped in quotes because the file name has spaces. Wait=True blocks until
        ' Explorer returns, so the wait cursor stays until then.
        LN_Ret = Shell("Explorer """ & GC_RutaLocal & "\Ayuda\SIREV MANUAL DEL USUARIO.pdf""", AppWinStyle.MaximizedFocus, True)
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub LinkPelleza_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkPelleza.LinkClicked
        System.Diagnostics.Process.Start("www.pelleza.example")
    End Sub

    Private Sub LinkMail_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkMail.LinkClicked
        Dim mensaje As String

        mensaje = "Solicitud de soporte / información"
        ' The mailto address opens the default mail client with the subject already filled in.
        System.Diagnostics.Process.Start("mailto:info@pelleza.example?subject=" & mensaje)
    End Sub

End Class

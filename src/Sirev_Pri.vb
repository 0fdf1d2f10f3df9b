''' <summary>
''' The main window that Sirev_Ini opens after login: a button for each screen. Closing it ends
''' the program through Sirev_Ini, the main form, whose Closing releases the connection file.
''' </summary>
Public Class Sirev_Pri
    Private Sub Sirev_Pri_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = Sirev_Ini.Icon
        Me.BackgroundImage = Sirev_Ini.BackgroundImage
        Text = "SIREV® Sistema de Recepción de Visitantes Ver: " & GC_Versión & " - Usuario: " & GC_Usuario
    End Sub

    Private Sub BtnParametros_Click(sender As Object, e As EventArgs) Handles BtnParametros.Click
        Dim F_Par As New Sirev_Par
        F_Par.ShowDialog()
        F_Par.Dispose()
    End Sub

    Private Sub BtnAcercaDe_Click(sender As Object, e As EventArgs) Handles BtnAcercaDe.Click
        Dim F_Ayuda As New Sirev_Ayuda
        F_Ayuda.ShowDialog()
        F_Ayuda.Dispose()
    End Sub

    Private Sub BtnSalir_Click(sender As Object, e As EventArgs) Handles BtnSalir.Click
        Close()
    End Sub

    Private Sub Sirev_Pri_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Sirev_Ini.Close()
    End Sub
End Class

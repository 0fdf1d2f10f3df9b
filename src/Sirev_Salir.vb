''' <summary>
''' Shows three exit choices and stores the one picked in the shared value GN_OpcABC (1 return, 2
''' cut, 3 provisional exit) before the form closes. Closing it another way leaves GN_OpcABC
''' unchanged.
''' </summary>
Public Class Sirev_Salir
    ' Evento Load del Foprmulario ******************************************************************************
    Private Sub Sirev_Salir_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Copies the icon and background from Sirev_Ini so both forms look the same.
        Me.Icon = Sirev_Ini.Icon
        Me.BackgroundImage = Sirev_Ini.BackgroundImage
    End Sub
    ' Evento Click en botón REGRESAR ***************************************************************************
    Private Sub BtnRegresa_Click(sender As Object, e As EventArgs) Handles BtnRegresa.Click

        ' Each button sets GN_OpcABC before Close, so the choice is already stored when the form
        ' is gone.
        GN_OpcABC = 1
        Me.Close()

    End Sub
    ' Evento Click en botón CORTE ******************************************************************************
    Private Sub BtnCorte_Click(sender As Object, e As EventArgs) Handles BtnCorte.Click

        GN_OpcABC = 2
        Me.Close()

    End Sub
    ' Evento Click en botón SALIDA PROVISIONAL *****************************************************************
    Private Sub BtnSalir_Click(sender As Object, e As EventArgs) Handles BtnSalir.Click

        GN_OpcABC = 3
        Me.Close()

    End Sub
    ' Evento Activate del Foprmulario **************************************************************************
    Private Sub Sirev_Salir_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated

        ' Runs on every activation, so keyboard focus always comes back to the provisional-exit
        ' button.
        BtnSalir.Focus()

    End Sub

End Class

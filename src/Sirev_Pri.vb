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

    Private Sub BtnRegVisitas_Click(sender As Object, e As EventArgs) Handles BtnRegVisitas.Click
        Abre_Ventana(New SirevRegVis)
    End Sub

    Private Sub BtnCatVisitados_Click(sender As Object, e As EventArgs) Handles BtnCatVisitados.Click
        Abre_Ventana(New CatVisitados01)
    End Sub

    Private Sub BtnParametros_Click(sender As Object, e As EventArgs) Handles BtnParametros.Click
        Abre_Ventana(New Sirev_Par)
    End Sub

    Private Sub BtnAcercaDe_Click(sender As Object, e As EventArgs) Handles BtnAcercaDe.Click
        Abre_Ventana(New Sirev_Ayuda)
    End Sub

    ''' <summary>Opens a screen as a dialog; GN_NumRep, for a report screen that needs it, is set first.</summary>
    Private Sub Abre_Ventana(ByVal F_Ventana As Form)
        F_Ventana.ShowDialog()
        F_Ventana.Dispose()
    End Sub

    Private Sub BtnConCitas_Click(sender As Object, e As EventArgs) Handles BtnConCitas.Click
        GN_NumRep = 12
        Abre_Ventana(New ConCitas)
    End Sub

    Private Sub BtnConCovid_Click(sender As Object, e As EventArgs) Handles BtnConCovid.Click
        GN_NumRep = 16
        Abre_Ventana(New ConCovid)
    End Sub

    Private Sub BtnConIngresos_Click(sender As Object, e As EventArgs) Handles BtnConIngresos.Click
        GN_NumRep = 13
        Abre_Ventana(New ConContTranspProv)
    End Sub

    Private Sub BtnConNotifica_Click(sender As Object, e As EventArgs) Handles BtnConNotifica.Click
        GN_NumRep = 14
        Abre_Ventana(New ConContTranspProv)
    End Sub

    Private Sub BtnConEquipos_Click(sender As Object, e As EventArgs) Handles BtnConEquipos.Click
        Abre_Ventana(New ConEquipoVtes)
    End Sub

    Private Sub BtnConFicha_Click(sender As Object, e As EventArgs) Handles BtnConFicha.Click
        Abre_Ventana(New ConFichaVisitante)
    End Sub

    ' With visits still open Sirev_Salir asks: 1 returns to the program, 2 makes the shift cut
    ' (every open visit gets its exit here and its badge is freed) and ends, 3 ends without it.
    Private Sub BtnSalir_Click(sender As Object, e As EventArgs) Handles BtnSalir.Click
        GL_LectorGral1 = Lee_Registros("SELECT CveVisitante FROM Visita WHERE IsNull(FechaSalida)", GC_ConexRecep)
        Dim B_HayVisitas As Boolean = GL_LectorGral1.HasRows
        GL_LectorGral1.Close()

        If B_HayVisitas Then
            Dim F_Salir As New Sirev_Salir
            F_Salir.ShowDialog()
            F_Salir.Dispose()
            If GN_OpcABC = 1 Then Return

            If GN_OpcABC = 2 Then
                Dim N_Sem As Integer = BloqueaSemaforo("Gafetes")
                Actualiza_Tabla("UPDATE Gafetes SET Status='D' WHERE NumGafete IN (SELECT Gafete FROM Visita WHERE IsNull(FechaSalida))", GC_ConexRecep)
                DesbloqueaSemaforo(N_Sem)
                Actualiza_Tabla("UPDATE Visita SET FechaSalida=?, HoraSalida=?, PtoSalida=? WHERE IsNull(FechaSalida)", GC_ConexRecep,
                                Today, Format(Now, "Long Time"), GN_PtoEntrada)
            End If
        End If
        Close()
    End Sub

    Private Sub Sirev_Pri_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Sirev_Ini.Close()
    End Sub
End Class

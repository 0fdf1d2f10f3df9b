''' <summary>
''' Lets the user pick a range of appointment dates and passes a query for that range to
''' Prepara_Datos_Y_Reporte. Pressing Enter moves focus from DTP_Ini to DTP_Fin and then to
''' BtnContinuar, so the whole range can be entered from the keyboard. On load, both pickers start
''' at today. On continue, the range is checked and widened to whole days, then built into the SQL
''' text along with a readable period caption.
''' </summary>
Public Class ConCitas

    Private Sub BtnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnCancelar.Click
        Me.Close()
    End Sub

    Private Sub DTP_Ini_KeyDown(sender As Object, e As KeyEventArgs) Handles DTP_Ini.KeyDown

        If e.KeyValue = Keys.Return Then

            ' Suppressing the key press means the picker does no further processing of Enter, so
            ' only the focus move happens.
            e.SuppressKeyPress = True

            DTP_Fin.Focus()

        End If

    End Sub

    Private Sub DTP_Fin_KeyDown(sender As Object, e As KeyEventArgs) Handles DTP_Fin.KeyDown

        If e.KeyValue = Keys.Return Then

            e.SuppressKeyPress = True

            BtnContinuar.Focus()

        End If

    End Sub

    Private Sub ConCitas_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Icon = Sirev_Ini.Icon

        BackgroundImage = Sirev_Ini.BackgroundImage

        DTP_Ini.Value = Today

        DTP_Fin.Value = Today

    End Sub

    Private Sub BtnContinuar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnContinuar.Click

        Dim FecIni As String : Dim FecFin As String : Dim Cadena_SQL As String : Dim Periodo As String

        ' Year-month-day digits compare as numbers in date order. Equal dates pass the check, so a
        ' single-day range is allowed.
        FecIni = Format(DTP_Ini.Value, "yyyyMMdd") : FecFin = Format(DTP_Fin.Value, "yyyyMMdd")

        If Val(FecIni) > Val(FecFin) Then

            MsgBox("FECHA FINAL DEL PERIODO NO PUEDE SER MENOR A LA INICIAL, REVISE...", MsgBoxStyle.Critical, "A T E N C I Ó N")

            DTP_Fin.Focus() : Exit Sub

        End If

        ' Starting at 00:00 and ending at 23:59 widens the range to whole days, so BETWEEN
        ' includes entries timed during the final day.
        FecIni = Format(DTP_Ini.Value, "yyyy/MM/dd") & " 00:00"

        FecFin = Format(DTP_Fin.Value, "yyyy/MM/dd") & " 23:59"

        ' The LEFT JOINs keep every waiting visit in the range even when no matching visitor,
        ' visited person, area or company is found. Those columns then come back empty. The # date
        ' delimiters and nested join parentheses follow Access SQL syntax.
        Cadena_SQL = "SELECT Visita_Espera.FechaEntrada, Visita_Espera.HoraCita, " &
                     "Visitantes.NomVisitante, Visitantes.Empresa, Visitados.NomVisitado, " &
                     "Empresas_Visitados.NomEmpresa, Area.NomArea " &
                     "FROM ( ( ( ( Visita_Espera LEFT JOIN Visitantes ON " &
                     "Visitantes.CveVisitante = Visita_Espera.CveVisitante ) LEFT JOIN Visitados ON " &
                     "Visitados.CveVisitado = Visita_Espera.CveVisitado ) LEFT JOIN Area ON " &
                     "Area.CveArea = Visitados.CveArea ) LEFT JOIN Empresas_Visitados ON " &
                     "Empresas_Visitados.NumEmpresa = Area.NumEmpresa ) " &
                     "WHERE Visita_Espera.FechaEntrada " &
                     "BETWEEN #" & FecIni & "# AND #" & FecFin & "# " &
                     "ORDER BY Visita_Espera.FechaEntrada, Visita_Espera.HoraEspera"

        Periodo = "PERIODO DEL : " & Format(DTP_Ini.Value, "dd/MM/yyyy") & "    AL : " & Format(DTP_Fin.Value, "dd/MM/yyyy")

        Call Prepara_Datos_Y_Reporte(Cadena_SQL, Periodo, "", "")

    End Sub

End Class

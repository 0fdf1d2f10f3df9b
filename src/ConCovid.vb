''' <summary>
''' Lets the user pick a date range and produces a report of Covid screening records in that range.
''' Load styles the window from Sirev_Ini and sets both pickers to today. The Enter key moves focus
''' from start date to end date to the Continue button. Continue rejects a start after the end,
''' builds a query joining each Covid row to its visitor and visited names, and passes it with a
''' period caption to Prepara_Datos_Y_Reporte.
''' </summary>
Public Class ConCovid

    Private Sub ConCovid_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Copies the icon and background from Sirev_Ini so this window matches it.
        Icon = Sirev_Ini.Icon
        BackgroundImage = Sirev_Ini.BackgroundImage

        DTP_Ini.Value = Today
        DTP_Fin.Value = Today

    End Sub

    '=================================================================
    '= ACCIONES SOBRE LOS CONTROLES DE LA FORMA
    '=================================================================

    Private Sub BtnCancelar_Click_1(sender As Object, e As EventArgs) Handles BtnCancelar.Click

        Close()

    End Sub

    Private Sub DTP_Ini_KeyDown(sender As Object, e As KeyEventArgs) Handles DTP_Ini.KeyDown

        ' SuppressKeyPress stops the picker from handling Enter itself, so the key only moves
        ' focus.
        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            DTP_Fin.Focus()
        End If

    End Sub

    Private Sub DTP_Fin_KeyDown(sender As Object, e As KeyEventArgs) Handles DTP_Fin.KeyDown

        ' Focus lands on Continue, so a further Enter activates that button.
        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            BtnContinuar.Focus()
        End If

    End Sub

    Private Sub BtnContinuar_Click(sender As Object, e As EventArgs) Handles BtnContinuar.Click

        ' In yyyyMMdd the year comes before the month and the day, so a later day always gives a
        ' larger eight-digit number. This lets Val compare the two dates; the time of day is
        ' ignored.
        Dim F_Ini As String = Format(DTP_Ini.Value, "yyyyMMdd")
        Dim F_Fin As String = Format(DTP_Fin.Value, "yyyyMMdd")

        ' Equal dates pass, so a single-day period is allowed.
        If Val(F_Ini) > Val(F_Fin) Then

            MsgBox("FECHA FINAL DEL PERIODO NO PUEDE SER MENOR A LA INICIAL, REVISE...", vbCritical, "A T E N C I Ó N")
            DTP_Fin.Focus()

        Else

            ' Stretches the range to whole days, from midnight on the start day to the last second
            ' of the end day. The inclusive BETWEEN then covers every entry on both days.
            F_Ini = Format(DTP_Ini.Value, "yyyy/MM/dd") + " 00:00"
            F_Fin = Format(DTP_Fin.Value, "yyyy/MM/dd") + " 23:59:59"

            ' The # marks date literals, and the nested parentheses group the two joins. The inner
            ' joins drop Covid rows that have no matching visitor or visited record.
            Dim Consulta As String = "SELECT " &
                                   "Covid.CveVisitante, " &
                                   "Visitantes.NomVisitante, " &
                                   "Covid.CveVisitado, " &
                                   "Visitados.NomVisitado, " &
                                   "Covid.Aprobado, " &
                                   "Covid.FchaUltIngreso, " &
                                   "Covid.Sexo, " &
                                   "Covid.Edad, " &
                                   "Covid.Telefono, " &
                                   "Covid.Temperatura, " &
                                   "Covid.Check0, " &
                                   "Covid.Check1, " &
                                   "Covid.Check2, " &
                                   "Covid.Check3, " &
                                   "Covid.Check4, " &
                                   "Covid.Check5, " &
                                   "Covid.Check6, " &
                                   "Covid.Check7, " &
                                   "Covid.Check8, " &
                                   "Covid.Check9, " &
                                   "Covid.Check10, " &
                                   "Covid.Observaciones " &
                                   "FROM " &
                                   "( " &
                                   "( " &
                                   "Covid " &
                                   "INNER JOIN Visitantes ON Visitantes.CveVisitante = Covid.CveVisitante " &
                                   ") " &
                                   "INNER JOIN Visitados ON Visitados.CveVisitado = Covid.CveVisitado " &
                                   ") " &
                                   "WHERE Covid.FchaUltIngreso BETWEEN #" + F_Ini + "# AND #" + F_Fin + "# " &
                                   "ORDER BY Covid.FchaUltIngreso, Visitados.NomVisitado"

            ' The caption shows the dates as day/month/year for display.
            Dim Periodo As String = "PERIODO DEL : " + Format(DTP_Ini.Value, "dd/MM/yyyy") + "    AL : " + Format(DTP_Fin.Value, "dd/MM/yyyy")

            Prepara_Datos_Y_Reporte(Consulta, Periodo, "", "")

        End If

    End Sub

    Private Sub ConCovid_DoubleClick(sender As Object, e As EventArgs) Handles Me.DoubleClick
        ' Str puts a leading space before positive numbers, so the text reads " Left :  Top".
        MsgBox(Str(Me.Left) + " : " + Str(Me.Top))
    End Sub

End Class

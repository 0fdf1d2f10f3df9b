''' <summary>
''' Collects the filters for a report on visitors' equipment, builds a query that joins Equipos,
''' Visitantes and Empresas_Visitados, and passes it with report number 11 to
''' Prepara_Datos_Y_Reporte. There are three modes: equipment still inside (no exit date), every
''' company in a date period, or one visited company in a period. The company is chosen by typing a
''' name prefix, which fills LisEmpresaVtdos on each keystroke. That list moves to Left 210 when it
''' has matches and back to 620 otherwise, and its first row supplies the company number. The Enter
''' key moves focus through options, company box, dates and the continue button.
''' </summary>
Public Class ConEquipoVtes
    Private Sub OptEqposAdentro_CheckedChanged(sender As Object, e As EventArgs) Handles OptEqposAdentro.CheckedChanged
        ' Not binds tighter than And, so the company group is enabled only when inside mode is off
        ' and GB_VariasEmpr is true.
        GpoEmprVtdos.Enabled = Not OptEqposAdentro.Checked And GB_VariasEmpr
        GpoPeriodo.Enabled = Not OptEqposAdentro.Checked
        If OptEqposAdentro.Checked Then
            ' Forcing "all companies" runs OptVtdosEmprTodas_CheckedChanged, which clears and
            ' disables the company box, so no stale company filter survives into inside mode.
            OptVtdosEmprTodas.Checked = True
        End If
    End Sub

    Private Sub OptEqposAdentro_Enter(sender As Object, e As EventArgs) Handles OptEqposAdentro.Enter
        ' Each focusable control turns Khaki on Enter and goes back to its resting colour on
        ' Leave.
        OptEqposAdentro.BackColor = Color.Khaki
        LisEmpresaVtdos.Left = 620
    End Sub 'optEqposAdentro_Enter

    Private Sub OptEqposAdentro_KeyDown(sender As Object, e As KeyEventArgs) Handles OptEqposAdentro.KeyDown
        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            ' Inside mode uses neither company nor dates, so Enter jumps straight to the continue
            ' button.
            BtnContinuar.Focus()
        End If
    End Sub 'OptEqposAdentro_KeyDown

    Private Sub OptEqposAdentro_Leave(sender As Object, e As EventArgs) Handles OptEqposAdentro.Leave
        OptEqposAdentro.BackColor = Color.Silver
    End Sub

    Private Sub OptVtdosEmprTodas_CheckedChanged(sender As Object, e As EventArgs) Handles OptVtdosEmprTodas.CheckedChanged
        If OptVtdosEmprTodas.Checked = True Then
            ' Clearing the text fires TxtEmpresaVtdo_TextChanged, which empties the match list and
            ' moves it to 620.
            TxtEmpresaVtdo.Text = ""
            TxtEmpresaVtdo.Enabled = False
        End If
    End Sub 'OptVtdosEmprTodas_CheckedChanged

    Private Sub OptVtdosEmprTodas_Enter(sender As Object, e As EventArgs) Handles OptVtdosEmprTodas.Enter
        OptVtdosEmprTodas.BackColor = Color.Khaki
        LisEmpresaVtdos.Left = 620
    End Sub 'OptVtdosEmprTodas_Enter

    Private Sub OptVtdosEmprTodas_KeyDown(sender As Object, e As KeyEventArgs) Handles OptVtdosEmprTodas.KeyDown
        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            DTP_Ini.Focus()
        End If
    End Sub 'OptVtdosEmprTodas_KeyDown

    Private Sub OptVtdosEmprTodas_Leave(sender As Object, e As EventArgs) Handles OptVtdosEmprTodas.Leave
        OptVtdosEmprTodas.BackColor = Color.Silver
    End Sub

    Private Sub OptVtdosEmprUna_CheckedChanged(sender As Object, e As EventArgs) Handles OptVtdosEmprUna.CheckedChanged
        If OptVtdosEmprUna.Checked = True Then
            TxtEmpresaVtdo.Enabled = True
            TxtEmpresaVtdo.Focus()
        End If 'optVtdosEmprUna.Checked = 1
    End Sub

    Private Sub OptVtdosEmprUna_Enter(sender As Object, e As EventArgs) Handles OptVtdosEmprUna.Enter
        OptVtdosEmprUna.BackColor = Color.Khaki
        LisEmpresaVtdos.Left = 620
    End Sub 'OptVtdosEmprUna_Enter

    Private Sub OptVtdosEmprUna_KeyDown(sender As Object, e As KeyEventArgs) Handles OptVtdosEmprUna.KeyDown
        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            TxtEmpresaVtdo.Focus()
        End If
    End Sub 'OptVtdosEmprUna_KeyDown

    Private Sub OptVtdosEmprUna_Leave(sender As Object, e As EventArgs) Handles OptVtdosEmprUna.Leave
        OptVtdosEmprUna.BackColor = Color.Silver
    End Sub

    Private Sub TxtEmpresaVtdo_TextChanged(sender As Object, e As EventArgs) Handles TxtEmpresaVtdo.TextChanged
        Dim LC_Empresa As String
        Dim LC_SQL As String
        LC_Empresa = Trim(TxtEmpresaVtdo.Text)
        ' The list is rebuilt from scratch on every text change, and an empty or all-blank box
        ' leaves it empty.
        LisEmpresaVtdos.Items.Clear()

        If LC_Empresa <> "" Then
            ' Prefix search with quotes doubled; typing "AC" gives LIKE 'AC%', and a pasted O'HARA
            ' becomes 'O''HARA%'.
            LC_SQL = "SELECT NumEmpresa, NomEmpresa FROM Empresas_Visitados WHERE NomEmpresa" &
                        " LIKE '" & Replace(LC_Empresa, "'", "''") & "%' ORDER BY NomEmpresa"
            GL_LectorGral1 = Lee_Registros(LC_SQL, GC_ConexRecep)

            If GL_LectorGral1.HasRows Then
                While GL_LectorGral1.Read()
                    ' Each row is name, 120 spaces, number. The gap lets Left(…,100) recover the
                    ' name and Right(…,10) the number; for "ACME" and 42, Left gives "ACME" plus
                    ' padding, which trims to "ACME", and Right gives spaces plus "42", which Val
                    ' turns into 42. Trim drops the leading space that Str adds to positive
                    ' numbers.
                    LisEmpresaVtdos.Items.Add(
                        Trim(GL_LectorGral1.Item(1)) &
                        Space(120) &
                        Trim(Str(GL_LectorGral1.Item(0))))
                End While
            End If 'If GL_LectorGral1.HasRows Then
            ' The shared reader is closed so the next keystroke can reuse GL_LectorGral1.
            GL_LectorGral1.Close()
        End If 'If LC_Empresa <> "" Then

        If LisEmpresaVtdos.Items.Count > 0 Then
            LisEmpresaVtdos.Left = 210
        Else
            LisEmpresaVtdos.Left = 620
        End If
    End Sub 'TxtEmpresaVtdo_TextChanged

    Private Sub TxtEmpresaVtdo_Enter(sender As Object, e As EventArgs) Handles TxtEmpresaVtdo.Enter
        TxtEmpresaVtdo.BackColor = Color.Khaki
        TxtEmpresaVtdo.SelectAll()
    End Sub 'TxtEmpresaVtdo_Enter

    Private Sub TxtEmpresaVtdo_Leave(sender As Object, e As EventArgs) Handles TxtEmpresaVtdo.Leave
        TxtEmpresaVtdo.BackColor = Color.White
    End Sub 'TxtEmpresaVtdo_Leave

    Private Sub TxtEmpresaVtdo_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtEmpresaVtdo.KeyDown
        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            If LisEmpresaVtdos.Items.Count > 0 Then
                ' Enter accepts the first match, not the one under the cursor. Writing its name
                ' back fires TextChanged again, which requeries with the full name as prefix.
                LisEmpresaVtdos.SelectedIndex = 0
                TxtEmpresaVtdo.Text = Trim(Strings.Left(LisEmpresaVtdos.Text, 100))
            Else
                ' With no match, focus stays in the box and the dates are not reached.
                MsgBox("EMPRESA DEL VISITADO NO REGISTRADO, REVISE...", MsgBoxStyle.Critical, "A T E N C I Ó N")
                Exit Sub
            End If 'If LisEmpresaVtdos.Items.Count > 0 Then
            DTP_Ini.Focus()
        ElseIf LisEmpresaVtdos.Items.Count > 0 And (e.KeyValue = Keys.Up Or e.KeyValue = Keys.Down) Then
            ' Up or Down hands focus to the list only when it has entries.
            LisEmpresaVtdos.Focus()
        End If
    End Sub 'TxtEmpresaVtdo_KeyDown

    Private Sub TxtEmpresaVtdo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtEmpresaVtdo.KeyPress
        Select Case e.KeyChar
            ' Backspace, space, uppercase letters and Chr(209) (Ñ in the usual Windows Latin code
            ' page) pass unchanged. Everything else goes to Sigue, where lowercase letters and ñ
            ' are uppercased; digits and punctuation still get through as typed.
            Case ChrW(Keys.Back), ChrW(Keys.Space), "A" To "Z", Chr(209)
            Case Else
                GoTo Sigue
        End Select
        Exit Sub
Sigue:
        Select Case e.KeyChar
            Case "a" To "z", Chr(241)
                e.KeyChar = UCase(e.KeyChar)
        End Select
    End Sub 'TxtEmpresaVtdo_KeyPress

    Private Sub LisEmpresaVtdos_DoubleClick(sender As Object, e As EventArgs) Handles LisEmpresaVtdos.DoubleClick
        LisEmpresaVtdos.Left = 620
        ' Takes the highlighted row's name, puts the list back at 620 and moves on to the start
        ' date.
        TxtEmpresaVtdo.Text = Trim(Strings.Left(LisEmpresaVtdos.Text, 100))
        DTP_Ini.Focus()
    End Sub 'LisEmpresaVtdos_DoubleClick

    Private Sub LisEmpresaVtdos_Enter(sender As Object, e As EventArgs) Handles LisEmpresaVtdos.Enter
        LisEmpresaVtdos.BackColor = Color.Khaki
    End Sub 'LisEmpresaVtdos_Enter

    Private Sub LisEmpresaVtdos_KeyDown(sender As Object, e As KeyEventArgs) Handles LisEmpresaVtdos.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the list behaves like a double click; the key is not suppressed here.
            LisEmpresaVtdos_DoubleClick(sender, e)
        End If
    End Sub

    Private Sub LisEmpresaVtdos_Leave(sender As Object, e As EventArgs) Handles LisEmpresaVtdos.Leave
        LisEmpresaVtdos.BackColor = Color.White
    End Sub 'LisEmpresaVtdos_Leave

    Private Sub ConEquipoVtes_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Icon = Sirev_Ini.Icon
        Me.BackgroundImage = Sirev_Ini.BackgroundImage

        ' Access level 1 is locked into inside mode, with the equipment option group disabled.
        If GN_NivelAcceso = 1 Then
            OptEqposAdentro.Checked = True
            GpoEquipos.Enabled = False
        End If

        LisEmpresaVtdos.Left = 620
        LisEmpresaVtdos.Height = 148

        GpoEmprVtdos.Enabled = GB_VariasEmpr And Not OptEqposAdentro.Checked

        ' The default period runs from January 1 of the current year to today; "01/01" reads the
        ' same whether day or month comes first.
        DTP_Ini.Value = CDate("01/01/" & Format(Now, "yyyy"))
        DTP_Fin.Value = Today

    End Sub

    Private Sub BtnContinuar_Click(sender As Object, e As EventArgs) Handles BtnContinuar.Click
        Dim LC_Condic As String
        Dim LN_NumEmp As Byte
        Dim LL_NumEmpr As Long
        Dim LC_FecIni As String
        Dim LC_FecFin As String
        Dim LC_Period As String
        ' In yyyyMMdd form the dates compare as numbers, so 20240105 > 20231231 orders them
        ' correctly.
        LC_FecIni = Format(DTP_Ini.Value, "yyyyMMdd")
        LC_FecFin = Format(DTP_Fin.Value, "yyyyMMdd")

        LC_Condic = "SELECT Equipos.CveEntrada,Equipos.FecEntrada,Equipos.HoraEntrada,Equipos.FecSalida,Equipos.HoraSalida,"
        LC_Condic = LC_Condic & "Visitantes.NomVisitante,Equipos.NumEmpresa,Empresas_Visitados.NomEmpresa,"
        LC_Condic = LC_Condic & "Equipos.Descripción,Equipos.NumSerie,Equipos.CveEquipo "
        LC_Condic = LC_Condic & "FROM (Equipos INNER JOIN Visitantes ON Equipos.CveEntrada = Visitantes.CveVisitante) "
        LC_Condic = LC_Condic & "INNER JOIN Empresas_Visitados ON Equipos.NumEmpresa = Empresas_Visitados.NumEmpresa "
        LC_Condic = LC_Condic & "WHERE "

        If OptEqposAdentro.Checked Then
            ' IsNull(...) and the #…# date literals below are Access/Jet SQL syntax.
            LC_Condic = LC_Condic & "IsNull(Equipos.FecSalida)"
            LC_Period = "SOLO LOS QUE ESTAN DENTRO"
        Else
            'Condición para filtrar por visitado... 
            If OptVtdosEmprUna.Checked And (LisEmpresaVtdos.Items.Count = 0) Then
                MsgBox("NO HA PROPORCIONADO UNA EMPRESA DE VISITADO REGISTRADA, REVISE...", MsgBoxStyle.Critical, "A T E N C I Ó N")
                TxtEmpresaVtdo.Focus()
                Exit Sub
            End If

            If Val(LC_FecIni) > Val(LC_FecFin) Then
                MsgBox("FECHA FINAL DEL PERIODO NO PUEDE SER MENOR A LA INICIAL, REVISE...", MsgBoxStyle.Critical, "A T E N C I Ó N")
                DTP_Fin.Focus()
                Exit Sub
            End If

            If OptVtdosEmprUna.Checked Then
                ' The filter always takes the first list row, the same row Enter in the box would
                ' pick.
                LisEmpresaVtdos.SelectedIndex = 0
                LL_NumEmpr = Val(Strings.Right(LisEmpresaVtdos.Text, 10))
                LC_Condic = LC_Condic & "Empresas_Visitados.NumEmpresa=" & LL_NumEmpr & " AND "
            End If

            ' Padding to 00:00 and 23:59 covers whole days, e.g. 2024/03/01 00:00 to 2024/03/31
            ' 23:59.
            LC_FecIni = Format(DTP_Ini.Value, "yyyy/MM/dd") & " 00:00"
            LC_FecFin = Format(DTP_Fin.Value, "yyyy/MM/dd") & " 23:59"

            LC_Condic = LC_Condic & "Equipos.FecEntrada BETWEEN #" & LC_FecIni _
                & "# AND #" & LC_FecFin & "#"
            ' Text describing the chosen period, passed to Prepara_Datos_Y_Reporte as its second
            ' argument.
            LC_Period = "PERIODO DEL : " & Format(DTP_Ini.Value, "dd/MM/yyyy") & "    AL : " & Format(DTP_Fin.Value, "dd/MM/yyyy")
        End If
        LC_Condic = LC_Condic & " ORDER BY Empresas_Visitados.NomEmpresa,Equipos.FecEntrada,Equipos.HoraEntrada"

        ' 1 for one company, 99 otherwise; Str turns these into " 1" and " 99" with a leading
        ' space.
        LN_NumEmp = IIf(OptVtdosEmprUna.Checked, 1, 99)

        'MODIFICA EL ORIGEN DE LOS DATOS...
        GN_NumRep = 11
        ' GN_NumRep is set to 11 before this call.
        Prepara_Datos_Y_Reporte(LC_Condic, LC_Period, "", Str(LN_NumEmp))

    End Sub 'BtnContinuar_Click

    Private Sub BtnContinuar_Enter(sender As Object, e As EventArgs) Handles BtnContinuar.Enter
        ' Leaving for the buttons or the dates moves the suggestion list back to 620.
        LisEmpresaVtdos.Left = 620
    End Sub 'BtnContinuar_Enter

    Private Sub BtnCancelar_Click(sender As Object, e As EventArgs) Handles BtnCancelar.Click
        Me.Close()
    End Sub 'BtnCancelar_Click

    Private Sub BtnCancelar_Enter(sender As Object, e As EventArgs) Handles BtnCancelar.Enter
        LisEmpresaVtdos.Left = 620
    End Sub 'BtnCancelar_Enter

    Private Sub DTP_Ini_KeyDown(sender As Object, e As KeyEventArgs) Handles DTP_Ini.KeyDown
        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            ' Enter moves through the dates in order: start, end, then the continue button.
            DTP_Fin.Focus()
        End If
    End Sub 'DTP_Ini_KeyDown

    Private Sub DTP_Fin_KeyDown(sender As Object, e As KeyEventArgs) Handles DTP_Fin.KeyDown
        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            BtnContinuar.Focus()
        End If
    End Sub 'DTP_Fin_KeyDown

    Private Sub DTP_Ini_Enter(sender As Object, e As EventArgs) Handles DTP_Ini.Enter
        LisEmpresaVtdos.Left = 620
    End Sub 'DTP_Ini_Enter

End Class

' Runs the reception screen's visit flow: registering a visitor's entry with a badge or locker,
' listing who is still inside, recording equipment entry and exit, and checking web appointments
' against a time tolerance. Registration writes a Visita row, marks the badge as used and rebuilds
' the inside list through CargaSalidas. The fixed-width text of that list's items is later read
' back by character position in BtnDetalle_Click and TxtCveSal_KeyDown, so the layout and those
' readers must change together. Form-level flags are shared across handlers: MB_VieneCveSal steers
' focus from the exit-key box through the name list to the exit button, and MB_AsigAuto lets
' registration reuse the photo and ID handlers without their focus moves. Several handlers call
' others directly, such as BtnCancelNew_Click, to reuse the same reset and accept steps.
Partial Public Class SirevRegVis

    ''' <summary>
    ''' Opens the equipment dialog modally with GB_EntEq True only while it is open; BtnSalEq_Click
    ''' opens the same dialog class with the flag not set. When it closes, the whole form is reset
    ''' through BtnCancelNew_Click, ready for the next visitor.
    ''' </summary>
    Private Sub BtnEntEq_Click(sender As Object, e As EventArgs) Handles BtnEntEq.Click
        Dim LaEntrada As New Sirev_RegEqpo
        MB_VieneCveSal = False
        BtnEntEq.Enabled = False
        GB_EntEq = True
        ' Set before ShowDialog so the value is already in the shared array while the modal dialog
        ' runs.
        GA_DatosGral(5) = CStr(MN_EmprVtdo)
        LaEntrada.ShowDialog()
        LaEntrada.Dispose()
        GB_EntEq = False
        BtnCancelNew_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Needs an equipment line selected; LstEquipos_SelectedIndexChanged has already put its folio
    ''' into GN_NumFolio.
    ''' </summary>
    Private Sub BtnSalEq_Click(sender As Object, e As EventArgs) Handles BtnSalEq.Click

        MB_VieneCveSal = False
        If LstEquipos.SelectedIndex < 0 Then
            MsgBox("SELECCIONE PRIMERO EL EQUIPO O HERRAMIENTAS A LAS QUE QUIERE DARLE SALIDA", MsgBoxStyle.Exclamation, "A T E N C I Ó N")
            Exit Sub
        End If

        ' Zeroed before the dialog opens, so only a value above zero afterwards counts as a
        ' recorded exit; a stale value from an earlier call cannot be mistaken for one.
        GN_OpcABC = 0
        Dim LaSalida As New Sirev_RegEqpo
        LaSalida.ShowDialog()
        LaSalida.Dispose()
        If GN_OpcABC > 0 Then
            CargaEquipos()

            ' Once the visitor's last item has gone out, the person's own exit is recorded through
            ' the regular exit handler.
            If LstEquipos.Items.Count = 0 Then    'YA NO HAY NINGUN EQUIPO DE ESTE VISITANTE
                BtnSalida_Click(sender, e)        'REGISTRA SALIDA LA PERSONA QUE DEVOLVIO SU ULTIMO EQUIPO
            End If
        Else
            MsgBox("NO LE DIO SALIDA AL EQUIPO O HERRAMIENTAS, REVISE...", MsgBoxStyle.Critical, "A T E N C I Ó N")
        End If

    End Sub

    Private Sub LstEquipos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LstEquipos.SelectedIndexChanged
        MB_VieneCveSal = False
        If LstEquipos.SelectedIndex >= 0 Then
            ' The folio is the first six characters of the selected line. For example, a line
            ' starting "000123" gives 123. CLng raises an error if those characters are not
            ' numeric.
            GN_NumFolio = CLng(Microsoft.VisualBasic.Left(LstEquipos.Text, 6))
            BtnSalEq.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Clears the visit inputs and hides the appointment labels, but leaves TxtClave and the
    ''' company, area and status boxes for BtnCancelNew_Click to clear.
    ''' </summary>
    Private Sub Limpia()
        LblTitHrCita.Visible = False
        LblHrCita.Visible = False
        LblCateg.Visible = False

        TxtVisitante.Enabled = True
        TxtVisitado.Enabled = True
        TxtComenta.Enabled = True

        TxtCveSal.Text = ""

        ComNombre.SelectedIndex = -1
        TxtVisitado.Text = ""
        TxtVisitante.Text = ""
        ComAsunto.SelectedIndex = -1
        TxtGaf.Text = ""
        TxtComenta.Text = ""
    End Sub

    ''' <summary>
    ''' Full reset of the visit form. It also ends equipment entry and begins a multiple entry, so
    ''' anything added here affects those flows too.
    ''' </summary>
    Private Sub BtnCancelNew_Click(sender As Object, e As EventArgs) Handles BtnCancelNew.Click
        MB_VieneCveSal = False
        Limpia()
        TxtClave.Text = ""
        ' Puts the photo back to the logo and the ID away, with both timers stopped.
        TxtClave_TextChanged(sender, e)
        TxtEstado.Text = ""
        TxtEstado.BackColor = Color.PaleGreen
        TxtEmpresa.Text = ""
        TxtEmpresa2.Text = ""
        TxtExt.Text = ""
        TxtArea.Text = ""
        TxtPiso.Text = ""
        LblVigencia.Text = ""
        LblCateg.Text = ""
        GB_EsUnaCita = False
        GC_FechaCita = ""
        ' ":" is the reset value used for the appointment time everywhere in this class, not an
        ' empty string.
        GC_HoraCita = ":"
        B_MultipleIngr = False
        MB_ErrGafete = False
        ' Limpia's change of TxtVisitante showed the cancel picture, so the new-visit one is set last.
        MB_NuevaVisita = True
        BtnCancelNew.Image = ImgNuevaVis.Image
        BtnRegVisita.Enabled = False
        BtnImpEtiq.Enabled = False
        TxtVisitante.Focus()
    End Sub

    Private Sub BtnRegVisita_Click(sender As Object, e As EventArgs) Handles BtnRegVisita.Click
        ' Val turns a blank or non-numeric key into 0.
        Dim N_CveVta As Long = Val(TxtClave.Text)
        Dim N_Gafete As Long = 0
        Dim N_Sem As Integer

        MB_VieneCveSal = False
        MB_ErrGafete = False
        ' A badge or locker is assigned only when either feature is on and the badge box is shown.
        ' Otherwise N_Gafete stays 0, the visit is stored with badge 0, and the Gafetes update
        ' below is skipped.
        If (GB_UsaGafetes Or GB_UsaCasilleros) And TxtGaf.Visible Then
            ' A locker is the first free one. A badge must be free (Status 'D'), or be 888888, the
            ' temporary badge, which has no row in Gafetes.
            If GB_UsaCasilleros Then
                GL_LectorGral1 = Lee_Registros("SELECT NumGafete FROM Gafetes WHERE Status='D' ORDER BY NumGafete", GC_ConexRecep)
            Else
                GL_LectorGral1 = Lee_Registros("SELECT NumGafete FROM Gafetes WHERE NumGafete=? AND Status='D'", GC_ConexRecep, Val(TxtGaf.Text))
            End If
            ' Example: in locker mode with no rows in status 'D', HasRows is False and the visit
            ' is refused, unless the box holds 888888.
            MB_ErrGafete = Not GL_LectorGral1.HasRows And Val(TxtGaf.Text) <> 888888
            ' In locker mode the query is ordered by number, so the lowest free locker is taken.
            ' For example, free lockers 3, 5 and 9 give 3.
            If GL_LectorGral1.HasRows Then N_Gafete = GL_LectorGral1(0) Else N_Gafete = Val(TxtGaf.Text)
            GL_LectorGral1.Close()
            If MB_ErrGafete Then
                MsgBox(IIf(GB_UsaCasilleros, "NO SE ENCONTRARON CASILLEROS DISPONIBLES", "EL GAFETE " & Trim(TxtGaf.Text) & " NO ESTA DISPONIBLE") & ", REVISE...",
                       MsgBoxStyle.Critical, "A T E N C I Ó N")
                Exit Sub
            End If
            ' Writes the assigned number back to the box so the operator sees which locker was
            ' given.
            TxtGaf.Text = Trim(Str(N_Gafete))
        End If

        ' The entry time is kept as long-time text in MC_HoraEntrada as well as being written to
        ' the visit row.
        MC_HoraEntrada = Format(Now, "Long Time")
        ' The purpose is written as the list shows it, without the padded code at its end.
        Actualiza_Tabla("INSERT INTO Visita ( CveVisitante, CveVisitado, Asunto, FechaEntrada, HoraEntrada, PtoEntrada, Gafete, Comentario, Id_Usuario ) " &
                        "VALUES ( ?, ?, ?, ?, ?, ?, ?, ?, ? )", GC_ConexRecep, N_CveVta, MN_CveVisitado,
                        Trim(Microsoft.VisualBasic.Left(ComAsunto.Text, Math.Max(Len(ComAsunto.Text) - 3, 0))), Today, MC_HoraEntrada,
                        GN_PtoEntrada, N_Gafete, Trim(TxtComenta.Text), GC_Usuario)
        If N_Gafete > 0 Then
            ' The badge update runs between BloqueaSemaforo and DesbloqueaSemaforo, and the number
            ' returned by the first call must be passed to the second.
            N_Sem = BloqueaSemaforo("Gafetes")
            Actualiza_Tabla("UPDATE Gafetes SET Status='U', CveVisitante=? WHERE NumGafete=?", GC_ConexRecep, N_CveVta, N_Gafete)
            DesbloqueaSemaforo(N_Sem)
        End If
        ' Stores the person just visited and today's date on the visitor's own record.
        Actualiza_Tabla("UPDATE Visitantes SET CveVisitado=?, FecUltVisita=? WHERE CveVisitante=?", GC_ConexRecep, MN_CveVisitado, Today, N_CveVta)
        If GB_EsUnaCita Then
            ' The appointment row is matched by its entry date formatted as yyyyMMdd, compared
            ' with Val(GC_FechaCita), so GC_FechaCita holds the date as eight digits in that
            ' order.
            Actualiza_Tabla("DELETE FROM Visita_Espera WHERE CveVisitante=? And Format(FechaEntrada,'yyyyMMdd')=?", GC_ConexRecep, N_CveVta, Val(GC_FechaCita))
            GB_EsUnaCita = False
            GC_FechaCita = ""
            GC_HoraCita = ":"
        End If
        ' A photo or ID still waiting in the camera or scanner folder is kept with the visit.
        MB_AsigAuto = True
        ' Status 2 starts the accept handler, which sets the status to 3 only when the copy
        ' succeeds.
        If MN_StatFoto = 2 Then BtnAceptaFoto_Click(sender, e)
        If MN_StatCred = 2 Then BtnAceptaCred_Click(sender, e)
        MB_AsigAuto = False

        ' Keeps the registered key in the shared GN_CveVisitante after the form's fields are later
        ' cleared.
        GN_CveVisitante = N_CveVta
        BtnImpEtiq.Enabled = True
        BtnEntEq.Enabled = True
        BtnMultiple.Enabled = True
        BtnRegVisita.Enabled = False
        MB_NuevaVisita = True
        BtnCancelNew.Image = ImgNuevaVis.Image
        ' Rebuilds the inside list so the new visitor appears in it at once.
        CargaSalidas()
    End Sub

    Private Sub BtnDetalle_Click(sender As Object, e As EventArgs) Handles BtnDetalle.Click

        If ComNombre.SelectedIndex = -1 Then
            MsgBox("DEBE SELECCIONAR PRIMERO UN VISITANTE DE LA LISTA", MsgBoxStyle.Exclamation, "A T E N C I Ó N")
            Exit Sub
        End If

        ' The key is read from characters 54 to 59 of the list text. CargaSalidas places it there
        ' in every format: 45 name characters, then 8 characters for the badge part, then the
        ' six-digit key.
        GN_CveVisitante = CLng(Val(Mid(ComNombre.Text, 54, 6)))
        Dim VisitanteDetalle As New Sirev_RegDet
        VisitanteDetalle.ShowDialog()
        VisitanteDetalle.Dispose()
    End Sub

    ''' <summary>
    ''' Rebuilds ComNombre from every visit with no exit date and shows the count in the group
    ''' title.
    ''' </summary>
    Public Sub CargaSalidas()
        Dim L_NomVisit, LC_Sql As String
        Dim NumVisitante, NumGafete As Long
        Me.Cursor = Cursors.WaitCursor
        ComNombre.Items.Clear()

        ' With badges or lockers on, only visits joined to a Gafetes row in use ('U') are listed
        ' here; temporary-badge visits are added by the second query below.
        If GB_UsaGafetes Or GB_UsaCasilleros Then
            LC_Sql = "SELECT Visita.CveVisitante, Visitantes.NomVisitante, Gafetes.numGafete FROM " &
                 "( ( Visita INNER JOIN Visitantes ON Visita.CveVisitante = Visitantes.CveVisitante ) " &
                 "INNER JOIN Gafetes ON Visita.CveVisitante = Gafetes.CveVisitante ) " &
                 "WHERE IsNull(Visita.FechaSalida) And Gafetes.Status='U' " &
                 "ORDER BY Visitantes.NomVisitante"
        Else
            LC_Sql = "SELECT Visita.CveVisitante, Visitantes.NomVisitante FROM " &
                 "( Visita INNER JOIN Visitantes ON Visita.CveVisitante = Visitantes.CveVisitante ) " &
                 "WHERE IsNull(Visita.FechaSalida) " &
                 "ORDER BY Visitantes.NomVisitante"
        End If
        GL_LectorGral1 = Lee_Registros(LC_Sql, GC_ConexRecep)
        Do While GL_LectorGral1.Read
            L_NomVisit = Trim(GL_LectorGral1(1))
            ' Pads, then cuts, so every name takes exactly 45 characters. For example, "ANA"
            ' becomes "ANA" followed by 42 spaces, and longer names are shortened.
            If Len(L_NomVisit) < 45 Then L_NomVisit = L_NomVisit + Space(45 - Len(L_NomVisit))
            L_NomVisit = Microsoft.VisualBasic.Left(L_NomVisit, 45)
            NumVisitante = GL_LectorGral1(0)
            If GB_UsaGafetes Or GB_UsaCasilleros Then
                NumGafete = GL_LectorGral1(2)
                ' Example: badge 7 and visitor 42 give the name followed by " 0007   000042",
                ' putting the badge at characters 47 to 50 and the key at 54.
                ComNombre.Items.Add(L_NomVisit & " " & Format(NumGafete, "0000") & "   " & Format(NumVisitante, "000000"))
            Else
                ComNombre.Items.Add(L_NomVisit & Space(8) & Format(NumVisitante, "000000"))
            End If
        Loop
        GL_LectorGral1.Close()

        ' Visits with badge 888888 have no Gafetes row, so the join above leaves them out. They
        ' are listed with " NO     " in the badge place, which keeps the key at character 54.
        If GB_UsaGafetes Then
            'CONSIDERA LOS ACCESOS CON GAFETE TEMPORAL (888888)
            LC_Sql = "SELECT Visita.CveVisitante, Visitantes.NomVisitante, Visita.Gafete FROM " &
                 "( Visita INNER JOIN Visitantes ON Visita.CveVisitante = Visitantes.CveVisitante ) " &
                 "WHERE IsNull(Visita.FechaSalida) And Visita.Gafete=888888 " &
                 "ORDER BY Visitantes.NomVisitante"
            GL_LectorGral1 = Lee_Registros(LC_Sql, GC_ConexRecep)
            Do While GL_LectorGral1.Read
                L_NomVisit = Trim(GL_LectorGral1(1))
                If Len(L_NomVisit) < 45 Then L_NomVisit = L_NomVisit + Space(45 - Len(L_NomVisit))
                L_NomVisit = Microsoft.VisualBasic.Left(L_NomVisit, 45)
                NumVisitante = GL_LectorGral1(0)
                ComNombre.Items.Add(L_NomVisit & " NO     " & Format(NumVisitante, "000000"))
            Loop
            GL_LectorGral1.Close()
        End If


        Me.Cursor = Cursors.Arrow
        ' The count includes the rows from both queries.
        GpoSalidas.Text = " Visitantes que estan dentro: " & ComNombre.Items.Count
    End Sub


    Private Sub BtnBuscar_Click(sender As Object, e As EventArgs) Handles BtnBuscar.Click
        Dim ComentariosAntr As New ConComentarios

        ComentariosAntr.ShowDialog()
        ComentariosAntr.Dispose()
    End Sub

    Private Sub BtnSalir_Click(sender As Object, e As EventArgs) Handles BtnSalir.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Closes the visitor's open visit and starts a new entry for the same person, keeping the
    ''' name, purpose and badge text.
    ''' </summary>
    Private Sub BtnMultiple_Click(sender As Object, e As EventArgs) Handles BtnMultiple.Click
        Dim ResulOp As Integer
        Dim NumGaf As Long
        Dim LC_Sql, HoraSal, FechaSal As String
        Dim N_CveVta As Long
        Dim L_NomVisit, L_Asunto, L_NumGaf As String

        ' These values are saved first because BtnCancelNew_Click clears every field they come
        ' from.
        NumGaf = Microsoft.VisualBasic.Val(TxtGaf.Text)
        N_CveVta = Microsoft.VisualBasic.Val(TxtClave.Text)
        L_NomVisit = Microsoft.VisualBasic.Trim(TxtVisitante.Text)
        L_Asunto = ComAsunto.Text
        L_NumGaf = Microsoft.VisualBasic.Trim(TxtGaf.Text)

        ResulOp = MsgBox("¿ESTA SEGURO DE REGISTRAR INGRESO ADICIONAL A OTRO LUGAR PARA " & L_NomVisit & "?",
                         MsgBoxStyle.Question + MsgBoxStyle.YesNo, "A T E N C I Ó N")
        If ResulOp <> vbYes Then
            Exit Sub
        End If

        BtnCancelNew_Click(sender, e)
        B_MultipleIngr = True

        If GB_UsaGafetes Or GB_UsaCasilleros Then
            ' ResulOp is reused here to hold the semaphore number. Setting the badge back to 'D'
            ' lets BtnRegVisita_Click find it free and assign it again to the new entry.
            ResulOp = BloqueaSemaforo("Gafetes")
            Actualiza_Tabla("UPDATE Gafetes" &
                        " SET Status='D'" &
                        " WHERE NumGafete=" & NumGaf, GC_ConexRecep)
            DesbloqueaSemaforo(ResulOp)
        End If

        FechaSal = Format(Now, "dd/MMM/yyyy")
        HoraSal = Format(Now, "Long Time")
        ' Closes every open visit of this visitor, storing the exit date as dd/MMM/yyyy text and
        ' the time as long-time text.
        LC_Sql = "UPDATE Visita" &
             " SET FechaSalida='" & FechaSal & "', HoraSalida='" & HoraSal & "', PtoSalida=" & GN_PtoEntrada &
             " WHERE CveVisitante=" & N_CveVta & " And IsNull(FechaSalida)"

        Actualiza_Tabla(LC_Sql, GC_ConexRecep)

        ' Refills the saved fields after the reset. B_MultipleIngr stays True to mark the new
        ' entry as a multiple one.
        TxtVisitante.Text = L_NomVisit
        TxtVisitado.Focus()
        ComAsunto.Text = L_Asunto
        TxtGaf.Text = L_NumGaf


    End Sub
    ''' <summary>
    ''' Moves the pending camera photo into the ID folder and marks it accepted with status 3;
    ''' registration also calls this when the status is 2.
    ''' </summary>
    Private Sub BtnAceptaFoto_Click(sender As Object, e As EventArgs) Handles BtnAceptaFoto.Click
        Dim NumVisi As Long

        NumVisi = Microsoft.VisualBasic.Val(TxtClave.Text)

        ' A failed copy is told and leaves the photo in the camera folder, waiting to be accepted; a
        ' failed delete does not stop the handler. The name is set to the visitor's key. Example:
        ' key 42 gives 000042.JPG.
        On Error Resume Next
        FileCopy(GC_RutaCamara & "\" & GC_ImagenFoto, GC_RutaAplica & "\Imagen\IDs\" & Format(NumVisi, "000000") & ".JPG")
        If Err.Number <> 0 Then
            MsgBox("NO SE PUDO GUARDAR LA FOTO DEL VISITANTE, REVISE...", MsgBoxStyle.Critical, "A T E N C I Ó N")
            Exit Sub
        End If
        Kill(GC_RutaCamara & "\" & GC_ImagenFoto)

        ' From here on GC_ImagenFoto names the stored copy instead of the camera file.
        GC_ImagenFoto = Format(NumVisi, "000000") & ".JPG"
        MN_StatFoto = 3
        BtnAceptaFoto.Enabled = False
        ' When called from registration, the handler ends here and leaves the focus alone.
        If MB_AsigAuto Then Exit Sub

        ' Moves focus to the first field still needed: the visited person, then the purpose, then
        ' the badge.
        If Trim(TxtEmpresa2.Text) = "" Then
            TxtVisitado.Focus()
        ElseIf (Trim(ComAsunto.Text) = "") Or GB_UsaGafetes = False Then
            ComAsunto.Focus()
        Else
            If TxtGaf.Visible And TxtGaf.Enabled Then
                TxtGaf.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Does the same for the scanned ID as BtnAceptaFoto_Click does for the photo, using the
    ''' scanner folder, the IDsDocum folder and MN_StatCred.
    ''' </summary>
    Private Sub BtnAceptaCred_Click(sender As Object, e As EventArgs) Handles BtnAceptaCred.Click
        Dim NumVisi As Long

        NumVisi = Microsoft.VisualBasic.Val(TxtClave.Text)

        ' Same rules as the photo: a failed copy is told and keeps the scan, and the scan is
        ' stored under the six-digit visitor key.
        On Error Resume Next
        FileCopy(GC_RutaEscaner & "\" & GC_ImagenCred, GC_RutaAplica & "\Imagen\IDsDocum\" & Format(NumVisi, "000000") & ".JPG")
        If Err.Number <> 0 Then
            MsgBox("NO SE PUDO GUARDAR LA IDENTIFICACION DEL VISITANTE, REVISE...", MsgBoxStyle.Critical, "A T E N C I Ó N")
            Exit Sub
        End If
        Kill(GC_RutaEscaner & "\" & GC_ImagenCred)

        GC_ImagenCred = Format(NumVisi, "000000") & ".JPG"
        MN_StatCred = 3
        BtnAceptaCred.Enabled = False
        ' Ends here when called from registration; otherwise the focus moves on as in the photo
        ' handler.
        If MB_AsigAuto Then Exit Sub

        If Trim(TxtEmpresa2.Text) = "" Then
            TxtVisitado.Focus()
        ElseIf (Trim(ComAsunto.Text) = "") Or GB_UsaGafetes = False Then
            ComAsunto.Focus()
        Else
            If TxtGaf.Visible And TxtGaf.Enabled Then
                TxtGaf.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Setting the flag on entry stops ComNombre_Enter from reloading the list and clearing this
    ''' box when the key search moves focus there.
    ''' </summary>
    Private Sub TxtCveSal_Enter(sender As Object, e As EventArgs) Handles TxtCveSal.Enter

        MB_VieneCveSal = True
        TxtCveSal.BackColor = Color.Khaki
        TxtCveSal.SelectAll()

    End Sub

    Private Sub TxtCveSal_Leave(sender As Object, e As EventArgs) Handles TxtCveSal.Leave
        TxtCveSal.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Accepts only digits and Backspace. Enter searches the freshly reloaded inside list for the
    ''' typed key, and every other key is suppressed.
    ''' </summary>
    Private Sub TxtCveSal_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCveSal.KeyDown
        Dim N_Clave As Long
        Dim J As Integer

        Select Case e.KeyValue
            Case Is = Keys.Back
            Case Keys.D0 To Keys.D9
            Case Keys.NumPad0 To Keys.NumPad9
            Case Is = Keys.Enter
                e.SuppressKeyPress = True
                CargaSalidas()

                N_Clave = Microsoft.VisualBasic.Val(TxtCveSal.Text)

                If N_Clave > 0 Then
                    For J = 0 To ComNombre.Items.Count - 1
                        If GB_UsaGafetes Or GB_UsaCasilleros Then
                            ' In badge mode, the typed number is matched against characters 47 to
                            ' 50. For example, 7 matches "0007". Temporary-badge rows have "NO"
                            ' there, so they never match.
                            If Microsoft.VisualBasic.Mid(ComNombre.Items(J).ToString, 47, 4) = Format(N_Clave, "0000") Then
                                ComNombre.SelectedIndex = J
                                If LstEquipos.Items.Count = 0 Then
                                    MsgBox("CONFIRME SALIDA CON DOBLE ENTER",
                                           MsgBoxStyle.Information, "A T E N C I Ó N")
                                End If
                                Exit For
                            End If
                        Else
                            ' Without badges, the typed number is matched against the six-digit
                            ' visitor key at character 54.
                            If Microsoft.VisualBasic.Mid(ComNombre.Items(J).ToString, 54, 6) = Format(N_Clave, "000000") Then
                                ComNombre.SelectedIndex = J
                                If LstEquipos.Items.Count = 0 Then
                                    MsgBox("CONFIRME SALIDA CON DOBLE ENTER",
                                           MsgBoxStyle.Information, "A T E N C I Ó N")
                                End If
                                Exit For
                            End If
                        End If
                    Next
                    ' No match leaves the selection at -1. The message uses the label's own text
                    ' for what was searched, and the box is cleared.
                    If ComNombre.SelectedIndex = -1 Then
                        If GB_UsaGafetes Or GB_UsaCasilleros Then
                            MsgBox("NINGUNO DE LOS VISITANTES QUE ESTA DENTRO ESTA USANDO ESTE " & Microsoft.VisualBasic.UCase(Microsoft.VisualBasic.Trim(LblCveSal.Text)) & ", REVISE...",
                                   MsgBoxStyle.Information, "A T E N C I Ó N")
                        Else
                            MsgBox("NINGUNO DE LOS VISITANTES QUE ESTA DENTRO TIENE ESTA CLAVE, REVISE...",
                                   MsgBoxStyle.Information, "A T E N C I Ó N")
                        End If
                        TxtCveSal.Text = ""
                        Exit Sub
                    End If
                End If
                ' With the flag set, ComNombre_Enter keeps the selection and ComNombre_Leave sends
                ' focus on to BtnSalida, which gives the Enter, Enter exit sequence.
                MB_VieneCveSal = True
                ComNombre.Focus()

            Case Else
                e.SuppressKeyPress = True
        End Select
    End Sub

    Private Sub ComNombre_KeyDown(sender As Object, e As KeyEventArgs) Handles ComNombre.KeyDown
        If e.KeyValue = Keys.Enter Then
            BtnSalida.Focus()
        End If

    End Sub

    Private Sub ComNombre_Leave(sender As Object, e As EventArgs) Handles ComNombre.Leave
        ComNombre.BackColor = Color.White
        If MB_VieneCveSal = True Then
            BtnSalida.Focus()
        End If
    End Sub

    Private Sub ComNombre_Enter(sender As Object, e As EventArgs) Handles ComNombre.Enter
        ComNombre.BackColor = Color.Khaki
        LisVisitados.Left = 950
        ' Only when the focus did not come from the exit-key box is the list reloaded, the
        ' equipment group hidden and the key box cleared. The flag is then cleared so the next
        ' entry does reload.
        If MB_VieneCveSal = False Then
            GpoEquipos.Visible = False
            TxtCveSal.Text = ""
            CargaSalidas()
        End If
        MB_VieneCveSal = False
    End Sub

    ''' <summary>
    ''' Looks up the visited person's name, then either discards the appointment when
    ''' Excede_Hora_Cita refuses it, or fills the visit fields and moves on to the badge or the
    ''' register button.
    ''' </summary>
    Private Sub Carga_Datos_CitaWeb(C_NomVte As String, N_CveVtdo As Long)
        Dim L_Visitado As String

        TxtVisitante.Text = ""
        GL_LectorGral1 = Lee_Registros("SELECT NomVisitado FROM Visitados WHERE CveVisitado=" & N_CveVtdo, GC_ConexRecep)
        GL_LectorGral1.Read()
        L_Visitado = Trim(GL_LectorGral1(0))
        GL_LectorGral1.Close()

        TxtComenta.Text = ""

        If Excede_Hora_Cita(GC_HoraCita) Then   'NO PASO LAS VALIDACIONES
            GN_CveVisitante = 0
            GB_EsUnaCita = False

            GC_FechaCita = ""
            GC_HoraCita = ":"
        Else
            LblTitHrCita.Visible = True

            LblHrCita.Text = GC_HoraCita
            LblHrCita.Visible = True

            TxtVisitante.Text = C_NomVte
            TxtVisitado.Focus()
            TxtVisitado.Text = L_Visitado

            ' The purpose items end in a three-digit code after padding. Setting Text selects an
            ' item only on an exact match, so codes 000, 001 and 002 are tried in turn.
            ' Registration later strips those last three characters.
            ComAsunto.Text = "CITA WEB" + Space(120) + "000"

            If ComAsunto.SelectedIndex = -1 Then
                ComAsunto.Text = "CITA WEB" + Space(120) + "001"
                If ComAsunto.SelectedIndex = -1 Then
                    ComAsunto.Text = "CITA WEB" + Space(120) + "002"
                End If
            End If

            ComAsunto.Focus()
            BtnRegVisita.Enabled = True


            If TxtGaf.Visible And GB_UsaGafetes Then
                TxtGaf.Focus()
            Else
                BtnRegVisita.Enabled = True
                BtnRegVisita.Focus()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Returns True and shows a message when now is more than GN_LimiteCita minutes after or before
    ''' the appointment. Example: with a limit of 15 and an appointment at 10:00, at 11:20 the
    ''' difference is 80, giving "1 Hora con 20 Minutos"; at 09:00 it is -60, giving "Falta 1 Hora
    ''' para la Cita".
    ''' </summary>
    Private Function Excede_Hora_Cita(C_HoraCita As String) As Boolean
        Dim C_MsgCita As String = ""
        Dim N_TotMin, N_LimMinP, N_LimMinN As Integer
        Dim N_HorasDif As Byte
        Dim HoraAct As String

        N_LimMinP = GN_LimiteCita
        N_LimMinN = N_LimMinP * -1
        HoraAct = Format(Now, "HH:mm")
        ' Both values are hour-and-minute strings, so DateDiff counts the minutes between them on
        ' the same day. A positive result means the appointment time has passed.
        N_TotMin = DateDiff("n", C_HoraCita, HoraAct)
        If N_TotMin > N_LimMinP Then    'YA EXCEDIO EL TIEMPO DE TOLERANCIA
            ' Splits the minutes into whole hours and the minutes left over. For example, 80 gives
            ' 1 hour and 20 minutes.
            If N_TotMin > 59 Then
                N_HorasDif = Int(N_TotMin / 60)
                N_TotMin -= (N_HorasDif * 60)
            End If

            C_MsgCita = "NO SE PERMITE EL ACCESO" & vbLf
            C_MsgCita += "Su Cita era hace: "
            C_MsgCita += IIf(N_HorasDif > 0,
                                Trim(Str(N_HorasDif)) + " " + IIf(N_HorasDif = 1, "Hora", "Horas") +
                                IIf(N_TotMin > 0, " con ", ""), "")

            C_MsgCita += IIf(N_TotMin > 0,
                                Trim(Str(N_TotMin)) + " " + IIf(N_TotMin = 1, "Minuto", "Minutos"), "")
            PanCitasWeb.BackColor = Color.Pink
            LblCitasWeb.ForeColor = Color.Maroon

        ElseIf N_TotMin < N_LimMinN Then    'FALTAN MINUTOS PARA LA CITA (TODAVIA NO ES HORA)
            N_TotMin = Math.Abs(N_TotMin)
            If N_TotMin > 59 Then
                N_HorasDif = Int(N_TotMin / 60)
                N_TotMin -= (N_HorasDif * 60)
            End If

            C_MsgCita = "NO SE PERMITE EL ACCESO" & vbLf
            C_MsgCita += IIf(N_HorasDif = 1, "Falta ", "Faltan ")

            C_MsgCita += IIf(N_HorasDif > 0,
                                Trim(Str(N_HorasDif)) + " " + IIf(N_HorasDif = 1, "Hora", "Horas") +
                                IIf(N_TotMin > 0, " con ", ""), "")

            C_MsgCita += IIf(N_TotMin > 0, Trim(Str(N_TotMin)) + " " + IIf(N_TotMin = 1, "Minuto", "Minutos"), "")
            C_MsgCita += " para la Cita"

            PanCitasWeb.BackColor = Color.LemonChiffon
            LblCitasWeb.ForeColor = Color.Blue
        End If

        ' Any refusal left a message, so an empty message means the time was within the tolerance
        ' and access is allowed.
        If C_MsgCita <> "" Then
            LblCitasWeb.Text = C_MsgCita
            Beep()
            ' Moves the message panel into view and starts TimQuitaMsg.
            PanCitasWeb.Left = 360
            TimQuitaMsg.Enabled = True
            Return True
        End If
        Return False
    End Function

    Private Sub TxtGaf_TextChanged(sender As Object, e As EventArgs) Handles TxtGaf.TextChanged

    End Sub

End Class

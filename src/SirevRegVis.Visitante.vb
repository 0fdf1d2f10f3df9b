' Handles the visitor step of a reception form. It turns what is typed or picked from the
' suggestion grid into a visitor name and a visited-person key, and it loads that visitor's record
' when focus enters the visited-person box. The record then goes through checks in order: not
' registered (offering a sign-up dialog), already inside, veto warning, quarantine, validity
' period, medical exam and safety training. Each blocking check clears the visitor box and sends
' focus back to it. GL_LectorGral1 stays open across the checks and is closed on every exit.
' MN_CveVisitado carries the visited key from the key handler or grid into TxtVisitado_Enter.
Imports System.IO
Partial Public Class SirevRegVis

    ''' <summary>
    ''' On Enter, a zero result from Checa_CodeBar(True) only swallows the key. Otherwise the text
    ''' is resolved to a visitor name before focus moves on. Up and Down move focus into the
    ''' suggestion grid when it has rows.
    ''' </summary>
    Private Sub TxtVisitante_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtVisitante.KeyDown
        If e.KeyValue = Keys.Enter Then
            If Checa_CodeBar(True) = 0 Then
                e.SuppressKeyPress = True
            Else
                e.SuppressKeyPress = True
                ' -1 means no visited person is known yet. TxtVisitado_Enter looks up Visitados
                ' only when this value is 0 or more.
                MN_CveVisitado = -1
                If IsNumeric(Microsoft.VisualBasic.Left((Microsoft.VisualBasic.Trim(TxtVisitante.Text)), 1)) Then
                    ' Val reads the leading number, so "42" or " 42" gives key 42.
                    Dim N_CveVta As Int64 = Val(TxtVisitante.Text)
                    '-- Busca si la clave del visitante se encuentra en la tabla "Visitantes"
                    GL_LectorGral1 = Lee_Registros("SELECT NomVisitante, CveVisitado FROM Visitantes WHERE CveVisitante=" & N_CveVta, GC_ConexRecep)
                    Dim C_NomVisit As String
                    If GL_LectorGral1.HasRows Then
                        C_NomVisit = Microsoft.VisualBasic.Trim(GL_LectorGral1(0))
                        ' A null CveVisitado becomes 0, which still passes the later >= 0 test, so
                        ' a Visitados lookup with key 0 runs.
                        MN_CveVisitado = IIf(IsDBNull(GL_LectorGral1(1)), 0, GL_LectorGral1(1))
                    Else
                        C_NomVisit = ""
                    End If
                    GL_LectorGral1.Close()
                    ' The key is replaced by the visitor's name because TxtVisitado_Enter searches
                    ' Visitantes by name, not by key.
                    TxtVisitante.Text = C_NomVisit
                    ' An empty name means the key matched no row. The sub exits before
                    ' TxtVisitado.Focus, so focus stays in the visitor box.
                    If C_NomVisit = "" Then
                        '-- Si no se encuentra ni por Nombre ni por clave del Visitante
                        TxtVisitado.Text = ""
                        ComAsunto.SelectedIndex = -1
                        MsgBox("VISITANTE NO REGISTRADO, REVISE...", MsgBoxStyle.Critical, "A T E N C I Ó N")
                        Exit Sub
                    End If
                Else
                    ' For non-numeric text, the first grid row is taken as the match: cell 0 holds
                    ' the name and cell 1 the visited key. If the grid is empty, the typed text is
                    ' kept and later matched by exact name.
                    If Microsoft.VisualBasic.Trim(TxtVisitante.Text) <> "" Then   '-- Esta en el proceso de busqueda
                        '-- Se empuja el cursor a iniciar la captura en el GrdView
                        If DGrdVtes.Rows.Count > 0 Then
                            MN_CveVisitado = Val(DGrdVtes.Rows(0).Cells(1).Value)
                            DGrdVtes.CurrentCell = DGrdVtes.Rows(0).Cells(0)
                            TxtVisitante.Text = DGrdVtes.Rows(0).Cells(0).Value
                        End If
                    End If
                End If
                TxtVisitado.Focus()
            End If
        Else
            If DGrdVtes.Rows.Count > 0 And (e.KeyValue = Keys.Up Or e.KeyValue = Keys.Down) Then
                DGrdVtes.Focus()
            End If
        End If
    End Sub

    Private Sub BtnImpEtiq_MouseHover(sender As Object, e As EventArgs) Handles BtnImpEtiq.MouseHover
        If GB_ImpEtiq Then
            ToolMsg.SetToolTip(BtnImpEtiq, " Imprime Etiqueta ")
        Else
            ToolMsg.SetToolTip(BtnImpEtiq, " Imprime Ticket ")
        End If
    End Sub

    Private Sub BtnCancelNew_MouseHover(sender As Object, e As EventArgs) Handles BtnCancelNew.MouseHover
        If MB_NuevaVisita Then
            ToolMsg.SetToolTip(BtnCancelNew, " Iniciar una Nueva Visita ")
        Else
            ToolMsg.SetToolTip(BtnCancelNew, " Cancelar registro de Visita ")
        End If
    End Sub

    ''' <summary>
    ''' Picks the current grid row the same way the Enter key takes row 0 in TxtVisitante_KeyDown.
    ''' Setting Left to 950 moves the grid aside. DGrdVtes_KeyDown also calls this when Enter is
    ''' pressed in the grid.
    ''' </summary>
    Private Sub DGrdVtes_DoubleClick(sender As Object, e As EventArgs) Handles DGrdVtes.DoubleClick
        DGrdVtes.Left = 950
        If DGrdVtes.CurrentRow Is Nothing Then Exit Sub
        Dim N_Renglon As Int64 = DGrdVtes.CurrentRow.Index
        MN_CveVisitado = Val(DGrdVtes.Rows(N_Renglon).Cells(1).Value)
        DGrdVtes.CurrentCell = DGrdVtes.Rows(N_Renglon).Cells(0)
        TxtVisitante.Text = DGrdVtes.Rows(N_Renglon).Cells(0).Value
        TxtVisitado.Focus()
    End Sub

    ''' <summary>
    ''' MB_VieneCveSal is also cleared at the end of TxtVisitado_Enter.
    ''' </summary>
    Private Sub DGrdVtes_Enter(sender As Object, e As EventArgs) Handles DGrdVtes.Enter
        MB_VieneCveSal = False
        DGrdVtes.BackColor = Color.Khaki
    End Sub

    Private Sub DGrdVtes_Leave(sender As Object, e As EventArgs) Handles DGrdVtes.Leave
        DGrdVtes.BackColor = Color.White
    End Sub

    Private Sub DGrdVtes_KeyDown(sender As Object, e As KeyEventArgs) Handles DGrdVtes.KeyDown
        If e.KeyValue = Keys.Enter Then DGrdVtes_DoubleClick(sender, e)
    End Sub

    ''' <summary>
    ''' Runs all admission checks when focus reaches the visited-person box. An empty visitor name
    ''' sends focus straight back.
    ''' </summary>
    Private Sub TxtVisitado_Enter(sender As Object, e As EventArgs) Handles TxtVisitado.Enter
        If Microsoft.VisualBasic.Trim(TxtVisitante.Text) = "" Then
            TxtVisitante.Focus()
            Exit Sub
        End If
        ' The match is on the exact trimmed name. Single quotes are doubled so a name containing
        ' one stays inside the SQL literal. The code below reads these columns by position 0 to 9,
        ' so their order here must not change.
        GL_LectorGral1 = Lee_Registros("SELECT CveVisitante, Empresa, Status, CategVisitante, FchaIniVigencia, FchaFinVigencia, SwExamen, FecExamen, SwCapacitacion, FecCapacitacion FROM Visitantes " &
                                       "WHERE NomVisitante='" & Replace(Microsoft.VisualBasic.Trim(TxtVisitante.Text), "'", "''") & "'", GC_ConexRecep)
        Dim N_CveVta As Int64
        '-- Si el visitante No esta registrado, se pregunta si se quiere dar de alta
        If Not GL_LectorGral1.HasRows Then
            GL_LectorGral1.Close()
            MN_Respuesta = MsgBox("VISITANTE NO REGISTRADO" & vbCrLf & "¿DESEA DARLO DE ALTA?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "A T E N C I Ó N")
            If MN_Respuesta = vbYes Then
                GL_LectorGral1 = Lee_Registros("SELECT COUNT(CveVisitante) FROM Visitantes", GC_ConexRecep)
                If GL_LectorGral1.HasRows Then
                    GN_RegistroGral = GL_LectorGral1(0)
                Else
                    GN_RegistroGral = 0
                End If
                GL_LectorGral1.Close()
                Dim Catalogo02 As New CatVisitantes02
                ' The dialog receives its inputs through shared state: GN_OpcABC = 1 for a new
                ' record, the typed name in GA_DatosGral(0), and "R" in LblVieneDe.
                GN_OpcABC = 1       '-- 1.- Indica que se va a dar de alta
                Catalogo02.LblVieneDe.Text = "R"
                GA_DatosGral(0) = Microsoft.VisualBasic.Trim(TxtVisitante.Text)
                Catalogo02.ShowDialog()     '-- Manda llamar la ventana para dar de Alta
                Catalogo02.Dispose()
            End If
            ' After the dialog, GN_OpcABC = 99 is taken as a completed sign-up. GA_DatosGral(1) to
            ' (4) are then read as key, status, company and category. This path skips the checks
            ' in the Else branch. Any other outcome clears the visitor box.
            If MN_Respuesta = vbYes And GN_OpcABC = 99 Then
                '-- Rellena los textbox de la Forma con los datos recién dados de alta
                N_CveVta = Val(GA_DatosGral(1))
                TxtClave.Text = Microsoft.VisualBasic.Trim(Str(N_CveVta))
                TxtEstado.Text = GA_DatosGral(2)
                TxtEmpresa.Text = GA_DatosGral(3)
                MN_Categ = GA_DatosGral(4)
                '-- Proceso para verificar la Foto
                Muestra_Foto(N_CveVta)
                Muestra_Cred(N_CveVta)
            Else
                TxtVisitante.Text = ""
                TxtVisitante.Focus()
                Exit Sub
            End If
        Else
            ' An existing visitor's key comes from column 0 of the name lookup.
            N_CveVta = GL_LectorGral1(0)
            TxtClave.Text = Microsoft.VisualBasic.Trim(Str(N_CveVta))
            '-- Proceso para verificar la Foto
            Muestra_Foto(N_CveVta)
            Muestra_Cred(N_CveVta)
            '-- Verifica que el visitante no se encuentre en el interior de las instalaciones
            GL_LectorGral2 = Lee_Registros("SELECT CveVisitante FROM Visita WHERE CveVisitante=" & N_CveVta & " And IsNull(FechaSalida)", GC_ConexRecep)
            If GL_LectorGral2.HasRows Then
                GL_LectorGral1.Close()
                GL_LectorGral2.Close()
                DGrdVtes.Left = 950
                TxtVisitado.Text = ""
                ComAsunto.SelectedIndex = -1
                MsgBox("ESTE VISITANTE YA SE ENCUENTRA EN EL INTERIOR DE LAS INSTALACIONES", MsgBoxStyle.Exclamation, "A T E N C I Ó N")
                TxtVisitante.Text = ""
                TxtVisitante.Focus()
                Exit Sub
            Else
                GL_LectorGral2.Close()
            End If
            '-- Asigna valores 
            If IsDBNull(GL_LectorGral1(3)) Or GB_Contratistas = False Then
                MN_Categ = 4
            Else
                MN_Categ = GL_LectorGral1(3)
            End If
            ' Only categories 1 and 2 show a validity range. For other categories the label is
            ' cleared.
            If MN_Categ < 3 Then
                Dim C_FchaIni As String = Format(GL_LectorGral1(4), "dd/MMM/yyyy")
                Dim C_FchaFin As String = Format(GL_LectorGral1(5), "dd/MMM/yyyy")
                LblVigencia.Text = UCase(C_FchaIni & "  AL  " & C_FchaFin)
            Else
                LblVigencia.Text = ""
            End If
            Dim C_Estado As String = GL_LectorGral1(2)
            ' 1 = CONTRATISTA, 2 = TRANSPORTISTA, 3 = PROVEEDOR, and any other value = VISITANTE.
            Dim C_Categ As String = IIf(MN_Categ = 1, "CONTRATISTA", IIf(MN_Categ = 2, "TRANSPORTISTA", IIf(MN_Categ = 3, "PROVEEDOR", "VISITANTE")))
            MN_Color = 0
            ' GN_ColorCateg picks one of three rotations of Aqua, Lime and Yellow over categories
            ' 1 to 3. MN_Color always records the colour itself (1 Aqua, 2 Lime, 3 Yellow). For
            ' example, scheme 2 with category 3 gives Aqua and MN_Color 1. With category 4 or
            ' scheme 0, MN_Color stays 0 and the label keeps its previous colour.
            If MN_Categ > 0 And MN_Categ < 4 And GN_ColorCateg > 0 Then
                If GN_ColorCateg = 1 Then
                    LblCateg.BackColor = IIf(MN_Categ = 1, Color.Aqua, IIf(MN_Categ = 2, Color.Lime, Color.Yellow))
                    MN_Color = IIf(MN_Categ = 1, 1, IIf(MN_Categ = 2, 2, 3))
                ElseIf GN_ColorCateg = 2 Then
                    LblCateg.BackColor = IIf(MN_Categ = 1, Color.Lime, IIf(MN_Categ = 2, Color.Yellow, Color.Aqua))
                    MN_Color = IIf(MN_Categ = 1, 2, IIf(MN_Categ = 2, 3, 1))
                ElseIf GN_ColorCateg = 3 Then
                    LblCateg.BackColor = IIf(MN_Categ = 1, Color.Yellow, IIf(MN_Categ = 2, Color.Aqua, Color.Lime))
                    MN_Color = IIf(MN_Categ = 1, 3, IIf(MN_Categ = 2, 1, 2))
                End If
            End If
            LblCateg.Text = C_Categ
            ' The category label is hidden for plain visitors (category 4).
            LblCateg.Visible = MN_Categ < 4
            TxtEmpresa.Text = GL_LectorGral1(1)
            TxtEstado.Text = C_Estado
            ' A veto only warns. Processing continues after the message, and only the first
            ' Vetados row's reason is shown.
            If C_Estado = "VETADO" Then '-- Desplaza a la derecha el grid, para dejar libre el Cno.
                DGrdVtes.Left = 950
                Dim C_Veto As String = "ESTE VISITANTE SE ENCUENTRA EN UN ESTADO DE VETO O ALERTA" & vbCrLf & vbCrLf
                GL_LectorGral2 = Lee_Registros("SELECT Desc_Motivo FROM Vetados WHERE CveVisitante=" & N_CveVta, GC_ConexRecep)
                If GL_LectorGral2.HasRows Then
                    C_Veto += "CON LOS SIGUIENTES COMENTARIOS:" & vbCrLf + GL_LectorGral2(0) + vbCrLf + vbCrLf
                End If
                GL_LectorGral2.Close()
                C_Veto = C_Veto & "VERIFIQUE SI PROCEDE SU INGRESO O LO QUE CORRESPONDA"
                TxtEstado.BackColor = Color.DarkOrange
                Beep()
                Beep()
                MsgBox(C_Veto, MsgBoxStyle.Critical, "A T E N C I Ó N")
            End If
            ' Blocks entry when an unapproved Covid row has FchaUltIngreso from 14 days ago
            ' onward. The far-future upper bound makes the BETWEEN open-ended. Dates are written
            ' as # literals in yyyy/MM/dd form.
            If GB_CuestionarioCovid Then
                Dim C_FechaHasta As String = "31/12/2099"
                '-- Verifica que el visitante no este en periodo de cuarentena
                Dim C_FecInicio As String = Format(DateAdd(DateInterval.Day, -14, Now()), "yyyy/MM/dd")
                Dim C_PregSQL As String = "SELECT CveVisitante, FchaUltIngreso FROM Covid WHERE CveVisitante=" & N_CveVta & " And FchaUltIngreso BETWEEN #" & C_FecInicio & "# AND #" & C_FechaHasta & "# AND NOT Aprobado"
                GL_LectorGral2 = Lee_Registros(C_PregSQL, GC_ConexRecep)
                If GL_LectorGral2.HasRows Then
                    DGrdVtes.Left = 950
                    ' The date shown is the first matching row's FchaUltIngreso plus 15 days. For
                    ' example, an entry on day D can come back on day D+15.
                    Dim C_FecLimite As String = UCase(Format(DateAdd(DateInterval.Day, 15, CDate(GL_LectorGral2(1))), "Medium Date"))
                    GL_LectorGral2.Close()
                    GL_LectorGral1.Close()
                    MsgBox("ESTE VISITANTE SIGUE EN CUARENTENA" & vbLf & vbLf & "PUEDE INGRESAR HASTA EL: " & vbLf & vbLf & C_FecLimite, MsgBoxStyle.Critical, "A T E N C I Ó N")
                    TxtVisitante.Text = ""
                    TxtVisitante.Focus()
                    Exit Sub
                Else
                    GL_LectorGral2.Close()
                End If
            End If
            If GB_Contratistas Then
                ' Dates are compared as yyyyMMdd numbers. Year, month and day go from most to
                ' least significant, so a later day always gives a larger eight-digit value.
                Dim C_FechaHoy As String = Format(Now(), "yyyyMMdd")
                Dim C_FchaIni As String
                Dim C_FchaFin As String
                '-- Verificación de la fechas de Vigencia
                If MN_Categ < 3 Then
                    C_FchaIni = Format(GL_LectorGral1(4), "yyyyMMdd") '-- Vigencia inicial
                    C_FchaFin = Format(GL_LectorGral1(5), "yyyyMMdd")
                    ' The range is inclusive: entry is allowed on the start and end days
                    ' themselves.
                    If Val(C_FechaHoy) < Val(C_FchaIni) Or Val(C_FechaHoy) > Val(C_FchaFin) Then
                        DGrdVtes.Left = 950       '-- Desplaza a la derecha el grid, para dejar libre el Cno.
                        MsgBox(C_Categ & " FUERA DE PERIODO PERMITIDO DE INGRESO" & vbCrLf & vbCrLf & "VIGENCIA: " & LblVigencia.Text, MsgBoxStyle.Critical, "A T E N C I Ó N")
                        GL_LectorGral1.Close()
                        TxtVisitante.Text = ""
                        TxtVisitante.Focus()
                        Exit Sub
                    End If
                End If
                '-- Vigencia del Examen Médico
                If CBool(GL_LectorGral1(6)) Then
                    C_FchaFin = Format(DateAdd(DateInterval.Day, 365, CDate(GL_LectorGral1(7))), "yyyyMMdd")
                    If Val(C_FechaHoy) > Val(C_FchaFin) Then
                        DGrdVtes.Left = 950
                        MsgBox("ACCESO NO PEMITIDO AL " & C_Categ & vbCrLf & vbCrLf & _
                        "LA VIGENCIA DE SU EXAMEN MEDICO, EXPIRO" & vbCrLf & vbCrLf & _
                        "FECHA DEL ULTIMO EXAMEN REALIZADO: " & UCase(Format(GL_LectorGral1(7), "dd/MMM/yyyy")), MsgBoxStyle.Critical, "A T E N C I Ó N")
                        GL_LectorGral1.Close()
                        TxtVisitante.Text = ""
                        TxtVisitante.Focus()
                        Exit Sub
                    End If
                End If
                '-- Verifica la vigencia de la capacitación de seguridad
                If CBool(GL_LectorGral1(8)) Then
                    C_FchaFin = Format(DateAdd(DateInterval.Day, 182, CDate(GL_LectorGral1(9))), "yyyyMMdd")
                    If Val(C_FechaHoy) > Val(C_FchaFin) Then
                        DGrdVtes.Left = 950
                        MsgBox("ACCESO NO PEMITIDO AL " & C_Categ & vbCrLf & vbCrLf & _
                        "LA VIGENCIA DE LA CAPACITACION DE SEGURIDAD, EXPIRO" & vbCrLf & vbCrLf & _
                        "FECHA DE LA ULTIMA CAPACITACION TOMADA: " & UCase(Format(GL_LectorGral1(9), "dd/MMM/yyyy")), MsgBoxStyle.Critical, "A T E N C I Ó N")
                        GL_LectorGral1.Close()
                        TxtVisitante.Text = ""
                        TxtVisitante.Focus()
                        Exit Sub
                    End If
                End If
            End If
        End If
        ' Every path that passes the checks reaches this point, including a new sign-up.
        DGrdVtes.Left = 950
        GL_LectorGral1.Close()
        ' Muestra_Foto and Muestra_Cred have already run on every path that reaches here. They set
        ' status 3 when the image file exists and 0 when it does not. So when the feature is on,
        ' each timer starts only if its file was missing.
        If GB_ManejaFoto And MN_StatFoto < 2 Then TimFoto.Enabled = True
        If GB_ManejaCred And MN_StatCred < 2 Then TimCred.Enabled = True
        ' The visited person is filled in only for an active ('A') Visitados row matching the key
        ' chosen earlier.
        If MN_CveVisitado >= 0 Then
            GL_LectorGral1 = Lee_Registros("SELECT NomVisitado FROM Visitados WHERE CveVisitado=" & MN_CveVisitado & " AND Status='A'", GC_ConexRecep)
            If GL_LectorGral1.HasRows Then TxtVisitado.Text = GL_LectorGral1(0)
            GL_LectorGral1.Close()
        End If
        ' The visited-person list is placed under its textbox only when it has items. Otherwise it
        ' is moved aside like the grid.
        If LisVisitados.Items.Count > 0 Then
            LisVisitados.Left = TxtVisitado.Left
        Else
            LisVisitados.Left = 950
        End If
        '-- Habilita si ya esta el ComboBox con Algo Seleccionado
        If N_CveVta > 0 And Microsoft.VisualBasic.Trim(TxtVisitado.Text) <> "" And ComAsunto.SelectedIndex > -1 Then
            BtnRegVisita.Enabled = True
        Else
            BtnRegVisita.Enabled = False
        End If
        TxtVisitado.BackColor = Color.Khaki
        TxtVisitado.SelectAll()
        MB_VieneCveSal = False
    End Sub

    Private Sub TxtVisitado_Leave(sender As Object, e As EventArgs) Handles TxtVisitado.Leave
        TxtVisitado.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' The file name is the key padded to six digits, so key 42 looks for 000042.JPG under
    ''' Imagen\IDs. Dir returns "" when the file is absent, which sets status 0. When GB_ManejaFoto
    ''' is off, MN_StatFoto is left unchanged.
    ''' </summary>
    Private Sub Muestra_Foto(N_CveVte As Int64)
        If GB_ManejaFoto Then
            GC_ImagenFoto = Dir(GC_RutaAplica & "\Imagen\IDs\" & Format(N_CveVte, "000000") & ".JPG")
            MN_StatFoto = IIf(GC_ImagenFoto <> "", 3, 0)
            If MN_StatFoto = 3 Then
                Dim SnImgFoto As New FileStream(GC_RutaAplica & "\Imagen\IDs\" & GC_ImagenFoto, FileMode.Open, FileAccess.Read)
                ' The image is copied into a new Bitmap so the stream can be closed without the
                ' picture depending on it.
                ImgFoto.Image = New Bitmap(System.Drawing.Image.FromStream(SnImgFoto))
                SnImgFoto.Close()
                BtnDesechaFoto.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same steps as Muestra_Foto, for the credential image under Imagen\IDsDocum, with the status
    ''' kept in MN_StatCred.
    ''' </summary>
    Private Sub Muestra_Cred(N_CveVte As Int64)
        If GB_ManejaCred Then
            GC_ImagenCred = Dir(GC_RutaAplica & "\Imagen\IDsDocum\" & Format(N_CveVte, "000000") & ".JPG")
            MN_StatCred = IIf(GC_ImagenCred <> "", 3, 0)
            If MN_StatCred = 3 Then
                Dim SnImgCred As New FileStream(GC_RutaAplica & "\Imagen\IDsDocum\" & GC_ImagenCred, FileMode.Open, FileAccess.Read)
                ImgCred.Image = New Bitmap(System.Drawing.Image.FromStream(SnImgCred))
                SnImgCred.Close()
                BtnDesechaCred.Enabled = True
            End If
        End If
    End Sub

    Private Sub DGrdVtes_CellToolTipTextNeeded(sender As Object, e As DataGridViewCellToolTipTextNeededEventArgs) Handles DGrdVtes.CellToolTipTextNeeded
        ' The "##,###" format groups thousands, so 1234 rows show as 1,234.
        e.ToolTipText = " Visitantes encontrados: " & Format(DGrdVtes.Rows.Count, "##,###")
    End Sub
End Class

' Handles the capture and exit side of visitor registration. Keyboard and click events move the
' operator from the visited-person name, through the subject combo and the badge field, to the
' comment box and the register button. On entering the subject combo, the code looks up the
' visited person, area and company, and can pick a free badge. Timers keep the clock current,
' count waiting appointments, and poll the camera and scanner folders for JPG images, using
' MN_StatFoto and MN_StatCred as small status codes. The exit path frees the badge and stamps the
' exit time. All queries reuse the shared reader GL_LectorGral1, which is closed before the next
' query opens it.
Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Data.SqlClient
Partial Public Class SirevRegVis

    ''' <summary>
    ''' On Enter, the first suggestion is taken if the list has any, and focus moves to the subject
    ''' combo, which runs the ComAsunto_Enter lookup; Up and Down move focus into the suggestion
    ''' list.
    ''' </summary>
    Private Sub TxtVisitado_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtVisitado.KeyDown
        If e.KeyValue = Keys.Enter Then
            ' Suppressing the key stops the Enter from also being handled by the text box itself.
            e.SuppressKeyPress = True
            If LisVisitados.Items.Count > 0 Then
                LisVisitados.SelectedIndex = 0
                TxtVisitado.Text = LisVisitados.Text
            End If
            ' Left = 950 is the position every handler here gives LisVisitados once the list is no
            ' longer in use.
            LisVisitados.Left = 950
            ComAsunto.Enabled = True
            ComAsunto.Focus()
        Else
            If LisVisitados.Items.Count > 0 And (e.KeyValue = Keys.Up Or e.KeyValue = Keys.Down) Then
                LisVisitados.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the chosen suggestion into TxtVisitado; focusing ComAsunto then triggers the
    ''' visited-person lookup in ComAsunto_Enter.
    ''' </summary>
    Private Sub LisVisitados_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LisVisitados.DoubleClick
        LisVisitados.Left = 950
        TxtVisitado.Text = LisVisitados.Text
        ComAsunto.Enabled = True
        ComAsunto.Focus()
    End Sub

    ''' <summary>
    ''' Controls here follow one convention: Khaki background while focused and White on Leave.
    ''' </summary>
    Private Sub LisVisitados_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles LisVisitados.Enter
        MB_VieneCveSal = False
        LisVisitados.BackColor = Color.Khaki
    End Sub

    Private Sub LisVisitados_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LisVisitados.KeyDown
        ' Enter in the list takes the same path as a double-click.
        If e.KeyValue = Keys.Enter Then LisVisitados_DoubleClick(sender, e)
    End Sub

    Private Sub LisVisitados_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LisVisitados.Leave
        LisVisitados.Left = 950
        LisVisitados.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Recomputes whether registering is allowed and whether the badge field applies to the chosen
    ''' subject; ComAsunto_Enter also calls it after a new visited person is added.
    ''' </summary>
    Private Sub ComAsunto_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
 Handles ComAsunto.SelectedIndexChanged
        Dim Posic As Integer
        Dim N_MotivoEsp As Integer

        Posic = ComAsunto.SelectedIndex
        MB_VieneCveSal = False
        ' Registering needs a visitor key, a visited name and a selected subject; any one missing
        ' disables the button.
        If Trim(TxtClave.Text) <> "" And Trim(TxtVisitado.Text) <> "" And Posic >= 0 Then
            BtnRegVisita.Enabled = True
        Else
            BtnRegVisita.Enabled = False
        End If
        LblGaf.Enabled = False
        TxtGaf.Enabled = False
        If Posic >= 0 Then
            ' The subject code is the last three characters of the item text read with Val: an
            ' item ending in "012" gives 12, while non-numeric endings give 0.
            N_MotivoEsp = Val(Microsoft.VisualBasic.Right(ComAsunto.Items(Posic).ToString, 3))
            ' A nonzero code hides the badge field; with a zero code it is shown when badges or
            ' lockers are used, and it is editable only with badges.
            If N_MotivoEsp > 0 Then
                LblGaf.Visible = False
                TxtGaf.Visible = False
            Else
                If GB_UsaGafetes Or GB_UsaCasilleros Then
                    LblGaf.Visible = True
                    TxtGaf.Visible = True
                End If
                If TxtGaf.Visible And GB_UsaGafetes Then
                    LblGaf.Enabled = True
                    TxtGaf.Enabled = True
                Else
                    TxtGaf.Text = ""
                End If
            End If
        Else
            TxtGaf.Text = ""
        End If
    End Sub

    Private Sub ComAsunto_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
 Handles ComAsunto.KeyDown
        If e.KeyValue = Keys.Enter Then
            ' The badge field takes focus only when it is typed by hand; when badges are
            ' auto-assigned, ComAsunto_Enter fills it and focus goes on to the comment box or the
            ' register button.
            If TxtGaf.Visible And GB_UsaGafetes And Not GB_AsigAutGafetes Then
                TxtGaf.Focus()
            Else
                If TxtComenta.Visible Then
                    TxtComenta.Focus()
                Else
                    If BtnRegVisita.Visible Then BtnRegVisita.Focus()
                End If
            End If
        End If
    End Sub

    Private Sub ComAsunto_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComAsunto.Leave
        ComAsunto.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Main lookup for the visited person: it rejects an empty or deactivated name, offers to add
    ''' an unknown one, fills area, floor, extension and company, and can pre-assign a badge.
    ''' </summary>
    Private Sub ComAsunto_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComAsunto.Enter
        Dim B_ExisteVisitado As Boolean
        Dim CveAreaV As Integer
        Dim CvePiso As String
        Dim CvegafeteSel As Integer
        Dim Consulta As String

        MB_VieneCveSal = False
        ComAsunto.BackColor = Color.Khaki
        LisVisitados.Left = 950
        ' MN_MotivoDef is one-based: 3 selects index 2, and 0 selects the last item. Setting
        ' SelectedIndex fires ComAsunto_SelectedIndexChanged, which sets TxtGaf.Visible before it
        ' is read near the end.
        If ComAsunto.SelectedIndex = -1 Then
            If MN_MotivoDef > 0 Then
                ComAsunto.SelectedIndex = MN_MotivoDef - 1
            Else
                ComAsunto.SelectedIndex = ComAsunto.Items.Count - 1
            End If
        End If
        If Trim(TxtVisitado.Text) = "" Then
            ComAsunto.BackColor = Color.White
            ComAsunto.SelectedIndex = -1
            ' An empty visitor name produces "DEL VISITANTE", otherwise "DE A QUIEN VISITA".
            MsgBox("NO HA PROPORCIONADO EL DATO " & _
                       IIf(Trim(TxtVisitante.Text) = "", "DEL VISITANTE", "DE A QUIEN VISITA") & ", REVISE...", _
                       MsgBoxStyle.Exclamation, "A T E N C I Ó N")
            TxtVisitado.Focus()
            Exit Sub
        End If
        B_ExisteVisitado = False
        ' Single quotes are doubled so that names containing an apostrophe still match as SQL
        ' literals.
        Consulta = "SELECT CveVisitado, CveArea, Extensión, Ext_asistente, Status " & _
                      "FROM Visitados WHERE NomVisitado='" & Replace(Trim(TxtVisitado.Text), "'", "''") & "'"
        GL_LectorGral1 = Lee_Registros(Consulta, GC_ConexRecep)
        If GL_LectorGral1.HasRows Then
            ' Column 4 is Status; "B" rejects the name, clears the field and returns focus to it.
            If GL_LectorGral1.Item(4) = "B" Then
                ComAsunto.BackColor = Color.White
                ComAsunto.SelectedIndex = -1
                MsgBox("ESTE VISITADO FUE DADO DE BAJA, REVISE...", MsgBoxStyle.Critical, _
                   "A T E N C I Ó N")
                TxtVisitado.Text = ""
                TxtVisitado.Focus()
                Exit Sub
            End If
            B_ExisteVisitado = True
            ' The extension text joins the two extensions only when both are positive: 120 and 305
            ' give "120, 305", 120 and 0 give "120", and both zero give "". Trim removes the
            ' leading space that Str puts before positive numbers.
            MC_Exts = IIf(GL_LectorGral1.Item(2) > 0, Trim(Str(GL_LectorGral1.Item(2))), "")
            MC_Exts += IIf(GL_LectorGral1.Item(2) > 0 And GL_LectorGral1.Item(3) > 0, ", ", "")
            MC_Exts += IIf(GL_LectorGral1.Item(3) > 0, Trim(Str(GL_LectorGral1.Item(3))), "")
            TxtExt.Text = MC_Exts
            MN_CveVisitado = GL_LectorGral1.Item(0)
            CveAreaV = GL_LectorGral1.Item(1)
        End If
        GL_LectorGral1.Close()
        If Not B_ExisteVisitado Then
            ComAsunto.BackColor = Color.Khaki
            ' An unknown name can be added through the CatVisitados02 dialog; the typed name goes
            ' in as GA_DatosGral(0).
            MN_Respuesta = MsgBox("NOMBRE NO REGISTRADO" & vbCrLf & _
            "¿DESEA DAR DE ALTA UN NUEVO VISITADO?", _
            MsgBoxStyle.YesNo + MsgBoxStyle.Question, "A T E N C I Ó N")
            If MN_Respuesta = vbYes Then
                Consulta = "SELECT COUNT(CveVisitado) FROM Visitados"
                GL_LectorGral1 = Lee_Registros(Consulta, GC_ConexRecep)
                If GL_LectorGral1.HasRows Then
                    GN_RegistroGral = GL_LectorGral1.Item(0)
                Else
                    GN_RegistroGral = 0
                End If
                GL_LectorGral1.Close()
                Dim FormCatVisita As New CatVisitados02
                ' GN_OpcABC is set to 1 before the dialog; afterwards only the value 99 is taken
                ' as a completed entry, whose data comes back in GA_DatosGral(1) to (6).
                GN_OpcABC = 1
                FormCatVisita.LblVieneDe.Text = "R"
                GA_DatosGral(0) = Trim(TxtVisitado.Text)
                FormCatVisita.ShowDialog()
                FormCatVisita.Dispose()
            End If
            If MN_Respuesta = vbYes And GN_OpcABC = 99 Then
                TxtEmpresa2.Text = GA_DatosGral(1)
                CvePiso = GA_DatosGral(2)
                TxtPiso.Text = CvePiso
                TxtExt.Text = GA_DatosGral(3)
                TxtArea.Text = GA_DatosGral(4)
                MN_EmprVtdo = GA_DatosGral(5)
                MN_CveVisitado = GA_DatosGral(6)
                ' Rerunning the selection handler refreshes the register button and the badge
                ' field with the new visited person.
                ComAsunto_SelectedIndexChanged(sender, e)
            Else
                ' A refusal or a cancelled dialog clears the subject and name and sends focus back
                ' to the name.
                ComAsunto.BackColor = Color.White
                ComAsunto.SelectedIndex = -1
                TxtVisitado.Text = ""
                TxtVisitado.Focus()
                Exit Sub
            End If
        Else
            ' The area row supplies the company number, area name, floor and colour zone; a null
            ' colour zone is shown as "0", and 7 formats as "7".
            Consulta = "SELECT NomArea, Piso, NumEmpresa, CveColorZona FROM Area WHERE CveArea=" & CveAreaV
            GL_LectorGral1 = Lee_Registros(Consulta, GC_ConexRecep)
            GL_LectorGral1.Read()
            MN_EmprVtdo = GL_LectorGral1.Item(2)
            TxtArea.Text = GL_LectorGral1.Item(0)
            CvePiso = GL_LectorGral1.Item(1)
            TxtPiso.Text = CvePiso
            If IsDBNull(GL_LectorGral1.Item(3)) Then
                LblColor.Text = "0"
            Else
                LblColor.Text = Trim(Format(GL_LectorGral1.Item(3), "##0"))
            End If
            GL_LectorGral1.Close()
            ' The company name is read with the company number just taken from the area row, so
            ' the two queries must stay in this order.
            Consulta = "SELECT NomEmpresa FROM Empresas_Visitados WHERE NumEmpresa=" & MN_EmprVtdo
            GL_LectorGral1 = Lee_Registros(Consulta, GC_ConexRecep)
            GL_LectorGral1.Read()
            TxtEmpresa2.Text = GL_LectorGral1.Item(0)
            GL_LectorGral1.Close()
            DGrdVtes.Left = 12120
            ' Same rule as ComAsunto_SelectedIndexChanged, applied here because this path does not
            ' call that handler.
            If Trim(TxtClave.Text) <> "" And Trim(TxtVisitado.Text) <> "" And ComAsunto.SelectedIndex >= 0 Then
                BtnRegVisita.Enabled = True
            Else
                BtnRegVisita.Enabled = False
            End If
        End If
        ' Auto-assignment reads only the first badge with Status 'D' on the visitor's floor or
        ' with a blank floor. Piso DESC lists floor-specific badges before the blank ones, and the
        ' lowest number comes first within a floor. The badge status is not changed here.
        If TxtGaf.Visible = True And GB_UsaGafetes And GB_AsigAutGafetes Then
            Consulta = "SELECT NumGafete FROM Gafetes WHERE Status='D' AND ( Piso='" & Replace(CvePiso, "'", "''") & _
                     "' OR Piso=' ' ) ORDER BY Piso Desc, NumGafete"
            GL_LectorGral1 = Lee_Registros(Consulta, GC_ConexRecep)
            If GL_LectorGral1.HasRows = True Then
                CvegafeteSel = GL_LectorGral1.Item(0)
                TxtGaf.Text = Trim(Str(CvegafeteSel))
                GL_LectorGral1.Close()
            Else
                GL_LectorGral1.Close()
                ' With no free badge, the handler only warns, and TxtGaf keeps its previous text.
                MsgBox("NO SE ENCONTRARON GAFETES DISPONIBLE, REVISE...", MsgBoxStyle.Critical, _
                                   "A T E N C I Ó N")
                Exit Sub
            End If
        End If
    End Sub

    Private Sub TxtGaf_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtGaf.Enter
        TxtGaf.BackColor = Color.Khaki
        TxtGaf.SelectAll()

    End Sub

    ''' <summary>
    ''' Only the listed keys reach the badge field; every other key is suppressed. Enter validates
    ''' the field through Checa_CodeBar, and a result of 0 keeps focus here.
    ''' </summary>
    Private Sub TxtGaf_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtGaf.KeyDown
        Dim Asunto As String = Trim(ComAsunto.Text)

        Select Case e.KeyValue
            Case Keys.Back, Keys.End, Keys.Home, Keys.Delete, Keys.D0 To Keys.D9, Keys.C, Keys.F, Keys.G, Keys.S, Keys.V,
                 Keys.NumPad0 To Keys.NumPad9, Keys.Add, Keys.OemPipe, Keys.OemCloseBrackets
            Case Keys.Enter
                If Checa_CodeBar(False) = 0 Then
                    e.SuppressKeyPress = True
                    Exit Sub
                Else
                    e.SuppressKeyPress = True
                    If TxtComenta.Visible Then
                        TxtComenta.Focus()
                    Else
                        If BtnRegVisita.Enabled Then
                            ' Fast registration registers at once. A "CITA WEB" subject while
                            ' GB_EsUnaCita is set skips the label print; otherwise the label
                            ' prints when enabled and no badge error was raised.
                            If GB_RegRapido Then
                                If GB_EsUnaCita And Asunto = "CITA WEB" Then
                                    BtnRegVisita_Click(sender, e)
                                Else
                                    BtnRegVisita_Click(sender, e)
                                    If BtnImpEtiq.Enabled And Not MB_ErrGafete Then
                                        BtnImpEtiq_Click(sender, e)
                                    End If
                                End If
                                ' After a badge error, the Enter handler is rerun to highlight the
                                ' field and select its text for re-entry.
                                If MB_ErrGafete Then TxtGaf_Enter(sender, e)
                            Else
                                BtnRegVisita.Focus()
                            End If
                        End If
                    End If
                End If

            Case Else
                e.SuppressKeyPress = True
        End Select
    End Sub

    Private Sub TxtGaf_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtGaf.Leave
        TxtGaf.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Entering the comment box also moves the suggestion list and the visitor grid to position
    ''' 950.
    ''' </summary>
    Private Sub TxtComenta_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtComenta.Enter
        MB_VieneCveSal = False
        LisVisitados.Left = 950
        DGrdVtes.Left = 950
        TxtComenta.BackColor = Color.Khaki
        TxtComenta.SelectAll()
    End Sub

    Private Sub TxtComenta_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
 Handles TxtComenta.KeyDown
        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            If BtnRegVisita.Visible And BtnRegVisita.Enabled Then BtnRegVisita.Focus()
        End If
    End Sub

    Private Sub TxtComenta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
 Handles TxtComenta.KeyPress
        ' Because And binds tighter than Or, the test reads as (a to z) Or Chr(241); those
        ' characters are converted with UCase. Other characters pass through unchanged.
        Select Case e.KeyChar
            Case ChrW(Keys.Back), " "c, "A"c To "Z"c, Chr(209)
            Case Else
                If e.KeyChar >= "a"c And e.KeyChar <= "z"c Or e.KeyChar = Chr(241) Then
                    e.KeyChar = UCase(e.KeyChar)
                End If
        End Select
    End Sub

    Private Sub TxtComenta_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtComenta.Leave
        TxtComenta.BackColor = Color.White
    End Sub

    Private Sub TimHora_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimHora.Tick
        LblHora.Text = Format(Now(), "Long Time")
    End Sub

    Private Sub TimEspera_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimEspera.Tick
        ' The waiting appointments are counted by reading every row; MN_Citas also feeds the
        ' tooltip in BtnListaCitas_MouseHover.
        GL_LectorGral1 = Lee_Registros("SELECT CveVisitante FROM Visita_Espera WHERE EsUnaCita=True", GC_ConexRecep)
        MN_Citas = 0
        If GL_LectorGral1.HasRows Then
            While GL_LectorGral1.Read
                MN_Citas += 1
            End While
        End If
        GL_LectorGral1.Close()
        BtnListaCitas.Enabled = MN_Citas > 0
    End Sub

    ''' <summary>
    ''' The timer disables itself, so the panel is moved aside once each time the timer is enabled.
    ''' </summary>
    Private Sub TimQuitaMsg_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimQuitaMsg.Tick
        PanCitasWeb.Left = 950
        TimQuitaMsg.Enabled = False
    End Sub

    Private Sub TimFoto_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimFoto.Tick
        Dim SnImgFoto As FileStream

        ' Dir returns the first .Jpg in the camera folder, or "" when there is none. Polling stops
        ' as soon as a file is found and read; one the camera is still writing is read again on the
        ' next tick.
        GC_ImagenFoto = Dir(GC_RutaCamara & "\*.Jpg")
        If GC_ImagenFoto <> "" Then
            TimFoto.Enabled = False
            ' MN_StatFoto: 0 means nothing is shown yet, 1 the placeholder, 2 an image from the
            ' camera folder, and 3 is checked by the discard button to delete from the
            ' application's IDs folder.
            MN_StatFoto = 2
            SnImgFoto = New FileStream(GC_RutaCamara & "\" & GC_ImagenFoto, FileMode.Open, FileAccess.Read)
            Try
                ' Wrapping the image in a new Bitmap lets the stream close in Finally without the
                ' picture depending on it.
                ImgFoto.Image = New Bitmap(Drawing.Image.FromStream(SnImgFoto))
            Catch
                GC_ImagenFoto = "" : MN_StatFoto = 0 : TimFoto.Enabled = True
            Finally
                SnImgFoto.Close()
            End Try
        Else
            ' The placeholder loads only on the move from status 0 to 1, so empty ticks do not
            ' reload it.
            If MN_StatFoto = 0 Then
                MN_StatFoto = 1
                SnImgFoto = New FileStream(GC_RutaAplica & "\Imagen\Varias\RegSinFoto.bmp", FileMode.Open, FileAccess.Read)
                ImgFoto.Image = New Bitmap(Drawing.Image.FromStream(SnImgFoto))
                SnImgFoto.Close()
            End If
        End If
        ' Accept and discard are available only while an image file name is held.
        BtnDesechaFoto.Enabled = GC_ImagenFoto <> ""
        BtnAceptaFoto.Enabled = GC_ImagenFoto <> ""
    End Sub

    Private Sub TimCred_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimCred.Tick
        Dim SnImgCred As FileStream

        GC_ImagenCred = Dir(GC_RutaEscaner & "\*.Jpg")
        If GC_ImagenCred <> "" Then
            TimCred.Enabled = False
            MN_StatCred = 2
            SnImgCred = New FileStream(GC_RutaEscaner & "\" & GC_ImagenCred, FileMode.Open, FileAccess.Read)
            Try
                ImgCred.Image = New Bitmap(Drawing.Image.FromStream(SnImgCred))
            Catch
                ' As with the photo, a scan still being written is read again on the next tick.
                GC_ImagenCred = "" : MN_StatCred = 0 : TimCred.Enabled = True
            Finally
                SnImgCred.Close()
            End Try
        Else
            ' The scanner's placeholder is the image already in ImgEscaner, loaded once on the
            ' move from status 0 to 1.
            If MN_StatCred = 0 Then
                MN_StatCred = 1
                ImgCred.Image = ImgEscaner.Image
            End If
        End If
        BtnDesechaCred.Enabled = GC_ImagenCred <> ""
        BtnAceptaCred.Enabled = GC_ImagenCred <> ""
    End Sub

    Private Sub BtnDesechaFoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDesechaFoto.Click
        If MsgBox("¿ESTA SEGURO DE ELIMINAR LA FOTO DE ESTE VISITANTE?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, _
                  "A T E N C I Ó N") = vbYes Then
            ' Status 3 means the file lives under the application's Imagen\IDs folder; any other
            ' status deletes it from the camera folder. Resetting to 0 and restarting the timer
            ' makes the next tick show the next file or the placeholder.
            If MN_StatFoto = 3 Then
                Kill(GC_RutaAplica & "\Imagen\IDs\" & GC_ImagenFoto)
            Else
                Kill(GC_RutaCamara & "\" & GC_ImagenFoto)
            End If
            MN_StatFoto = 0
            TimFoto.Enabled = True
        End If
    End Sub

    Private Sub BtnDesechaCred_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
 Handles BtnDesechaCred.Click
        If MsgBox("¿ESTA SEGURO DE ELIMINAR LA IDENTIFICACION DE ESTE VISITANTE?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, _
                  "A T E N C I Ó N") = vbYes Then
            ' Same rule as for the photo, with IDsDocum as the application folder.
            If MN_StatCred = 3 Then
                Kill(GC_RutaAplica & "\Imagen\IDsDocum\" & GC_ImagenCred)
            Else
                Kill(GC_RutaEscaner & "\" & GC_ImagenCred)
            End If
            MN_StatCred = 0
            TimCred.Enabled = True
        End If
    End Sub

    Private Sub TxtClave_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtClave.TextChanged
        ' "Empr_Pri.bmp" marks that the logo is already shown, so the photo reset runs once per
        ' change of visitor rather than on every keystroke. Both timers stay stopped here.
        If GB_ManejaFoto And GC_ImagenFoto <> "Empr_Pri.bmp" Then
            TimFoto.Enabled = False
            BtnDesechaFoto.Enabled = False
            BtnAceptaFoto.Enabled = False
            GC_ImagenFoto = "Empr_Pri.bmp"
            ImgFoto.Image = ImgLogito.Image
            MN_StatFoto = 0
        End If
        If GB_ManejaCred Then
            TimCred.Enabled = False
            BtnDesechaCred.Enabled = False
            BtnAceptaCred.Enabled = False
            GC_ImagenCred = ""
            ImgCred.Image = Nothing
            MN_StatCred = 0
        End If
    End Sub

    Private Sub BtnAct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAct.Click
        GpoEquipos.Visible = False
        ' MB_VieneCveSal is set here and cleared by the other entry and exit handlers.
        MB_VieneCveSal = True
        TxtCveSal.Text = ""
        CargaSalidas()
    End Sub

    Private Sub BtnSalida_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSalida.Click
        Dim Gafete As Long
        Dim Posic As Integer
        Dim Sem As Integer
        Dim FechaSal As String
        Dim OrdenSql As String

        MB_VieneCveSal = False
        ' A list entry is fixed-width text: columns 47 to 50 hold the badge and columns 54 to 59
        ' the visitor key.
        If ComNombre.SelectedIndex > -1 Then
            Gafete = Val(Mid$(ComNombre.Text, 47, 4))
            GN_CveVisitante = Val(Mid$(ComNombre.Text, 54, 6))
        Else
            ' A typed number is matched against the reloaded list as a badge when badges or
            ' lockers are used, and otherwise as a visitor key. Without a match, focus goes to the
            ' list and nothing is updated.
            If Val(TxtCveSal.Text) > 0 Then
                Gafete = Val(TxtCveSal.Text)
                CargaSalidas()
                For Posic = 0 To ComNombre.Items.Count - 1
                    If GB_UsaGafetes Or GB_UsaCasilleros Then
                        If Val(Mid$(ComNombre.Items(Posic).ToString, 47, 4)) = Gafete Then
                            GN_CveVisitante = Val(Mid$(ComNombre.Items(Posic).ToString, 54, 6))
                            GoTo Ahi
                        End If
                    Else
                        If Val(Mid$(ComNombre.Items(Posic).ToString, 54, 6)) = Gafete Then
                            GN_CveVisitante = Gafete
                            GoTo Ahi
                        End If
                    End If
                Next
                ComNombre.Focus()
                Exit Sub
            Else
                ComNombre.Focus()
                MsgBox("SELECCIONE PRIMERO UN ELEMENTO DE LA LISTA DE NOMBRES", MsgBoxStyle.Exclamation, _
                       "A T E N C I Ó N")
                Exit Sub
            End If
        End If
Ahi:
        ' The badge is set back to status 'D' between BloqueaSemaforo and DesbloqueaSemaforo, and
        ' the same Sem value is passed back to release it.
        If (GB_UsaGafetes Or GB_UsaCasilleros) And Gafete > 0 Then
            Sem = BloqueaSemaforo("Gafetes")
            Actualiza_Tabla("UPDATE Gafetes SET Status='D' WHERE NumGafete=" & Gafete, _
                            GC_ConexRecep)
            DesbloqueaSemaforo(Sem)
        End If
        FechaSal = Format(Now(), "dd/MMM/yyyy")
        ' Only visits with a null FechaSalida are closed, so exits recorded earlier for the same
        ' visitor keep their dates.
        OrdenSql = "UPDATE Visita SET FechaSalida='" & FechaSal & "', " & _
                   "HoraSalida='" & Format(Now(), "Long Time") & "', " & "PtoSalida=" & GN_PtoEntrada & _
                   " WHERE CveVisitante=" & GN_CveVisitante & " And IsNull(FechaSalida)"
        Actualiza_Tabla(OrdenSql, GC_ConexRecep)
        ' Clears whichever input was used, then reloads the list so the departed visitor drops
        ' out.
        If TxtCveSal.Text = "" Then
            ComNombre.SelectedIndex = -1
        Else
            TxtCveSal.Text = ""
        End If
        TxtCveSal.Focus()
        CargaSalidas()
    End Sub

    Private Sub TxtCveSal_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtCveSal.TextChanged
        ' Typing a key clears the list selection, so BtnSalida_Click takes the typed-value path.
        ComNombre.SelectedIndex = -1
    End Sub

    Private Sub ComNombre_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) _
 Handles ComNombre.SelectedIndexChanged
        If GB_ManejaEquipo Then CargaEquipos()
    End Sub

    Private Sub BtnListaCitas_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnListaCitas.MouseHover
        Dim strMsg As String = " No hay Citas registradas "

        If MN_Citas > 0 Then
            ' For example, 1 gives " Hay 1 Cita registrada " and 3 gives the plural form.
            strMsg = " Hay " & Trim(Str(MN_Citas)) & IIf(MN_Citas = 1, " Cita registrada ", " Citas registradas ")
        End If
        Me.ToolMsg.SetToolTip(Me.BtnListaCitas, strMsg)
    End Sub

End Class

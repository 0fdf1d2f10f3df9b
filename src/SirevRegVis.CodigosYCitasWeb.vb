' Checa_CodeBar decodes a scan from the visitor or badge box by its prefix, then either validates
' a web appointment QR code against Visita_Espera, opens the employee dialog, or frees the
' visitor's badge and closes their open visits. TimCitasWeb_Tick copies cloud Preregistro rows
' into the local Visitantes, Visitados, Area, Motivos and Visita_Espera tables. The QR check later
' finds those Visita_Espera rows by visitor name, wait time and today's date. Every query reuses
' the single shared reader GL_LectorGral1, so each result must be read and closed before the next
' Lee_Registros call. Writes to Gafetes and the timer's import run between BloqueaSemaforo and
' DesbloqueaSemaforo.
Imports System.IO

Partial Public Class SirevRegVis

    ''' <summary>
    ''' Reads the scan from TxtVisitante or TxtGaf. A recognised prefix marks the code as handled
    ''' here. The result is Keys.Enter (13) when processing falls through and 0 when the scan
    ''' was fully handled or the box was empty.
    ''' </summary>
    Private Function Checa_CodeBar(ByVal B_Esta_en_Vte As Boolean) As Integer
        Dim L_NumGafete As Long = 0, L_CVeVisitante As Long = 0, L_VisCerradas As Long
        Dim I_SemGafetes As Integer, B_Prefijo As Boolean, I_CveVisitado As Integer, I_CveVisita As Integer
        Dim S_Charac As String, S_Char1CodeBar As String, S_CveBarra As String, S_NoPermtir_Entrar As Boolean
        Dim S As String, S_Qry As String, S_HorSal As String, S_FecSal As String
        Dim I_Contw As Integer, L_Contw As Long, BY_CodOK As Byte, B_Continua As Boolean, B_TieneGaf As Boolean
        Dim B_EsQR As Boolean = False

        If B_Esta_en_Vte Then
            ' The text is trimmed and upper-cased, so the "VC"/"VF" and "+SG" prefix tests below
            ' match lower-case scans too.
            S_CveBarra = UCase(Trim(TxtVisitante.Text))
        Else
            S_CveBarra = UCase(Trim(TxtGaf.Text))
        End If

        B_Prefijo = False

        If Len(S_CveBarra) > 0 Then
            S_Char1CodeBar = Microsoft.VisualBasic.Left(S_CveBarra, 1)
            ' A "VC" or "VF" prefix counts only when a positive number follows it, e.g. "VC123"
            ' becomes "123". "VCX" and a bare "VC" are left as they are and fall through to return
            ' Enter.
            If Len(S_CveBarra) > 2 And (Microsoft.VisualBasic.Left(S_CveBarra, 2) = "VC" Or Microsoft.VisualBasic.Left(S_CveBarra, 2) = "VF") And Val(Mid(S_CveBarra, 3)) > 0 Then
                B_Prefijo = True
                S_CveBarra = Mid(S_CveBarra, 3)
            ElseIf InStr("¡+¿|=$", S_Char1CodeBar, CompareMethod.Text) > 0 Then
                B_Prefijo = True
                ' "+SG" is a three-character prefix and flags the payload as QR. For example,
                ' "+SG45" leaves "45", which is later used directly as the visitor key rather than
                ' as a badge number.
                If Microsoft.VisualBasic.Left(S_CveBarra, 3) = "+SG" Then
                    B_EsQR = True
                    S_CveBarra = Mid(S_CveBarra, 4)
                Else
                    S_CveBarra = Mid(S_CveBarra, 2)
                End If
            End If

            If B_Prefijo Then
                ' A "|" code read in the badge box is discarded: the box is cleared and nothing
                ' else happens.
                If S_Char1CodeBar = "|" And Not B_Esta_en_Vte Then
                    TxtGaf.Text = ""
                    '===========================================================================================================
                    'Volver a validar si hay asunto QRcode de las citas para evitar que por aqui sea un falso ingreso con gafete.
                    '===========================================================================================================
                    Checa_CodeBar = 0
                    Exit Function
                End If

                ' Every "|" scan ends in this block, returning 0 with PanQR moved back to 950,
                ' except when it jumps to SiYaTieneGafete to close an existing visit.
                If S_Char1CodeBar = "|" Then
                    TxtVisitante.Text = ""
                    PanQR.Left = 560
                    GB_EsUnaCita = False
                    ' The first 8 characters must equal GC_ClteWeb. The rest of the layout is read
                    ' by position: characters 13-20 hold the date as yyyyMMdd, 21-25 the time as
                    ' HH:mm, and 26 onward the visitor name.
                    Select Case Microsoft.VisualBasic.Left(S_CveBarra, 8)
                        Case GC_ClteWeb     '=============== Es un Codigo de la tabla de Pre-Registros de CITAS ================
                            Dim S_FecCita As String = Mid(S_CveBarra, 13, 8), S_FecImp As String
                            Dim S_FecHoy As String, S_HorCita As String
                            ' S_FecImp is only a dd/MM/yyyy form of the appointment date for the
                            ' messages below.
                            S_FecImp = Mid(S_FecCita, 7, 2) & "/" & Mid(S_FecCita, 5, 2) & "/" & Mid(S_FecCita, 1, 4)
                            S_FecHoy = Format(Now, "yyyyMMdd")
                            ' Both dates are yyyyMMdd digit strings, so comparing their numeric
                            ' values gives calendar order.
                            If Val(S_FecHoy) = Val(S_FecCita) Then
                                Dim S_NomVte As String, I_SiLaCitaEstaAutorizada As Byte
                                S_HorCita = Mid(S_CveBarra, 21, 5)
                                S_NomVte = Un_Espacio(Mid(S_CveBarra, 26))
                                ' A waiting row only matches when its HoraEspera formats to the
                                ' same HH:mm as the code, its FechaEntrada is today and EsUnaCita
                                ' is true. These are the rows that TimCitasWeb_Tick inserts.
                                GL_LectorGral1 = Lee_Registros("SELECT CveVisitante, HoraEspera, FechaEntrada, EsUnaCita, CveVisitado FROM Visita_Espera WHERE NomVisitante='" & Replace(S_NomVte, "'", "''") & "'", GC_ConexRecep)
                                If GL_LectorGral1.HasRows Then
                                    Do While GL_LectorGral1.Read
                                        If Format(GL_LectorGral1(1), "HH:mm") = S_HorCita And Format(GL_LectorGral1(2), "yyyyMMdd") = S_FecHoy And GL_LectorGral1(3) Then
                                            I_SiLaCitaEstaAutorizada = 1
                                            ' Leaving the loop here keeps the reader on the
                                            ' matching row, so its columns 0 and 4 can still be
                                            ' read below.
                                            Exit Do
                                        End If
                                    Loop
                                End If
                                If I_SiLaCitaEstaAutorizada = 1 Then
                                    GB_EsUnaCita = True
                                    GC_FechaCita = S_FecCita
                                    GC_HoraCita = S_HorCita
                                    ' The visitor key and visited key come from the matched row
                                    ' and must be read before the reader is closed.
                                    GN_CveVisitante = GL_LectorGral1(0)
                                    Carga_Datos_CitaWeb(S_NomVte, GL_LectorGral1(4))
                                    GL_LectorGral1.Close()
                                Else
                                    '===========================================================================
                                    'Revisar si esta en la base de visitantes porque ya se dio de alta con GAF,
                                    '===========================================================================
                                    GL_LectorGral1.Close()
                                    S_NomVte = Un_Espacio(Mid(S_CveBarra, 26))
                                    ' When no appointment matches today, the visitor may already
                                    ' be registered and inside the building. A visit whose
                                    ' FechaSalida is null is handled as a checkout instead of an
                                    ' error.
                                    GL_LectorGral1 = Lee_Registros("SELECT CveVisitante, NomVisitante FROM Visitantes WHERE NomVisitante='" & Replace(S_NomVte, "'", "''") & "'", GC_ConexRecep)
                                    If GL_LectorGral1.HasRows Then
                                        L_CVeVisitante = GL_LectorGral1(0)
                                        GL_LectorGral1.Close()
                                        '>>>-----  A revisar si esta en las tabla viiita
                                        GL_LectorGral1 = Lee_Registros("SELECT Gafete FROM Visita WHERE CveVisitante=" & L_CVeVisitante & " And IsNull(FechaSalida)", GC_ConexRecep)
                                        If GL_LectorGral1.HasRows Then
                                            If GB_UsaGafetes Or GB_UsaCasilleros Then
                                                L_NumGafete = GL_LectorGral1(0)
                                                B_TieneGaf = True
                                            End If
                                            GL_LectorGral1.Close()
                                            ' PanQR is restored here because the jump skips the
                                            ' reset that follows the Select.
                                            PanQR.Left = 950
                                            ' This jumps into the checkout path with
                                            ' L_CVeVisitante set, and L_NumGafete set too when
                                            ' badges or lockers are in use.
                                            GoTo SiYaTieneGafete
                                        End If
                                    End If
                                    GL_LectorGral1.Close()
                                    MsgBox("LA CITA DE ESTE QR, NO SE LOCALIZO", vbCritical, "A T E N C I Ó N")
                                End If
                            ElseIf Val(S_FecHoy) < Val(S_FecCita) Then
                                MsgBox("LA FECHA DE SU CITA ES PARA: " & S_FecImp, vbCritical, "A T E N C I Ó N")
                            Else
                                MsgBox("LA FECHA DE SU CITA YA PASO, ERA PARA: " & S_FecImp, vbCritical, "A T E N C I Ó N")
                            End If
                        Case Else
                            MsgBox("QR INVALIDO", vbCritical, "A T E N C I Ó N")
                    End Select
                    PanQR.Left = 950
                    Checa_CodeBar = 0
                    Exit Function
                ElseIf S_Char1CodeBar = "$" And GB_AsistEmpleados Then
                    '==========================================================================================================
                    'El usuario da doble espacio con barra $, escanea/teclea el gafete de la zona normal,
                    'Es la forma de que envie mensaje de captura de Clave de Empleado del Registro_Visitados en el Checador.
                    '==========================================================================================================
                    GN_CveVisitado = Val(S_CveBarra)
                    ' With a "$" prefix and GB_AsistEmpleados on, the payload is taken as a
                    ' visited key and the employee dialog runs. GA_DatosGral(1) and (2) then
                    ' supply an image path and a caption.
                    TxtVisitante.Text = ""
                    Dim F As New SirevRegEmpl
                    F.ShowDialog()
                    F.Dispose()

                    If GA_DatosGral(1) <> "" Then
                        GpoUltEmpl.Visible = True
                        GpoUltEmpl.Text = GA_DatosGral(2)
                        Dim SnImgEmpl As New FileStream(GA_DatosGral(1), FileMode.Open, FileAccess.Read)
                        ' An image made by FromStream needs its stream to stay open. Copying it
                        ' into a new Bitmap lets the stream be closed on the next line.
                        ImgUltEmpl.Image = New Bitmap(Image.FromStream(SnImgEmpl))
                        SnImgEmpl.Close()
                    End If
                    Checa_CodeBar = 0
                    Exit Function
                ElseIf Val(S_CveBarra) <= 0 Then
                    '=========================================================================================================
                    'Cadena de caracteres invalidos, redirigir a Vigilancia. agregar msg de mal OrgCtoSt
                    '=========================================================================================================
                Else
                    If B_Esta_en_Vte Then
                        TxtVisitante.Text = ""
                    Else
                        TxtGaf.Text = ""
                    End If
                    ' In badge or locker mode a non-QR number is a badge number, resolved to its
                    ' visitor only while the badge is in use (Status 'U'). If no row is found,
                    ' L_CVeVisitante stays 0 and the closing steps below are skipped.
                    If (GB_UsaGafetes Or GB_UsaCasilleros) And Not B_EsQR Then
                        L_NumGafete = Val(S_CveBarra)
                        GL_LectorGral1 = Lee_Registros("SELECT CveVisitante FROM Gafetes WHERE NumGafete=" & L_NumGafete & " AND Status='U'", GC_ConexRecep)
                        If GL_LectorGral1.HasRows Then
                            L_CVeVisitante = GL_LectorGral1(0)
                            B_TieneGaf = True
                        End If
                        GL_LectorGral1.Close()
                    Else
                        ' Without badges, or for a "+SG" QR code, the number is used directly as
                        ' the visitor key.
                        L_CVeVisitante = Val(S_CveBarra)
                    End If

SiYaTieneGafete:
                    ' A visitor who brought equipment that has not been checked out blocks the
                    ' checkout. CargaSalidas fills ComNombre, and characters 54-59 of each item
                    ' hold a visitor key. A match shows a warning and returns 0 before the badge
                    ' is freed or the visit closed.
                    If GB_ManejaEquipo And L_CVeVisitante > 0 Then
                        '====================================================================================
                        'Aqui se quita la siguiente validacion para salida ya que en el mismo SRV_Reg_Visit,
                        'se le permite dejar Equipos mas tarde de la salida
                        '====================================================================================
                        GL_LectorGral1 = Lee_Registros("SELECT CveEntrada FROM Equipos WHERE CveEntrada=" & L_CVeVisitante & " And CveSalida=0", GC_ConexRecep)
                        If GL_LectorGral1.HasRows Then
                            CargaSalidas()
                            If ComNombre.Items.Count > 0 Then
                                ' Finding the match selects each item in turn, so ComNombre ends
                                ' up on the matching visitor, or on the last item.
                                For I_Contw = 0 To ComNombre.Items.Count - 1
                                    ComNombre.SelectedIndex = I_Contw
                                    If Val(Mid(ComNombre.Text, 54, 6)) = L_CVeVisitante Then
                                        MsgBox("ESTE VISITANTE INGRESO EQUIPO, REVISE SI PROCEDE SU SALIDA", vbInformation, "A T E N C I Ó N")
                                        GL_LectorGral1.Close()
                                        Checa_CodeBar = 0
                                        Exit Function
                                    End If
                                Next
                            End If
                        End If
                        GL_LectorGral1.Close()
                    End If

                    ' The badge is marked 'D' only when it was found in use. The Gafetes semaphore
                    ' is held just around the update.
                    If (GB_UsaGafetes Or GB_UsaCasilleros) And B_TieneGaf Then
                        I_SemGafetes = BloqueaSemaforo("Gafetes")
                        Actualiza_Tabla("UPDATE Gafetes SET Status='D' WHERE NumGafete=" & L_NumGafete, GC_ConexRecep)
                        DesbloqueaSemaforo(I_SemGafetes)
                    End If

                    If L_CVeVisitante > 0 Then
                        ' The exit date is written with an abbreviated month name and the time in
                        ' the long-time format, as text inside the SQL.
                        S_FecSal = Format(Now, "dd/MMM/yyyy")
                        S_HorSal = Format(Now, "Long Time")
                        ' Only open visits (FechaSalida null) are closed. L_VisCerradas receives the
                        ' rows updated, and a beep confirms at least one.
                        S_Qry = "UPDATE Visita SET FechaSalida='" & S_FecSal & "', " & "HoraSalida='" & S_HorSal & "', PtoSalida=" & GN_PtoEntrada & " WHERE CveVisitante=" & L_CVeVisitante & " And IsNull(FechaSalida)"
                        L_VisCerradas = Actualiza_Tabla(S_Qry, GC_ConexRecep)
                        If L_VisCerradas > 0 Then Beep()
                    End If

                    ' In badge mode, a scan from the visitor box returns 0. A scan from the badge
                    ' box writes the badge number back into TxtGaf and returns Enter.
                    If GB_UsaGafetes Or GB_UsaCasilleros Then
                        If B_Esta_en_Vte Then
                            Checa_CodeBar = 0
                            Exit Function
                        Else
                            TxtGaf.Text = Trim(Str(L_NumGafete))
                        End If
                    ElseIf L_VisCerradas = 0 Then
                        ' Without badges, when no open visit was closed, the visitor key is put
                        ' back in TxtVisitante so that the returned Enter acts on it. A successful
                        ' checkout clears the box instead.
                        TxtVisitante.Text = Trim(Str(L_CVeVisitante))
                    Else
                        TxtVisitante.Text = ""
                    End If
                End If
            End If

            ' Unprefixed input, and a prefixed payload whose value is not positive, reach here
            ' with the boxes untouched.
            Checa_CodeBar = Keys.Enter
        Else
            Checa_CodeBar = 0
        End If

    End Function

    ''' <summary>
    ''' The visitor key is taken from characters 54-59 of the selected ComNombre item, and the
    ''' equipment that visitor brought in and has not checked out (CveSalida=0) is listed.
    ''' </summary>
    Private Sub CargaEquipos()
        Dim N_Contw As Integer
        ' The group is hidden first, so it stays hidden when the visitor has no pending equipment
        ' or ComNombre is empty.
        GpoEquipos.Visible = False
        If ComNombre.Items.Count > 0 Then
            LstEquipos.Items.Clear()
            GN_CveVisitante = Val(Mid(ComNombre.Text, 54, 6))
            GL_LectorGral1 = Lee_Registros("SELECT CveEquipo, Descripción, NumSerie FROM Equipos WHERE CveEntrada=" & GN_CveVisitante & " And CveSalida=0", GC_ConexRecep)
            If GL_LectorGral1.HasRows Then
                Do While GL_LectorGral1.Read
                    LstEquipos.Items.Add(GL_LectorGral1(0) + "  " + Trim(GL_LectorGral1(1)) + ", Ser: " + Trim(GL_LectorGral1(2)))
                Loop
                GpoEquipos.Visible = True
                ' A single item is preselected so that Enter can go straight on to BtnSalEq.
                If LstEquipos.Items.Count = 1 Then LstEquipos.SelectedIndex = 0
                Beep()
            Else
                ' GN_CveVisitante is reset to 0 when the visitor has no pending equipment, so the
                ' key is not left set to that visitor.
                GN_CveVisitante = 0
            End If
        End If
    End Sub

    Private Sub BtnSalEq_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSalEq.Enter
        ' Entering the equipment button or list clears MB_VieneCveSal. Pressing Enter in the list
        ' moves focus here, which clears it again.
        MB_VieneCveSal = False
    End Sub

    Private Sub LstEquipos_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstEquipos.Enter
        ' The khaki background marks focus. LstEquipos_Leave restores white.
        LstEquipos.BackColor = Color.Khaki
        MB_VieneCveSal = False
    End Sub

    Private Sub LstEquipos_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstEquipos.Leave
        LstEquipos.BackColor = Color.White
    End Sub

    Private Sub LstEquipos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LstEquipos.KeyDown
        If e.KeyValue = Keys.Enter Then
            BtnSalEq.Focus()
        End If
    End Sub

    Private Sub TimCitasWeb_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimCitasWeb.Tick
        ' The CitasWeb semaphore is taken while the variables are declared and is released on both
        ' the normal and the error exit.
        Dim I_Cont As Integer, I_Renglon As Integer, I_SemCitasWeb As Integer = BloqueaSemaforo("CitasWeb")
        Dim I_CveEmpresa As Integer, L_CveVisitante As Long, L_CveVisitado As Long, I_CveArea As Integer
        Dim N_Hora As Byte, S_HoraCita As String, S_ModHora As String

        ' Any failure, including a lost cloud connection, jumps to the handler. It releases the
        ' semaphore and shows the red connection message.
        On Error GoTo EndEvTimCitasWeb

        ' Only pre-registrations whose key starts with GC_ClteWeb are counted. The count sizes the
        ' buffer, which is filled with 1-based indices for rows and columns.
        Dim S As String = "SELECT Count(CveClteWeb) FROM Preregistro WHERE Left(CveClteWeb, 8)='" & GC_ClteWeb & "'"
        GL_LectorGral1 = Lee_Registros(S, GC_ConexRecepWeb)
        If GL_LectorGral1.HasRows Then
            I_Cont = GL_LectorGral1(0)
        End If
        GL_LectorGral1.Close()
        If I_Cont > 0 Then
            Dim I_TodosCitasWeb As Integer
            Dim X_CitasWeb(I_Cont, 8) As String, S_FecHoy As String, S_Fecha As String, S_HoraCita1 As String
            S_FecHoy = Format(Now, "yyyyMMdd")
            S = "SELECT CveClteWeb, NomVisitante, NomVisitado, FechaCita, HoraCita, EmprVisitante, SwBajada FROM Preregistro WHERE Left(CveClteWeb, 8)='" & GC_ClteWeb & "'"
            GL_LectorGral1 = Lee_Registros(S, GC_ConexRecepWeb)
            Do While GL_LectorGral1.Read
                I_Renglon = I_Renglon + 1
                X_CitasWeb(I_Renglon, 1) = GL_LectorGral1(0)
                X_CitasWeb(I_Renglon, 2) = Un_Espacio(GL_LectorGral1(1))
                X_CitasWeb(I_Renglon, 3) = Un_Espacio(GL_LectorGral1(2))
                X_CitasWeb(I_Renglon, 4) = GL_LectorGral1(3)
                X_CitasWeb(I_Renglon, 5) = GL_LectorGral1(4)
                X_CitasWeb(I_Renglon, 6) = Un_Espacio(GL_LectorGral1(5))
                ' Column 7 keeps the raw name because column 2 is normalized by Un_Espacio. The
                ' cloud-side WHERE clauses must use the stored value.
                X_CitasWeb(I_Renglon, 7) = GL_LectorGral1(1)   'EnviaNomV   <= El de X_CitasWeb(i, 2) se modifica si ya existe en Visitantes
                X_CitasWeb(I_Renglon, 8) = GL_LectorGral1(6)
            Loop
            GL_LectorGral1.Close()

            For I_Renglon = 1 To I_Cont
                S_Fecha = X_CitasWeb(I_Renglon, 4)
                ' FechaCita is stored as dd/MM/yyyy. Rearranging it into yyyyMMdd lets a numeric
                ' comparison order it against today.
                S_Fecha = Microsoft.VisualBasic.Right(S_Fecha, 4) & Mid(S_Fecha, 4, 2) & Microsoft.VisualBasic.Left(S_Fecha, 2)
                ' First pass over the rows: appointments before today are deleted from the cloud.
                ' Appointments not yet taken (SwBajada 'N') are marked 'S' in the cloud and 'P' in
                ' the buffer.
                If Val(S_Fecha) < Val(S_FecHoy) Then
                    S = "DELETE FROM Preregistro WHERE CveClteWeb='" & Replace(X_CitasWeb(I_Renglon, 1), "'", "''") & "' AND NomVisitante='" & Replace(X_CitasWeb(I_Renglon, 7), "'", "''") & "' AND FechaCita='" & Replace(X_CitasWeb(I_Renglon, 4), "'", "''") & "' AND HoraCita='" & Replace(X_CitasWeb(I_Renglon, 5), "'", "''") & "'"
                    Actualiza_Tabla(S, GC_ConexRecepWeb)
                ElseIf X_CitasWeb(I_Renglon, 8) = "N" Then
                    S = "UPDATE Preregistro SET SwBajada='S' WHERE CveClteWeb='" & Replace(X_CitasWeb(I_Renglon, 1), "'", "''") & "' AND NomVisitante='" & Replace(X_CitasWeb(I_Renglon, 7), "'", "''") & "' AND FechaCita='" & Replace(X_CitasWeb(I_Renglon, 4), "'", "''") & "' AND HoraCita='" & Replace(X_CitasWeb(I_Renglon, 5), "'", "''") & "'"
                    Actualiza_Tabla(S, GC_ConexRecepWeb)
                    ' Only rows marked 'P' in this tick are imported below. Rows marked 'S'
                    ' earlier come back next tick as "S" and are skipped, so each appointment is
                    ' imported once.
                    X_CitasWeb(I_Renglon, 8) = "P"
                End If
            Next

            For I_Renglon = 1 To I_Cont
                S_Fecha = X_CitasWeb(I_Renglon, 4)
                S_Fecha = Microsoft.VisualBasic.Right(S_Fecha, 4) & Mid(S_Fecha, 4, 2) & Microsoft.VisualBasic.Left(S_Fecha, 2)
                If Val(S_Fecha) >= Val(S_FecHoy) And X_CitasWeb(I_Renglon, 8) = "P" Then
                    ' The company key comes from characters 10-12 of CveClteWeb, passed to
                    ' Empresa_Web.
                    I_CveEmpresa = Val(Empresa_Web(Mid(X_CitasWeb(I_Renglon, 1), 10, 3), False))

                    ' The visitor is matched by normalized name. When none is found, a new one is
                    ' created with key Max+1 (or 1 on an empty table), status NORMAL and category
                    ' 4.
                    S = "SELECT CveVisitante FROM Visitantes WHERE NomVisitante='" & Replace(X_CitasWeb(I_Renglon, 2), "'", "''") & "'"
                    GL_LectorGral1 = Lee_Registros(S, GC_ConexRecep)
                    If GL_LectorGral1.HasRows Then
                        L_CveVisitante = GL_LectorGral1(0)
                        GL_LectorGral1.Close()
                    Else
                        GL_LectorGral1.Close()
                        S = "SELECT Max(CveVisitante) FROM Visitantes"
                        GL_LectorGral1 = Lee_Registros(S, GC_ConexRecep)
                        GL_LectorGral1.Read()
                        If Not IsDBNull(GL_LectorGral1(0)) Then
                            L_CveVisitante = GL_LectorGral1(0) + 1
                        Else
                            L_CveVisitante = 1
                        End If
                        GL_LectorGral1.Close()
                        S = "INSERT INTO Visitantes ( CveVisitante, NomVisitante, Empresa, Status, CategVisitante ) VALUES ( " & L_CveVisitante & ", '" & Replace(X_CitasWeb(I_Renglon, 2), "'", "''") & "', '" & Replace(X_CitasWeb(I_Renglon, 6), "'", "''") & "', 'NORMAL', 4 )"
                        Actualiza_Tabla(S, GC_ConexRecep)
                    End If

                    ' When the visited person's name is unknown, they are created under the
                    ' company's 'CITAS WEB' area. The area is created first if it is missing, each
                    ' new key being Max+1, or 1 on an empty table.
                    S = "SELECT CveVisitado FROM Visitados WHERE NomVisitado='" & Replace(X_CitasWeb(I_Renglon, 3), "'", "''") & "'"
                    GL_LectorGral1 = Lee_Registros(S, GC_ConexRecep)
                    If GL_LectorGral1.HasRows Then
                        L_CveVisitado = GL_LectorGral1(0)
                        GL_LectorGral1.Close()
                    Else
                        GL_LectorGral1.Close()
                        S = "SELECT CveArea FROM Area WHERE NumEmpresa=" & I_CveEmpresa & " And NomArea='CITAS WEB'"
                        GL_LectorGral1 = Lee_Registros(S, GC_ConexRecep)
                        If GL_LectorGral1.HasRows Then
                            I_CveArea = GL_LectorGral1(0)
                            GL_LectorGral1.Close()
                        Else
                            GL_LectorGral1.Close()
                            GL_LectorGral1 = Lee_Registros("SELECT Max(CveArea) FROM Area", GC_ConexRecep)
                            GL_LectorGral1.Read()
                            If Not IsDBNull(GL_LectorGral1(0)) Then
                                I_CveArea = GL_LectorGral1(0) + 1
                            Else
                                I_CveArea = 1
                            End If
                            GL_LectorGral1.Close()
                            S = "INSERT INTO Area ( CveArea, NumEmpresa, NomArea, Piso, CveColorZona ) VALUES ( " & I_CveArea & ", " & I_CveEmpresa & ", 'CITAS WEB', 'WEB', 0 )"
                            Actualiza_Tabla(S, GC_ConexRecep)
                        End If
                        GL_LectorGral1 = Lee_Registros("SELECT Max(CveVisitado) FROM Visitados", GC_ConexRecep)
                        GL_LectorGral1.Read()
                        If Not IsDBNull(GL_LectorGral1(0)) Then
                            L_CveVisitado = GL_LectorGral1(0) + 1
                        Else
                            L_CveVisitado = 1
                        End If
                        GL_LectorGral1.Close()
                        S = "INSERT INTO Visitados ( CveVisitado, NomVisitado, CveArea, Extensión, Ext_Asistente, Status, Nomina, Categoria, Turno, N_Accion ) VALUES ( " & L_CveVisitado & ", '" & Replace(X_CitasWeb(I_Renglon, 3), "'", "''") & "', " & I_CveArea & ", 0, 0, 'A', ' ', 0, 0, 0 )"
                        Actualiza_Tabla(S, GC_ConexRecep)
                    End If

                    ' The 'CITA WEB' reason is created once. It is also added to ComAsunto in the
                    ' same padded form, with 120 spaces and a "000" suffix.
                    GL_LectorGral1 = Lee_Registros("SELECT Desc_Motivo FROM Motivos WHERE Desc_Motivo='CITA WEB'", GC_ConexRecep)
                    If Not GL_LectorGral1.HasRows Then
                        S = "INSERT INTO Motivos ( Desc_Motivo, Cve_Motivo_Especial ) VALUES ( 'CITA WEB', 0 )"
                        Actualiza_Tabla(S, GC_ConexRecep)
                        ComAsunto.Items.Add("CITA WEB" & Space(120) & "000")
                    End If
                    GL_LectorGral1.Close()

                    ' The appointment time is converted from 12-hour to 24-hour form. For example,
                    ' "03:15 pm" becomes "15:15", "12:30 am" becomes "00:30", and "12:30 pm" is
                    ' kept as "12:30".
                    S_HoraCita = X_CitasWeb(I_Renglon, 5)
                    N_Hora = Val(Microsoft.VisualBasic.Left(S_HoraCita, 2))
                    If Microsoft.VisualBasic.Right(S_HoraCita, 2) = "pm" And N_Hora < 12 Then
                        S_ModHora = Format(N_Hora + 12, "00") & Mid(S_HoraCita, 3, 3)
                    ElseIf Microsoft.VisualBasic.Right(S_HoraCita, 2) = "am" And N_Hora = 12 Then
                        S_ModHora = "00:" & Mid(S_HoraCita, 4, 2)
                    Else
                        S_ModHora = Microsoft.VisualBasic.Left(S_HoraCita, 5)
                    End If
                    ' HoraEspera receives the 24-hour time that Checa_CodeBar matches against the
                    ' QR code. HoraCita keeps the original text, and EsUnaCita is set true.
                    S = "INSERT INTO Visita_Espera ( " &
                    "CveVisitante, CveVisitado, Asunto, FechaEntrada, Comentario, NumPersonas, GrupoPersonas, HoraEspera, PtoEntrada, " &
                    "EsUnaCita, NomVisitante, HoraCita, AutoOrigen ) VALUES ( " &
                    L_CveVisitante & ", " & L_CveVisitado & ", 'CITA WEB', '" & Replace(X_CitasWeb(I_Renglon, 4), "'", "''") & "', ' ', 0, False, '" & Replace(S_ModHora, "'", "''") & "', " & GN_PtoEntrada & ", " &
                    "True, '" & Replace(X_CitasWeb(I_Renglon, 2), "'", "''") & "', '" & Replace(X_CitasWeb(I_Renglon, 5), "'", "''") & "', 1 )"
                    Actualiza_Tabla(S, GC_ConexRecep)
                End If
            Next

            ' Waiting rows from earlier days are purged on every tick with cloud rows, whatever
            ' the origin of those rows.
            S = "DELETE FROM Visita_Espera WHERE Format(FechaEntrada,'yyyyMMdd')<" & S_FecHoy
            Actualiza_Tabla(S, GC_ConexRecep)
        End If
        DesbloqueaSemaforo(I_SemCitasWeb)
        Exit Sub

EndEvTimCitasWeb:
        DesbloqueaSemaforo(I_SemCitasWeb)
        ' The error panel is shown, and TimQuitaMsg is started to take it away later.
        PanCitasWeb.BackColor = Color.Pink
        LblCitasWeb.ForeColor = Color.Maroon
        LblCitasWeb.Text = "NO SE PUDO CONECTAR CON LA BASE DE PRE-REGISTRO EN LA NUBE, REVISE..."
        PanCitasWeb.Left = 360
        Beep()
        TimQuitaMsg.Enabled = True
    End Sub

    Private Sub BtnListaCitas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnListaCitas.Click
        ' The form is cleared before the appointment list opens. After it closes, TimEspera_Tick
        ' runs directly to refresh the waiting data.
        Limpia()
        Dim F As New Sirev_ListaCitas
        F.ShowDialog()
        F.Dispose()
        TimEspera_Tick(sender, e)
        ' When GB_EsUnaCita is set after the dialog, the appointment is loaded using the visitor
        ' name in GA_DatosGral(1) and the visited key in GA_DatosGral(2).
        If GB_EsUnaCita Then
            Carga_Datos_CitaWeb(GA_DatosGral(1), Val(GA_DatosGral(2)))
        End If
    End Sub
End Class

Imports System.Management
Imports System.ComponentModel

Public Class Sirev_Ini

    ''' <summary>
    ''' Set when another copy is already running. Activated then closes the form, because Load
    ''' returns before doing anything else.
    ''' </summary>
    Dim MB_AppOpen As Boolean
    ''' <summary>
    ''' Special password derived from the time and date at load. TxtPass_KeyDown accepts it, or the
    ''' same value plus 100, only for the user ADMIN.
    ''' </summary>
    Dim MN_CveEsp As Long
    Dim MB_PrimerVez As Boolean
    Dim MB_ConectOK As Boolean
    Dim MB_Licencia As Boolean
    ''' <summary>
    ''' Disk serial turned into digits by SerHD_A_Numeros. It is shown to the user as the
    ''' installation folio and checked against the stored install key.
    ''' </summary>
    Dim MN_SerieHD As Double
    ''' <summary>
    ''' True when no usable license file exists, so the user is asked for an activation key rather
    ''' than a validation key.
    ''' </summary>
    Dim MB_Activación As Boolean
    ''' <summary>
    ''' Time captured as HH:MM when the activation panel is shown. Both the product ID on screen and
    ''' the expected key in Clave_Normal are built from this one moment, so they stay in step
    ''' however long the user takes.
    ''' </summary>
    Dim MC_Hora As String
    ''' <summary>
    ''' True while the panel is waiting for an installation key rather than a license key.
    ''' </summary>
    Dim MB_PideCveInst As Boolean
    ''' <summary>
    ''' License count taken from the license file while still in its stored, shifted form.
    ''' Conección_Valida undoes the shift.
    ''' </summary>
    Dim MC_Licencias As String
    ''' <summary>
    ''' Help topic that Timer1 shows once B_VerAyuda is set.
    ''' </summary>
    Dim N_Ayuda As Integer
    Dim B_VerAyuda As Boolean

    Private Sub TxtUsuario_Enter(sender As Object, e As EventArgs) Handles TxtUsuario.Enter
        TxtUsuario.BackColor = Color.Khaki
        TxtUsuario.SelectAll()
    End Sub

    Private Sub TxtPass_Enter(sender As Object, e As EventArgs) Handles TxtPass.Enter
        TxtPass.BackColor = Color.Khaki
        TxtPass.SelectAll()
    End Sub

    ''' <summary>
    ''' Letters a to z and Chr(241) are turned to upper case. Anything else, including digits and
    ''' punctuation, passes through unchanged rather than being rejected.
    ''' </summary>
    Private Sub TxtUsuario_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtUsuario.KeyPress
        Select Case e.KeyChar
            Case "A" To "Z", ChrW(Keys.Back), " ", Chr(209)
            Case Else
                If e.KeyChar >= "a" And e.KeyChar <= "z" Or e.KeyChar = Chr(241) Then e.KeyChar = UCase(e.KeyChar)
        End Select
    End Sub

    Private Sub Sirev_Ini_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim Instr_SQL As String
        Dim C_SerieHD As String

        ' The array holds every process with this name, so an upper bound above zero means at
        ' least two copies, this one included.
        If UBound(Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName)) > 0 Then
            MsgBox("LA APLICACION YA ESTA CARGADA, REVISE...", MsgBoxStyle.Exclamation, "SIREV® ")
            MB_AppOpen = True : Return 'Ve si ya hay una instancia de la aplicación corriendo, si es así termina el programa
        End If

        Text = "SIREV® Sistema de Recepción de Visitantes Ver: " & GC_Versión

        ' Minutes, hours, then the first two characters of the date string and the two after the
        ' separator. With a day-first date at 14:30 on 25/03 this gives "30142503". Its square
        ' root, about 5490.2, is rounded into the Long as 5490.
        Dim Cad_Minutos As String = Mid(TimeString, 4, 2)
        Dim Cad_Horas As String = Mid(TimeString, 1, 2)
        Dim Cad_Dia As String = Mid(Now, 1, 2)
        Dim Cad_Mes As String = Mid(Now, 4, 2)

        MN_CveEsp = (Val(Cad_Minutos & Cad_Horas & Cad_Dia & Cad_Mes))
        MN_CveEsp = (Math.Sqrt(MN_CveEsp))

        ' Mid from Len-5 takes the last six characters. A path ending in "\Debug" is replaced by
        ' GC_RutaLocal, whatever the letter case.
        If Len(GC_RutaAplica) > 5 Then
            If UCase(Mid(GC_RutaAplica, Len(GC_RutaAplica) - 5, 6)) = "\DEBUG" Then GC_RutaAplica = GC_RutaLocal
        End If

        Width = 731 : Height = 530

        ' A pending "_W" picture replaces the active background and is then deleted, so it is
        ' applied only once.
        If Dir(GC_RutaAplica & "\Imagen\Varias\FondoSirev_W.bmp") <> "" Then
            FileCopy(GC_RutaAplica & "\Imagen\Varias\FondoSirev_W.bmp", GC_RutaAplica & "\Imagen\Varias\FondoSirev.bmp")
            Kill(GC_RutaAplica & "\Imagen\Varias\FondoSirev_W.bmp")
        End If

        If Dir(GC_RutaAplica & "\Imagen\Varias\FondoSirev.bmp") <> "" Then
            ' GDI+ under Mono takes no backslashes in a file name, so the pictures are read through
            ' a FileStream.
            BackgroundImage = Image.FromStream(New IO.FileStream(GC_RutaAplica & "\Imagen\Varias\FondoSirev.bmp", IO.FileMode.Open, IO.FileAccess.Read))
        End If

        ' Valida_SerialHD sets MN_SerieHD even when it fails, so the folio shown here is always
        ' current. Login stays blocked until TxtActiva_KeyDown accepts a key and the program is
        ' restarted.
        If Valida_SerialHD() = False Then
            C_SerieHD = "SE REQUIERE CLAVE DE INSTALACION" & Chr(13) & Chr(13) &
                        "Para poder continuar, solicite su clave a PELLEZA al Telefono: 55 1234 5678" & Chr(13) & Chr(13) &
                        "FOLIO: " & Trim(Str(MN_SerieHD)) & "9"
            LblAct.Text = C_SerieHD
            LblAct2.Text = "Clave de Instalación:"

            TxtUsuario.Enabled = False : TxtPass.Enabled = False
            PanActiva.Top = 200 : PanActiva.Left = 218 : PanActiva.Visible = True
            MB_PideCveInst = True

            TxtActiva.Focus()
            N_Ayuda = 1 : B_VerAyuda = True
            Return
        End If

        GN_DiasRestan = 0
        ' NumFolio chooses the license source. Values above 8999 encode an expiry year; lower
        ' values defer to the license file.
        GL_LectorGral1 = Lee_Registros("SELECT NumFolio FROM Parámetros", GC_ConexLocal)
        GL_LectorGral1.Read()
        Dim N_FolioVal As Integer = GL_LectorGral1(0)
        GL_LectorGral1.Close()

        ' The year counts only when the folio is an exact multiple of 365. For example, 9125 = 25
        ' × 365 gives an expiry of 15/01/2025. Any other folio above 8999 counts as no license.
        ' The Integer division rounds, and the Single keeps the fraction, so their difference is
        ' zero only on exact multiples.
        If N_FolioVal > 8999 Then
            Dim N_Año As Integer = N_FolioVal / 365
            Dim N_Residuo As Single = N_FolioVal / 365

            If N_Residuo - N_Año = 0 Then
                N_Año = N_Año + 2000
                GC_FecLic = "15/01/" & Trim(Str(N_Año))
                Dim D_FecLic As DateTime = Convert.ToDateTime(GC_FecLic)
                Dim D_FecPc As DateTime = Now
                MB_Activación = False
                ' Days left, including the expiry day itself. The yyyyMMdd comparison on the next
                ' line likewise keeps the license valid through its last day.
                GN_DiasRestan = DateDiff(DateInterval.DayOfYear, D_FecPc, D_FecLic) + 1
                MB_Licencia = Val(Format(D_FecLic, "yyyyMMdd")) >= Val(Format(D_FecPc, "yyyyMMdd"))
            Else
                MB_Licencia = False
            End If
        Else
            ' Lee_Licencia also sets GN_DiasRestan, GC_TipoUsuario and MC_Licencias. When it
            ' returns early, GN_DiasRestan stays 0.
            MB_Licencia = Lee_Licencia()
        End If

        ' The panel opens for any invalid license and for any count under 8, including 0 and
        ' negative counts. Three messages follow: a warning for 1 to 7 days, which can be
        ' dismissed with Enter; expiry when a license file was read; and activation when none
        ' exists.
        If Not MB_Licencia Or GN_DiasRestan < 8 Then
            If GN_DiasRestan < 8 And GN_DiasRestan > 0 Then
                C_SerieHD = "LE RESTA" & IIf(GN_DiasRestan > 1, "N ", " ") & Trim(Str(GN_DiasRestan)) & " DIA" & IIf(GN_DiasRestan > 1, "S", "") & " PARA " & "VALIDAR SU LICENCIA" & Chr(13) & Chr(13) &
                            "Solicite su clave a PELLEZA al Telefono: " & Chr(13) & "55 1234 5678 o " & "presione ENTER si prefiere hacerlo en otro momento."

                N_Ayuda = 3 : B_VerAyuda = True
            ElseIf Not MB_Activación Then
                C_SerieHD = "EL PERIODO DE VALIDACION DE SU LICENCIA HA EXPIRADO." & Chr(13) & Chr(13) &
                            "Para poder continuar, solicite su clave a PELLEZA al Telefono: 55 1234 5678"

                N_Ayuda = 4 : B_VerAyuda = True
            Else
                C_SerieHD = "SE REQUIERE ACTIVAR SU LICENCIA" & Chr(13) & Chr(13) &
                            "Para poder continuar, solicite su clave a PELLEZA al Telefono: 55 1234 5678"

                N_Ayuda = 2 : B_VerAyuda = True
            End If

            MC_Hora = Mid(TimeString, 1, 5)
            ' Product ID made of minutes plus 221 and hours plus 221, three digits each. At 14:30
            ' it reads "251235".
            Dim Cad_LoInver = Format(((Val(Mid(MC_Hora, 4, 2))) + 221), "000") &
                                      Format(((Val(Mid(MC_Hora, 1, 2))) + 221), "000")
            LblAct.Text = C_SerieHD & Chr(13) & Chr(13) & "Identificación de Producto: " & Cad_LoInver
            LblAct2.Text = "Clave de " & IIf(MB_Activación, "Activación:", "Validación:")

            TxtUsuario.Enabled = False : TxtPass.Enabled = False
            PanActiva.Top = 200 : PanActiva.Left = 218 : PanActiva.Visible = True

            TxtActiva.Focus()
        End If

        ' Every field below is read by position in this list. Inserting or moving a column shifts
        ' the index of each assignment after it.
        Instr_SQL = "SELECT Identificación, Ubicación, Empresa, ImpEtiq, RutaImagen, PassSuper, Comenta_Visita, PtoEntrada, Varias_Empresas, Tit_Ubicacion, ImprimeFoto, " &
                "ManejaEquipo, VersionWin, ManejaCitas, DigitaExterno, ImprimeColor, UsaGafetes, AsigGafetes, MaxEspVte, Edita_Area, RutaVisitados, SecEscImpre, " &
                "ExtensionenGafete, CtrlLapTops, PocketFormat, Asistencia, TimeFoto, AlinCentro, HuellaDigital, Edificio, CitasWeb, ClteWeb, MsgAltaVte, MaxEspCita, " &
                "CuestCOVID, AsistEmpl, PassOper FROM Parámetros"

        GL_LectorGral1 = Lee_Registros(Instr_SQL, GC_ConexLocal)
        GL_LectorGral1.Read()

        GB_ManejaFoto = GL_LectorGral1(0)
        GC_UsuarioSirev = GL_LectorGral1(1)

        GC_Empresa = GL_LectorGral1(2)
        GB_VistaPrev = GL_LectorGral1(3)
        If Not IsDBNull(GL_LectorGral1(4)) Then GC_ImpresoraEsp = Trim(GL_LectorGral1(4)) Else GC_ImpresoraEsp = "?"

        ' The PassSuper column holds the last user who logged in, because PideFolioRec writes it
        ' there, so the user box starts pre-filled.
        TxtUsuario.Text = GL_LectorGral1(5)
        GB_Comentarios = GL_LectorGral1(6)
        GN_PtoEntrada = GL_LectorGral1(7)
        GB_VariasEmpr = GL_LectorGral1(8)
        GC_TitUbic = GL_LectorGral1(9)
        GB_ImprimeFoto = GL_LectorGral1(10)
        GB_ManejaEquipo = GL_LectorGral1(11)
        GN_NumeroImpresora = GL_LectorGral1(12)
        ' Printer numbers 4 to 7 count as inkjet.
        GB_ImpresoraInyeccion = GN_NumeroImpresora > 3 And GN_NumeroImpresora < 8
        GB_ManejaCitas = GL_LectorGral1(13)
        GB_ManejaCred = GL_LectorGral1(14)

        GB_ImprimeTicket = GL_LectorGral1(15)
        GB_UsaGafetes = GL_LectorGral1(16)
        ' Lockers are used only when AsigGafetes holds "T" and badges are off.
        GB_UsaCasilleros = GL_LectorGral1(17) = "T" And Not GB_UsaGafetes
        GB_RegRapido = GL_LectorGral1(19)
        If Not IsDBNull(GL_LectorGral1(20)) Then GC_ImpresoraRep = Trim(GL_LectorGral1(20)) Else GC_ImpresoraRep = "?"
        GC_TitComentarios = GL_LectorGral1(21)
        GB_ImprNombreyExt = GL_LectorGral1(22)
        If GL_LectorGral1(23) Then GN_OrientaEsp = 1 Else GN_OrientaEsp = 2
        GB_ImpEtiq = GL_LectorGral1(24)
        GB_ContrAdicionales = GL_LectorGral1(25)
        GN_ColorCateg = GL_LectorGral1(26)
        GB_Contratistas = GL_LectorGral1(27)
        GN_Edificio = GL_LectorGral1(29)
        GB_CitasWeb = GL_LectorGral1(30)

        ' Null columns leave the global at whatever value it already had.
        If Not IsDBNull(GL_LectorGral1(31)) Then GC_ClteWeb = GL_LectorGral1(31)
        If Not IsDBNull(GL_LectorGral1(32)) Then GC_MsgAltaVte = Trim(GL_LectorGral1(32))
        If Not IsDBNull(GL_LectorGral1(33)) Then GN_LimiteCita = GL_LectorGral1(33)

        GB_CuestionarioCovid = GL_LectorGral1(34)
        GB_AsistEmpleados = GL_LectorGral1(35)
        GB_AsigAutGafetes = GL_LectorGral1(36) = "True"

        GL_LectorGral1.Close()

        Dim CadTitulo As String = "SIREV® Sistema de Recepción de Visitantes Ver: "

        ' "Red" is added for server (S) and terminal (T) installs. The remaining demo days are
        ' shown only when GB_VerDemo is set.
        CadTitulo = CadTitulo & GC_Versión &
                    IIf(GB_VerDemo, " Demo", "") & ", " & GC_Empresa & IIf(GC_TipoUsuario = "S" Or
                    GC_TipoUsuario = "T", " Red", "") & IIf(GC_TipoUsuario = "S", " (Servidor)",
                    IIf(GC_TipoUsuario = "T", " (Terminal)", "")) &
                    IIf(GB_VerDemo, " (Restan " & Trim(Str(GN_DiasRestan)) & " días de evaluación)", "")

        Text = CadTitulo

        If Dir(GC_RutaAplica & "\Imagen\Varias\Empr_Pri_W.bmp") <> "" Then
            FileCopy(GC_RutaAplica & "\Imagen\Varias\Empr_Pri_W.bmp", GC_RutaAplica & "\Imagen\Varias\Empr_Pri.bmp")
            Kill(GC_RutaAplica & "\Imagen\Varias\Empr_Pri_W.bmp")
        End If

        If Dir(GC_RutaAplica & "\Imagen\Varias\Empr_Pri.bmp") <> "" Then
            ImgLogInicial.Image = Image.FromStream(New IO.FileStream(GC_RutaAplica & "\Imagen\Varias\Empr_Pri.bmp", IO.FileMode.Open, IO.FileAccess.Read))
        End If

        ' The server publishes its license count to the shared Licencia table, and every other
        ' install reads the count back from it. The value stays in its shifted form in both
        ' places.
        If GC_TipoUsuario = "S" Then
            Actualiza_Tabla("UPDATE Licencia SET NumLicencias='" & Replace(MC_Licencias, "'", "''") & "'", GC_ConexRecep)
        Else
            GL_LectorGral1 = Lee_Registros("SELECT NumLicencias FROM Licencia", GC_ConexRecep)
            GL_LectorGral1.Read()
            MC_Licencias = GL_LectorGral1(0)
            GL_LectorGral1.Close()
        End If

        MB_ConectOK = True
        ' A blank GC_TipoUsuario skips the slot check, so MB_ConectOK stays True.
        If GC_TipoUsuario <> "" Then
            If Not Conección_Valida() Then MB_ConectOK = False
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        LblFecHora.Text = "Fecha: " & Now

        ' Help queued during Load appears on the first tick after it. Clearing the flag first
        ' means it is shown once.
        If B_VerAyuda Then
            B_VerAyuda = False
            VerAyuda(N_Ayuda, 32, 629)
        End If

    End Sub

    Private Sub Sirev_Ini_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Cursor = Cursors.Default
        ' Close does not stop this handler, so the checks below still run.
        If MB_AppOpen Then Close()

        ' While a key is pending, the connection check waits until the panel is dismissed and the
        ' form is activated again.
        If PanActiva.Visible Then Return

        If MB_PrimerVez And MB_Licencia And GN_DiasRestan > 7 Then MB_PrimerVez = False

        If Not MB_ConectOK Then
            If GC_TipoUsuario = "M" Then
                MsgBox("ESTA VERSION ES MONO-USUARIO, NO SE PUEDE ESTABLECER UNA SEGUNDA CONECCION, REVISE...", MsgBoxStyle.Critical, "IMPORTANTE")
            Else
                MsgBox("ESTA CONECCION EXCEDE EL NUMERO DE LICENCIAS VALIDAS, REVISE...", MsgBoxStyle.Critical, "IMPORTANTE")
            End If

            Close()
        End If
    End Sub

    Private Sub ImgSirev_MouseHover(sender As Object, e As EventArgs) Handles ImgSirev.MouseHover
        ToolSirev.SetToolTip(ImgSirev, "Sistema para Recepción de Visitantes, Propiedad de Pelleza® 2020")
        ToolSirev.ToolTipTitle = "Sirev®"
        ToolSirev.ToolTipIcon = ToolTipIcon.Info
    End Sub

    Public Function Valida_SerialHD() As Boolean
        Dim Win32_DiskDrive As ManagementObject
        Dim Volume_Serial As String, Semilla As Double

        ' WMI object for the first physical drive. Its SerialNumber property is read below.
        Win32_DiskDrive = New ManagementObject("Win32_PhysicalMedia='\\.\PHYSICALDRIVE0'")

        If Trim(Dir(GC_RutaLocal & "\Conecciones\InstallKeyVS.txt")) = "" Then
            Semilla = 0
        Else
            Dim Cadena_C As String = My.Computer.FileSystem.ReadAllText(GC_RutaLocal & "\Conecciones\InstallKeyVS.txt")
            Semilla = Val(Cadena_C)
        End If

        Volume_Serial = Trim(Win32_DiskDrive.Properties.Item("SerialNumber").Value.ToString)
        ' Only the first nine characters of the trimmed serial take part in the folio and the key
        ' check.
        Volume_Serial = Mid(Volume_Serial, 1, 9)

        MN_SerieHD = SerHD_A_Numeros(Volume_Serial)

        ' No key file, or a file whose text Val reads as 0, means not installed.
        If Semilla = 0 Then Return False

        Dim NumAleat As Double = Semilla
        NumAleat = NumAleat - 12345678
        NumAleat = NumAleat - 58161681

        ' TxtActiva_KeyDown stores the serial plus both constants, so subtracting them must give
        ' back MN_SerieHD exactly.
        Return NumAleat = MN_SerieHD
    End Function

    Public Function Lee_Licencia() As Boolean
        Dim N_Cont As Integer
        Dim C_Cad As String = ""
        Dim C_ClaveLic As String

        ' "XX" stays as the license count whenever the file is missing or unreadable.
        MC_Licencias = "XX"
        ' Any runtime error, including a date that cannot be converted, jumps to Err_Ini. There
        ' the damaged-file message is shown and False is returned.
        On Error GoTo Err_Ini
        If Trim(Dir(GC_RutaConexiones & "\SrgsaVS.dll")) = "" Then
            MB_Activación = True : Return False
        End If

        Dim Cadena_C As String = My.Computer.FileSystem.ReadAllText(GC_RutaConexiones & "\SrgsaVS.dll")
        ' A file shorter than 11 characters sets MB_Activación and then falls through to Err_Ini.
        ' It therefore also shows the damaged-file message and returns False.
        If Len(Cadena_C) < 11 Then
            MB_Activación = True
        Else
            ' Each stored character is the plain character shifted up by 116. Graba_Licencia
            ' applies that shift when writing.
            For N_Cont = 1 To Len(Cadena_C)
                C_Cad = C_Cad & Chr(Asc(Mid(Cadena_C, N_Cont, 1)) - 116)
            Next

            ' The seventh character from the end of the plain key gives the install type: 9 is
            ' server, 8 is demo, 1 is terminal, and anything else is mono-user.
            C_ClaveLic = Strings.Right(C_Cad, 7)
            C_ClaveLic = Strings.Left(C_ClaveLic, 1)
            GC_TipoUsuario = IIf(Val(C_ClaveLic) = 9, "S", IIf(Val(C_ClaveLic) = 8, "D", IIf(Val(C_ClaveLic) = 1, "T", "M")))
            If GC_TipoUsuario = "D" Then GB_VerDemo = True
            ' The count is taken from the raw file text, not from C_Cad, so it stays shifted until
            ' Conección_Valida decodes it.
            C_ClaveLic = Strings.Right(Cadena_C, 9)
            MC_Licencias = Strings.Left(C_ClaveLic, 2)
            ' The last six plain characters are YY, MM+50 and DD. For example, "255815" becomes
            ' "15/08/2025".
            GC_FecLic = Strings.Right(C_Cad, 6)

            GC_FecLic = Strings.Right(GC_FecLic, 2) & "/" &
                        Format(((Val(Mid(GC_FecLic, 3, 2))) - 50), "00") & "/20" & Strings.Left(GC_FecLic, 2)

            Dim D_FecLic As DateTime = Convert.ToDateTime(GC_FecLic)
            Dim D_FecPc As DateTime = Now
            MB_Activación = False

            ' A demo license runs 20 days past its coded date.
            If GB_VerDemo Then D_FecLic = DateAdd(DateInterval.DayOfYear, 20, D_FecLic)
            GN_DiasRestan = DateDiff(DateInterval.DayOfYear, D_FecPc, D_FecLic) + 1

            Return Val(Format(D_FecLic, "yyyyMMdd")) >= Val(Format(D_FecPc, "yyyyMMdd"))
        End If

Err_Ini:
        MsgBox("ARCHIVO DE LICENCIA DAÑADO", MsgBoxStyle.Critical, "A T E N C I Ó N")
        Return False
    End Function

    Function SerHD_A_Numeros(C_Cad As String) As Double
        Dim N_Cont2 As Integer, C_Car As String, N_Pos As Byte, C_Nums As String = ""
        Dim C_Alfa As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ", C_Equiv As String = "98765432109876543210987654"
        Dim N_Cuantos As Byte

        ' Digits are kept. Letters A to Z map to 9, 8, ..., 0 repeating, so A is 9, J is 0 and Z
        ' is 4. Any other character becomes "0". "AB12-Z" gives "981204". Val then drops leading
        ' zeros, so "0A1" becomes 91.
        N_Cuantos = Len(C_Cad)
        For N_Cont2 = 1 To N_Cuantos
            C_Car = Mid(C_Cad, N_Cont2, 1)
            If IsNumeric(C_Car) Then
                C_Nums = C_Nums & C_Car
            Else
                N_Pos = InStr(C_Alfa, C_Car)
                If N_Pos = 0 Then C_Nums = C_Nums & "0" Else C_Nums = C_Nums & Mid(C_Equiv, N_Pos, 1)
            End If
        Next

        Return Val(C_Nums)
    End Function

    Private Sub TxtActiva_TextChanged(sender As Object, e As EventArgs) Handles TxtActiva.TextChanged

    End Sub

    Private Sub BtnAyuda_Click(sender As Object, e As EventArgs) Handles BtnAyuda.Click
        TxtUsuario.Focus()
        VerAyuda(6, 32, 629)
    End Sub

    ''' <summary>
    ''' Writes C_Lic shifted up by 116 per character, the inverse of Lee_Licencia. It then sets the
    ''' install type and count from the same positions that Lee_Licencia reads.
    ''' </summary>
    Private Sub Graba_Licencia(C_Lic As String)
        Dim N_Cont As Integer
        Dim C_Cad As String = ""
        Dim C_ClaveLic As String

        For N_Cont = 1 To Len(C_Lic)
            C_Cad = C_Cad & Chr(Asc(Mid(C_Lic, N_Cont, 1)) + 116)
        Next
        My.Computer.FileSystem.WriteAllText(GC_RutaConexiones & "\SrgsaVS.dll", C_Cad, False)

        C_ClaveLic = Strings.Right(C_Lic, 7)
        C_ClaveLic = Strings.Left(C_ClaveLic, 1)
        GC_TipoUsuario = IIf(Val(C_ClaveLic) = 9, "S", IIf(Val(C_ClaveLic) = 8, "D", IIf(Val(C_ClaveLic) = 1, "T", "M")))

        ' Taken from the shifted text, so MC_Licencias has the same form that Lee_Licencia gives
        ' it.
        C_ClaveLic = Strings.Right(C_Cad, 9)
        MC_Licencias = Strings.Left(C_ClaveLic, 2)
        If GC_TipoUsuario = "S" Then Actualiza_Tabla("UPDATE Licencia SET NumLicencias='" & Replace(MC_Licencias, "'", "''") & "'", GC_ConexRecep)
    End Sub

    Private Function Conección_Valida() As Boolean
        Dim N_Cont As Integer, C_Cad As String = "", I_Resp As Integer

        On Error GoTo Err_Ini
        ' Mono-user and demo installs get one slot. Other installs decode the two shifted count
        ' characters, so "05" allows Conect01 to Conect05.
        If GC_TipoUsuario = "M" Or GC_TipoUsuario = "D" Then
            C_Cad = "01"
        Else
            For N_Cont = 1 To 2
                C_Cad = C_Cad & Chr(Asc(Mid(MC_Licencias, N_Cont, 1)) - 116)
            Next
        End If

        Dim N_NumConect As Integer = Val(C_Cad)
        ' Each slot is a file under Conecciones that one running copy holds locked. The first file
        ' this copy can lock becomes its connection.
        For N_Cont = 1 To N_NumConect
            GN_Conección = FreeFile()
            GC_ArchConect = GC_RutaAplica & "\Conecciones\Conect" & Format(N_Cont, "00") & ".txt"
            I_Resp = 0

            ' A missing slot file is created so that it can be opened and locked.
            If Trim(Dir(GC_ArchConect, FileAttribute.Normal)) = "" Then
                My.Computer.FileSystem.WriteAllText(GC_ArchConect, "Archivo para Control de Conecciones", False)
            End If

            FileOpen(GN_Conección, GC_ArchConect, OpenMode.Input)
            ' When FileOpen or Lock fails, Err_Ini stores the error in I_Resp and Resume Next
            ' continues at the following statement. A non-zero I_Resp then skips Return True and
            ' moves on to the next slot.
            If I_Resp = 0 Then
                Lock(GN_Conección)
                If I_Resp = 0 Then Return True
            End If
        Next

        ' Every slot is held by another copy. Clearing GC_ArchConect stops Closing from deleting a
        ' file this copy does not own.
        GC_ArchConect = "" : Return False

Err_Ini:
        I_Resp = Err.Number
        DesbloqueaSemaforo(GN_Conección)
        Resume Next
    End Function

    Private Sub Sirev_Ini_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ' Releases the lock on this copy's slot and deletes the file. The next copy will recreate
        ' it.
        If GC_ArchConect <> "" Then
            DesbloqueaSemaforo(GN_Conección)
            My.Computer.FileSystem.DeleteFile(GC_ArchConect)
        End If
    End Sub

    Private Sub TxtUsuario_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtUsuario.KeyDown
        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            If Trim(TxtUsuario.Text) = "" Then
                MsgBox("PROPORCIONE LA IDENTIFICACION DEL USUARIO", MsgBoxStyle.Critical, "A T E N C I Ó N")
                Return
            End If

            TxtPass.Focus()
        End If
    End Sub

    Private Sub TxtPass_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtPass.KeyDown
        Dim C_Super As String, C_IdUsuar As String = "", C_PassUsuar As String = "", Instr_SQL As String
        Dim N_NiveAcces As Byte

        If e.KeyValue = 13 Then
            e.SuppressKeyPress = True
            GC_Usuario = Trim(TxtUsuario.Text)
            If GC_Usuario = "" Then
                MsgBox("PROPORCIONE LA IDENTIFICACION DEL USUARIO", MsgBoxStyle.Critical, "A T E N C I Ó N")
                TxtUsuario.Focus()
                Return
            End If

            C_Super = UCase(Trim(TxtPass.Text))

            ' The special password is accepted only for ADMIN. Any other user who types it is
            ' rejected as invalid.
            If C_Super = Trim(Str(MN_CveEsp)) And GC_Usuario <> "ADMIN" Then
                MsgBox("USUARIO NO VALIDO, REVISE...", MsgBoxStyle.Critical, "A T E N C I Ó N")
                TxtUsuario.Text = ""
                TxtUsuario.Focus()
                Return
            End If

            ' The special value gives level 98, and the same value plus 100 gives level 99.
            If C_Super = Trim(Str(MN_CveEsp)) And GC_Usuario = "ADMIN" Then
                GN_NivelAcceso = 98 : GoTo PideFolioRec
            ElseIf C_Super = Trim(Str(MN_CveEsp + 100)) And GC_Usuario = "ADMIN" Then
                GN_NivelAcceso = 99 : GoTo PideFolioRec
            End If

            ' Every user is scanned until the ID matches. The typed password was upper-cased
            ' above, so it can only match a password stored in upper case.
            Instr_SQL = "SELECT Id_Usuario, Cve_PassWord, Nivel_Acceso FROM Usuarios ORDER BY ID_Usuario"
            GL_LectorGral1 = Lee_Registros(Instr_SQL, GC_ConexRecep)

            While GL_LectorGral1.Read
                If GL_LectorGral1(0) = GC_Usuario Then
                    C_IdUsuar = GL_LectorGral1(0)
                    C_PassUsuar = GL_LectorGral1(1)
                    ' Level 2 is treated as 0, which is refused below.
                    N_NiveAcces = IIf(GL_LectorGral1(2) = 2, 0, GL_LectorGral1(2))
                    Exit While
                End If
            End While

            GL_LectorGral1.Close()

            If C_IdUsuar = "" Then
                MsgBox("USUARIO NO REGISTRADO, REVISE...", MsgBoxStyle.Critical, "A T E N C I Ó N")
                TxtUsuario.Text = ""
                TxtUsuario.Focus()
            ElseIf N_NiveAcces = 0 Then
                MsgBox("NO ESTA PERMITIDO EL ACCESO A ESTE USUARIO, REVISE...", MsgBoxStyle.Critical, "A T E N C I Ó N")
                TxtUsuario.Text = ""
                TxtUsuario.Focus()
            ElseIf C_PassUsuar <> C_Super Then
                MsgBox("CONTRASEÑA INCORRECTA", MsgBoxStyle.Critical, "A T E N C I Ó N")
                TxtPass.Text = ""
                TxtPass.Focus()
            Else
                GN_NivelAcceso = N_NiveAcces
                ' Stored users are capped at 98, so level 99 comes only from the special password
                ' plus 100.
                If GN_NivelAcceso = 99 Then GN_NivelAcceso = 98
                GoTo PideFolioRec
            End If
        End If
        Return

PideFolioRec:
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor

        ' Saves the user name so that Load pre-fills it on the next start.
        Actualiza_Tabla("UPDATE Parámetros SET PassSuper='" & Replace(GC_Usuario, "'", "''") & "'", GC_ConexLocal)

        ' The camera and scanner path files are created from the current globals the first time.
        ' After that they are read back, with line breaks removed.
        If Trim(Dir(GC_RutaLocal & "\Conecciones\Ruta_CamaraVS.txt", FileAttribute.Normal)) = "" Then
            My.Computer.FileSystem.WriteAllText(GC_RutaLocal & "\Conecciones\Ruta_CamaraVS.txt", GC_RutaCamara, False)

        Else
            GC_RutaCamara = My.Computer.FileSystem.ReadAllText(GC_RutaLocal & "\Conecciones\Ruta_CamaraVS.txt", System.Text.Encoding.Default)
            GC_RutaCamara = GC_RutaCamara.Replace(vbNewLine, "")
        End If

        If Trim(Dir(GC_RutaLocal & "\Conecciones\Ruta_ScanerVS.txt", FileAttribute.Normal)) = "" Then
            My.Computer.FileSystem.WriteAllText(GC_RutaLocal & "\Conecciones\Ruta_ScanerVS.txt", GC_RutaEscaner, False)

        Else
            GC_RutaEscaner = My.Computer.FileSystem.ReadAllText(GC_RutaLocal & "\Conecciones\Ruta_ScanerVS.txt", System.Text.Encoding.Default)
            GC_RutaEscaner = GC_RutaEscaner.Replace(vbNewLine, "")
        End If

        Dim F_Prin As New Sirev_Pri
        ' The form is hidden, not closed, so the Closing handler that releases the connection slot
        ' does not run yet.
        Me.Hide() : F_Prin.Show()
    End Sub

    Private Sub TxtActiva_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtActiva.KeyDown
        Dim N_Valida As Double, C_Valido As String = ""
        Dim N_Clave As Long, C_Clave As String
        Dim C_Falla As Boolean
        Dim N_Año As Int32, C_FecActiva As String
        Dim N_Residuo As Single, I_LoInver As Integer

        If e.KeyValue = 13 Then
            e.SuppressKeyPress = True

            If MB_PideCveInst Then
                ' The code accepts either the serial folio plus 58161681 or that number alone, and
                ' the bare number then also takes the demo path. For serial 981204, entering
                ' 59142885 stores 71488563, which Valida_SerialHD reduces back to 981204.
                If Val(TxtActiva.Text) = 58161681 Then
                    N_Valida = MN_SerieHD + 58161681 + 12345678
                Else
                    If Val(TxtActiva.Text) - 58161681 <> MN_SerieHD Then
                        Beep()
                        MsgBox("CLAVE DE INSTALACIÓN INCORRECTA", MsgBoxStyle.Critical, "A T E N C I Ó N")
                        TxtActiva.Text = ""
                        Return
                    End If

                    N_Valida = Val(TxtActiva.Text) + 12345678
                End If
                My.Computer.FileSystem.WriteAllText(GC_RutaLocal & "\Conecciones\InstallKeyVS.txt", Trim(Str(N_Valida)), False)

                If Val(TxtActiva.Text) = 58161681 Then GoTo Clave_Demo

                Beep()
                MsgBox("CLAVE DE INSTALACIÓN ACEPTADA" & Chr(13) & Chr(13) & "POSTERIOR A QUE SE CIERRE EL PROGRAMA, VUELVA A CARGARLO", MsgBoxStyle.Information, "A T E N C I Ó N")
                Close()
                Return
            End If

            ' An empty entry dismisses the panel only while the license is still valid, which is
            ' the case in the days-remaining warning.
            If Trim(TxtActiva.Text) = "" And MB_Licencia Then
                PanActiva.Visible = False : TxtUsuario.Enabled = True : TxtPass.Enabled = True
                TxtUsuario.Focus() : Return
            End If

            ' The demo value is honoured only while no demo is active. Every other entry is
            ' checked as a normal key.
            If Not (Trim(TxtActiva.Text) = "58161681" And Not GB_VerDemo) Then GoTo Clave_Normal

Clave_Demo:
            C_Falla = True
            GB_VerDemo = True
            GN_DiasRestan = 20
            N_Clave = 20
            ' Builds a plain key from the current date. With a day-first date on 15/08/2025 it
            ' gives "0020018255815": count "01", type 8 for demo, and date 25, 58, 15. C_Falla
            ' forces acceptance at Siga.
            C_Clave = "0020018" & Mid(Now, 9, 2) & Trim(Str(Val(Mid(Now, 4, 2))) + 50) & Mid(Now, 1, 2)
            GoTo Procesa_Solic

Clave_Normal:
            C_Falla = False
            ' Same formula as MN_CveEsp, but it uses MC_Hora, so it matches the product ID that
            ' was shown rather than the current time.
            N_Clave = Strings.Right(MC_Hora, 2) & Strings.Left(MC_Hora, 2) & Mid(Now, 1, 2) & Mid(Now, 4, 2)
            N_Clave = (Math.Sqrt(N_Clave))
            C_Clave = Trim(Format(Val(TxtActiva.Text), "###############"))

Procesa_Solic:
            ' Values under 32000 are folio keys. Taking 750 away must leave a multiple of 365
            ' whose year is later than the current one. For example, 9875 leaves 9125, which is
            ' year 2025 and becomes NumFolio, and Load then reads an expiry of 15/01/2025.
            If Val(C_Clave) < 32000 Then
                I_LoInver = Val(C_Clave)
                N_Año = ((I_LoInver - 750) / 365)
                N_Residuo = ((I_LoInver - 750) / 365)
                If N_Residuo - N_Año = 0 Then
                    N_Año = N_Año + 2000
                    If N_Año > Year(Now) Then
                        I_LoInver = I_LoInver - 750
                        GC_FecLic = "15/01/" & Trim(Str(N_Año))

                        Dim CadSQL As String = "UPDATE Parámetros SET NumFolio=" & I_LoInver
                        Actualiza_Tabla(CadSQL, GC_ConexLocal)

                        PanActiva.Visible = False : TxtUsuario.Enabled = True : TxtPass.Enabled = True
                        TxtUsuario.Focus()
                        Return
                    End If
                Else
                End If
            Else
                ' Long keys are laid out as check digits, then a two-character count, a type
                ' digit, and YY, MM+50, DD. Keys of nine digits or fewer get date "005000", which
                ' never converts, so they are rejected.
                If Len(C_Clave) > 9 Then C_Valido = Strings.Left(C_Clave, Len(C_Clave) - 9)
                C_FecActiva = IIf(Len(C_Clave) > 9, Strings.Right(C_Clave, 6), "005000")
                C_FecActiva = Strings.Right(C_FecActiva, 2) & "/" & Format(Val(Mid(C_FecActiva, 3, 2)) - 50, "00") & "/20" & Strings.Left(C_FecActiva, 2)

                If IsDate(C_FecActiva) Then GoTo Siga
            End If

            Beep()
            MsgBox("CLAVE DE ACTIVACIÓN INCORRECTA", MsgBoxStyle.Critical, "A T E N C I Ó N")
            TxtActiva.Text = "" : Return

Siga:
            ' And binds tighter than Or. A normal key needs both the matching check value and a
            ' future date, while a demo key passes regardless.
            If Val(C_Valido) = N_Clave And Convert.ToDateTime(C_FecActiva) > Now Or C_Falla Then
                Graba_Licencia(C_Clave)

                ' NumFolio 153 is below 9000, so Load reads the license file just written on later
                ' starts.
                Dim CadSQL As String = "UPDATE Parámetros SET NumFolio=153"
                Actualiza_Tabla(CadSQL, GC_ConexLocal)

                If Val(TxtActiva.Text) = 58161681 Then
                    Beep()
                    MsgBox("CLAVE DE INSTALACIÓN ACEPTADA" & Chr(13) & Chr(13) & "POSTERIOR A QUE SE CIERRE EL PROGRAMA, VUELVA A CARGARLO", MsgBoxStyle.Information, "A T E N C I Ó N")
                    Close()
                End If

                PanActiva.Visible = False : TxtUsuario.Enabled = True : TxtPass.Enabled = True
                TxtUsuario.Focus()
            Else
                Beep()
                MsgBox("CLAVE DE ACTIVACIÓN INCORRECTA", MsgBoxStyle.Critical, "A T E N C I Ó N")
                TxtActiva.Text = ""
            End If
        End If
    End Sub

    Private Sub TxtUsuario_Leave(sender As Object, e As EventArgs) Handles TxtUsuario.Leave
        TxtUsuario.BackColor = Color.White
    End Sub

    Private Sub TxtPass_Leave(sender As Object, e As EventArgs) Handles TxtPass.Leave
        TxtPass.BackColor = Color.White
    End Sub
End Class

''' <summary>
''' Gathers general helpers: a reversible mapping between a three-digit code and three letters, a
''' pair of calls that lock and release a per-name text file under GC_RutaAplica, a space-collapsing
''' string cleaner, and a modal help window launcher. The lock pair must be used in order, because
''' the file number that BloqueaSemaforo returns is what DesbloqueaSemaforo closes. VerAyuda hands
''' its help number to the form through the shared GN_NumAyuda.
''' </summary>
Module Mod_FuncionesGenerales
#Region "Funcion de encriptacion pagina WEB"
    ''' <summary>
    ''' When B_Encryp is True, the digits are mapped to letters: the third digit offsets lookups
    ''' into X and K and selects a letter from W directly. For example, "123" gives X(4)="M",
    ''' K(5)="L" and W(3)="J", so the result is "MLJ". When B_Encryp is False, the mapping is
    ''' reversed.
    ''' </summary>
    Public Function Empresa_Web(ByVal C_CveEmpr As String, ByVal B_Encryp As Boolean) As String
        Dim X(18) As String, K(18) As String, W(9) As String
        Dim N_PrimCar As Byte, N_SegundCar As Byte, N_TerceCar As Byte, C_EncrVCFD As String
        X(0) = "D" : K(0) = "E" : W(0) = "W"
        X(1) = "Q" : K(1) = "H" : W(1) = "G"
        X(2) = "L" : K(2) = "A" : W(2) = "V"
        X(3) = "H" : K(3) = "G" : W(3) = "J"
        X(4) = "M" : K(4) = "X" : W(4) = "F"
        X(5) = "G" : K(5) = "L" : W(5) = "Q"
        X(6) = "S" : K(6) = "C" : W(6) = "Z"
        X(7) = "U" : K(7) = "F" : W(7) = "M"
        X(8) = "E" : K(8) = "Y" : W(8) = "X"
        X(9) = "C" : K(9) = "W" : W(9) = "C"
        X(10) = "J" : K(10) = "K"
        X(11) = "K" : K(11) = "M"
        X(12) = "A" : K(12) = "Z"
        X(13) = "P" : K(13) = "D"
        X(14) = "T" : K(14) = "B"
        X(15) = "R" : K(15) = "V"
        X(16) = "F" : K(16) = "J"
        X(17) = "N" : K(17) = "Q"
        X(18) = "B" : K(18) = "T"
        ' Any runtime error ends in "999". This includes an index past a table or a Byte going
        ' negative on decoding.
        On Error GoTo Error_In
        If B_Encryp = True Then
            N_PrimCar = Val(Left(C_CveEmpr, 1))
            N_SegundCar = Val(Mid(C_CveEmpr, 2, 1))
            N_TerceCar = Val(Right(C_CveEmpr, 1))
            C_EncrVCFD = X(N_PrimCar + N_TerceCar) & K(N_SegundCar + N_TerceCar) & W(N_TerceCar)
            Return C_EncrVCFD
        Else
            Dim C_PrimCar As String, C_SegundCar As String, C_TerceCar As String
            C_PrimCar = Left(C_CveEmpr, 1)
            C_SegundCar = Mid(C_CveEmpr, 2, 1)
            C_TerceCar = Right(C_CveEmpr, 1)
            ' A letter that is missing from its table leaves 9 in place.
            N_PrimCar = 9 : N_SegundCar = 9 : N_TerceCar = 9
            Dim z As Byte
            ' The third digit must be found first, because it is subtracted from the X and K
            ' positions. Decoding "MLJ" finds W index 3, then 4-3=1 and 5-3=2, giving "123".
            For z = 0 To 9
                If W(z) = C_TerceCar Then
                    N_TerceCar = z
                    Exit For
                End If
            Next
            For z = 0 To 18
                If X(z) = C_PrimCar Then
                    N_PrimCar = z - N_TerceCar
                    Exit For
                End If
            Next
            For z = 0 To 18
                If K(z) = C_SegundCar Then
                    N_SegundCar = z - N_TerceCar
                    Exit For
                End If
            Next
            C_EncrVCFD = Format(N_PrimCar, "0") & Format(N_SegundCar, "0") & Format(N_TerceCar, "0")
            Return C_EncrVCFD
        End If
Error_In:
        Return "999"
    End Function
#End Region
#Region "Funciones para accesar archivos (Bloquea y Desbloquea)"
    ''' <summary>
    ''' Creates the file if needed, then loops until it can be opened and locked. The returned file
    ''' number stays open until it is passed to DesbloqueaSemaforo.
    ''' </summary>
    Public Function BloqueaSemaforo(ByVal C_NomArchivo As String) As Integer
        Dim C_RutaConexion As String = GC_RutaAplica & "\Conecciones\" & C_NomArchivo & ".Txt"
        Dim Arch As Integer, N_Error As Integer
        On Error GoTo Error_In
Reintentar:
        Arch = FreeFile()
        N_Error = 0
        If Trim(Dir(C_RutaConexion)) = "" Then
            My.Computer.FileSystem.WriteAllText(C_RutaConexion, "Archivo Semaforo", False)
        End If
        FileOpen(Arch, C_RutaConexion, OpenMode.Input)
        If N_Error = 0 Then
            Lock(Arch)
            If N_Error = 0 Then
                Return (Arch)
            Else
                GoTo Reintentar
            End If
        End If
        GoTo Reintentar
Error_In:
        ' A failed open or Lock lands here: the error is recorded and the file closed, and Resume
        ' Next reaches an N_Error check, which retries from Reintentar.
        N_Error = Err.Number
        DesbloqueaSemaforo(Arch)
        Resume Next

    End Function
    Public Sub DesbloqueaSemaforo(ByVal N_Arch As Integer)
        FileClose(N_Arch)
    End Sub
#End Region

    ''' <summary>
    ''' Trims the input and keeps a space only if the previous character was not a space, so "a   b"
    ''' becomes "a b".
    ''' </summary>
    Public Function Un_Espacio(ByVal C_Cad As String) As String
        Dim C_Car, C_AntCar As String, I As Integer
        Dim C_CadUnEspa As String = ""
        ' Starting with a non-space means the first character is always kept.
        C_AntCar = "."
        C_Cad = Trim(C_Cad)
        For I = 1 To Len(C_Cad)
            C_Car = Mid(C_Cad, I, 1)
            If C_Car = " " And C_AntCar = " " Then
            Else
                C_CadUnEspa = C_CadUnEspa & C_Car
            End If
            C_AntCar = C_Car
        Next I
        Return C_CadUnEspa
    End Function
    Public Sub VerAyuda(ByVal N_NumAyuda As Integer, Optional ByVal N_VentanaArriba As Integer = 6,
                        Optional ByVal N_VentanaIzquierda As Integer = 870)
        Dim F_Ayuda As New AyudaIndividual
        ' The global is set before ShowDialog so the form can read it while it is shown. The form
        ' is disposed after it closes.
        GN_NumAyuda = N_NumAyuda
        F_Ayuda.Top = N_VentanaArriba
        F_Ayuda.Left = N_VentanaIzquierda
        F_Ayuda.ShowDialog()
        F_Ayuda.Dispose()
    End Sub
End Module

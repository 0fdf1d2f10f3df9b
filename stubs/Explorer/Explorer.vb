' Stand-in for the Windows command Explorer, which SIREV calls to open the user's manual: it
' opens the file it is given with the desktop's viewer (xdg-open) and waits for it.
Module Explorer
    Function Main(ByVal A_Args() As String) As Integer
        If A_Args.Length = 0 Then Return 1
        Dim C_Archivo As String = String.Join(" ", A_Args).Replace("\", "/")
        Dim P_Visor As Process = Process.Start(New ProcessStartInfo("xdg-open", """" & C_Archivo & """") With {.UseShellExecute = False})
        P_Visor.WaitForExit()
        Return P_Visor.ExitCode
    End Function
End Module

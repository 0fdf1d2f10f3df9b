' Stand-in for Visual Basic's Dir(PathName, Attributes), compiled into SIREV: under Mono it matches
' names letter by letter, so "\*.Jpg" misses a camera's IMG_0001.JPG. Like Windows, this one
' matches the name part of the path, with its wildcards * and ?, whatever the case, and returns
' the first file's real name, or "" when there is none.
Imports System.Text.RegularExpressions

Module Mod_Dir
    Function Dir(ByVal PathName As String, Optional ByVal Attributes As FileAttribute = FileAttribute.Normal) As String
        Dim LC_Ruta As String = PathName.Replace("\", IO.Path.DirectorySeparatorChar)
        Dim LC_Carpeta As String = IO.Path.GetDirectoryName(LC_Ruta)
        If LC_Carpeta = "" Then LC_Carpeta = "."
        If Not IO.Directory.Exists(LC_Carpeta) Then Return ""

        Dim LC_Patron As String = "^" & Regex.Escape(IO.Path.GetFileName(LC_Ruta)).Replace("\*", ".*").Replace("\?", ".") & "$"
        Dim LA_Archivos() As String = IO.Directory.GetFiles(LC_Carpeta)
        Array.Sort(LA_Archivos, StringComparer.Ordinal)
        For Each LC_Archivo As String In LA_Archivos
            If Regex.IsMatch(IO.Path.GetFileName(LC_Archivo), LC_Patron, RegexOptions.IgnoreCase) Then Return IO.Path.GetFileName(LC_Archivo)
        Next
        Return ""
    End Function
End Module

' Stand-in for the members of the BarcodeLib package that SIREV calls (NuGet does not serve it
' here): a Code 39 barcode drawn into a picture, with its text under the bars, saved to a file.
Public Enum TYPE
    CODE39
End Enum

' A value it does not know saves in the format that the file name's extension names.
Public Enum SaveTypes
    JPG
    BMP
    PNG
    GIF
    TIFF
End Enum

Public Class Barcode
    ' Each Code 39 character is five bars and the four spaces between them, bar first; 1 marks a
    ' wide one (three modules), 0 a narrow one (one module). "*" starts and stops the code, and a
    ' narrow space parts the characters.
    Private Const MC_Caracteres As String = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZ-. *$/+%"
    Private Shared ReadOnly MA_Patrones() As String = {
        "000110100", "100100001", "001100001", "101100000", "000110001", "100110000", "001110000", "000100101", "100100100", "001100100",
        "100001001", "001001001", "101001000", "000011001", "100011000", "001011000", "000001101", "100001100", "001001100", "000011100",
        "100000011", "001000011", "101000010", "000010011", "100010010", "001010010", "000000111", "100000110", "001000110", "000010110",
        "110000001", "011000001", "111000000", "010010001", "110010000", "011010000",
        "010000101", "110000100", "011000100", "010010100", "010101000", "010100010", "010001010", "000101010"}

    Private M_Imagen As Image

    Public Property IncludeLabel As Boolean
    Public Property LabelFont As Font = New Font("Arial", 10)

    Public Function Encode(ByVal T_Tipo As TYPE, ByVal C_Datos As String, ByVal C_Barras As Color, ByVal C_Fondo As Color, ByVal N_Ancho As Integer, ByVal N_Alto As Integer) As Image
        ' The code as modules: "1" bar, "0" space.
        Dim C_Modulos As String = ""
        For Each C_Car As Char In "*" & C_Datos & "*"
            Dim C_Patron As String = MA_Patrones(MC_Caracteres.IndexOf(C_Car))
            For N_Elem As Integer = 0 To 8
                C_Modulos &= New String(If(N_Elem Mod 2 = 0, "1"c, "0"c), If(C_Patron(N_Elem) = "1"c, 3, 1))
            Next
            C_Modulos &= "0"
        Next
        C_Modulos = C_Modulos.TrimEnd("0"c)

        Dim N_Modulo As Integer = Math.Max(1, N_Ancho \ C_Modulos.Length)
        Dim N_Izq As Integer = Math.Max(0, (N_Ancho - N_Modulo * C_Modulos.Length) \ 2)
        Dim N_AltoBarras As Integer = N_Alto
        Dim B_Imagen As New Bitmap(N_Ancho, N_Alto)
        Using G As Graphics = Graphics.FromImage(B_Imagen), P_Barras As New SolidBrush(C_Barras)
            G.Clear(C_Fondo)
            If IncludeLabel Then
                N_AltoBarras = N_Alto - CInt(Math.Ceiling(LabelFont.GetHeight(G)))
                G.DrawString(C_Datos, LabelFont, P_Barras, New RectangleF(0, N_AltoBarras, N_Ancho, N_Alto - N_AltoBarras), New StringFormat With {.Alignment = StringAlignment.Center})
            End If
            For N_Pos As Integer = 0 To C_Modulos.Length - 1
                If C_Modulos(N_Pos) = "1"c Then G.FillRectangle(P_Barras, N_Izq + N_Pos * N_Modulo, 0, N_Modulo, N_AltoBarras)
            Next
        End Using
        M_Imagen = B_Imagen
        Return B_Imagen
    End Function

    Public Sub SaveImage(ByVal C_Archivo As String, ByVal T_Tipo As SaveTypes)
        Dim C_Formato As String = If([Enum].IsDefined(GetType(SaveTypes), T_Tipo), T_Tipo.ToString(), Path.GetExtension(C_Archivo).TrimStart("."c).ToUpper())
        Select Case C_Formato
            Case "JPG", "JPEG"
                M_Imagen.Save(C_Archivo, ImageFormat.Jpeg)
            Case "BMP"
                M_Imagen.Save(C_Archivo, ImageFormat.Bmp)
            Case "GIF"
                M_Imagen.Save(C_Archivo, ImageFormat.Gif)
            Case "TIF", "TIFF"
                M_Imagen.Save(C_Archivo, ImageFormat.Tiff)
            Case Else
                M_Imagen.Save(C_Archivo, ImageFormat.Png)
        End Select
    End Sub
End Class

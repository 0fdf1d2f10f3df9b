Imports System.IO

''' <summary>
''' An employee's attendance, from the "$" code read at the registration window: the employee is
''' the visited person GN_CveVisitado. For the caller GA_DatosGral(1) is left with the photo's file
''' ("" without one) and GA_DatosGral(2) with the name, ENTRADA or SALIDA and the time.
''' </summary>
Public Class SirevRegEmpl
    Dim MB_Salir As Boolean

    Private Sub SirevRegEmpl_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Same order as the notices of CatVisitados02, whose index is saved as N_Accion.
        Dim LA_Avisos() As String = {"SIN AVISO", "VETADO", "REVISAR MOCHILA", "PASAR A DIRECCION", "IDENTIFICARLO"}
        Dim LB_Entrada As Boolean
        Dim LC_Hora, LC_Foto As String

        Me.Icon = Sirev_Ini.Icon
        Me.BackgroundImage = Sirev_Ini.BackgroundImage
        GA_DatosGral(1) = ""
        GA_DatosGral(2) = ""

        GL_LectorGral1 = Lee_Registros("SELECT NomVisitado, NomArea, N_Accion FROM Visitados INNER JOIN Area ON Visitados.CveArea = Area.CveArea " &
                                       "WHERE CveVisitado=?", GC_ConexRecep, GN_CveVisitado)
        If Not GL_LectorGral1.HasRows Then
            GL_LectorGral1.Close()
            MsgBox("CLAVE DE EMPLEADO NO REGISTRADA, REVISE...", MsgBoxStyle.Critical, "A T E N C I Ó N")
            ' Closing is left to Shown, once the form is on screen.
            MB_Salir = True
            Exit Sub
        End If
        LblNombre.Text = Trim(GL_LectorGral1(0))
        LblArea.Text = Trim(GL_LectorGral1(1))
        If GL_LectorGral1(2) > 0 Then
            LblAviso.Text = LA_Avisos(GL_LectorGral1(2))
            LblAviso.Visible = True
        End If
        GL_LectorGral1.Close()

        ' The day's records alternate: the first is an entry, the second an exit, and so on.
        GL_LectorGral1 = Lee_Registros("SELECT Count(CveVisitado) FROM Registro_Visitados WHERE CveVisitado=? AND Fecha=?", GC_ConexRecep, GN_CveVisitado, Today)
        LB_Entrada = GL_LectorGral1(0) Mod 2 = 0
        GL_LectorGral1.Close()
        LC_Hora = Format(Now, "Long Time")
        Actualiza_Tabla("INSERT INTO Registro_Visitados ( CveVisitado, Fecha, Hora, PtoEntrada, Entrada ) VALUES ( ?, ?, ?, ?, ? )", GC_ConexRecep,
                        GN_CveVisitado, Today, LC_Hora, GN_PtoEntrada, LB_Entrada)
        LblMovimiento.Text = IIf(LB_Entrada, "ENTRADA", "SALIDA") & "  " & LC_Hora
        GA_DatosGral(2) = LblNombre.Text & "  " & LblMovimiento.Text

        ' The photo is named by the 6-digit key, e.g. 42 gives 000042.JPG.
        LC_Foto = GC_RutaAplica & "\Imagen\IDsEmp\" & Format(GN_CveVisitado, "000000") & ".JPG"
        If Trim(Dir(LC_Foto)) <> "" Then
            Dim SnImgFoto As New FileStream(LC_Foto, FileMode.Open, FileAccess.Read)
            ImgFoto.Image = New Bitmap(Image.FromStream(SnImgFoto))
            SnImgFoto.Close()
            GA_DatosGral(1) = LC_Foto
        End If
    End Sub

    Private Sub SirevRegEmpl_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If MB_Salir Then Close()
    End Sub

    Private Sub BtnCerrar_Click(sender As Object, e As EventArgs) Handles BtnCerrar.Click
        Close()
    End Sub
End Class

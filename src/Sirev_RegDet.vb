' Shows the details of the visit still open for the visitor key held in GN_CveVisitante. On load
' it queries the joined visit, visitor, host and area tables, fills the labels from the first row,
' and stores the padded key and name in GA_DatosGral(10). It then closes the shared reader and, if
' photos are enabled, shows the ID photo. The credential button opens AmpliaCred modally.
Imports System.IO

Public Class Sirev_RegDet
    Private Sub BtnCancelar_Click(sender As Object, e As EventArgs) Handles BtnCancelar.Click
        Me.Close()
    End Sub

    Private Sub Sirev_RegDet_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim SQL As String

        Me.Icon = SIREV_VS2019.Sirev_Ini.Icon
        Me.BackgroundImage = Sirev_Ini.BackgroundImage

        LblComenta.Text = GC_TitComentarios
        BtnVerCred.Enabled = GB_ManejaCred

        ' IsNull(FechaSalida) keeps only visits with no exit recorded; the reader is indexed by
        ' this column order, 0 FechaEntrada to 11 Piso.
        SQL = "SELECT FechaEntrada, HoraEntrada, PtoEntrada, Asunto, Comentario, " &
            "NomVisitante, Empresa, NomVisitado, Extensión, Ext_asistente, NomArea, Piso " &
            "FROM ( ( ( Visita INNER JOIN Visitantes ON Visita.CveVisitante = Visitantes.CveVisitante ) " &
            "INNER JOIN Visitados ON Visita.CveVisitado = Visitados.CveVisitado ) " &
            "INNER JOIN Area ON Visitados.CveArea = Area.CveArea )" &
            "WHERE Visita.CveVisitante =" & GN_CveVisitante & " and IsNull(FechaSalida)"
        GL_LectorGral1 = Lee_Registros(SQL, GC_ConexRecep)

        ' Only the first matching row is shown.
        GL_LectorGral1.Read()
        'datos generales
        LblNomVte.Text = Trim(GL_LectorGral1(5))
        LblCveVte.Text = Trim(Str(GN_CveVisitante))
        ' Key 42 with name ANA gives "000042  ANA".
        GA_DatosGral(10) = Format(GN_CveVisitante, "000000") & "  " & LblNomVte.Text
        LblEmprVte.Text = Trim(GL_LectorGral1(6))
        LblFecVta.Text = GL_LectorGral1(0)
        LblHoraVta.Text = GL_LectorGral1(1)
        LblPto.Text = Trim(Str(GL_LectorGral1(2)))
        LblMot.Text = Trim(GL_LectorGral1(3))
        LblCom.Text = Trim(GL_LectorGral1(4))
        'datos visitado
        LblNomVtdo.Text = Trim(GL_LectorGral1(7))
        LblDepVtdo.Text = Trim(GL_LectorGral1(10))
        LblTitUbic.Text = GC_TitUbic
        LblUbicVtdo.Text = Trim(GL_LectorGral1(11))
        ' Extensions 120 and 305 give "120, 305"; with only one positive, that one is shown; with
        ' neither, the label keeps its design text.
        If GL_LectorGral1(8) > 0 And GL_LectorGral1(9) > 0 Then
            LblExtVtdo.Text = Trim(Str(GL_LectorGral1(8))) & ", " & Trim(Str(GL_LectorGral1(9)))
        ElseIf GL_LectorGral1(8) > 0 Then
            LblExtVtdo.Text = Trim(Str(GL_LectorGral1(8)))
        ElseIf GL_LectorGral1(9) > 0 Then
            LblExtVtdo.Text = Trim(Str(GL_LectorGral1(9)))
        End If

        ' GL_LectorGral1 is global, so it is closed here before the photo work.
        GL_LectorGral1.Close()

        If GB_ManejaFoto Then
            ' The file name is the key padded to six digits, e.g. 42 gives 000042.JPG; without the
            ' file the photo stays hidden.
            If Trim(Dir(GC_RutaAplica & "\Imagen\IDs\" & Format(GN_CveVisitante, "000000") & ".JPG")) <> "" Then
                Dim SnImgFoto As New FileStream(GC_RutaAplica & "\Imagen\IDs\" & Format(GN_CveVisitante, "000000") & ".JPG",
                                              FileMode.Open, FileAccess.Read)
                ' Copying into a new Bitmap lets the stream close right away without breaking the
                ' shown image.
                ImgFoto.Image = New Bitmap(Image.FromStream(SnImgFoto))
                SnImgFoto.Close()
                ImgFoto.Visible = True
            End If
        End If
    End Sub

    Private Sub BtnVerCred_Click(sender As Object, e As EventArgs) Handles BtnVerCred.Click
        Dim ForAmpCred As New AmpliaCred

        ' The flag is set before the dialog opens, and nothing here resets it afterwards.
        GB_VieneDeDetalleVisita = True
        ForAmpCred.ShowDialog()
        ForAmpCred.Dispose()
    End Sub
End Class

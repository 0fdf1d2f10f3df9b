''' <summary>
''' The catalog of visited persons, opened from Sirev_Pri: lists them and opens CatVisitados02 to
''' add one or to modify the one selected, then lists them again when it saved.
''' </summary>
Public Class CatVisitados01

    Private Sub CatVisitados01_Load(sender As Object, e As EventArgs) Handles Me.Load
        Icon = Sirev_Ini.Icon
        Llena_Lista()
    End Sub

    Private Sub Llena_Lista()
        DGrdVisitados.DataSource = Registros_DGView("SELECT Visitados.CveVisitado AS Clave, Visitados.NomVisitado AS Nombre, Empresas_Visitados.NomEmpresa AS Empresa, " &
            "Area.NomArea AS Departamento, Visitados.Extensión, Visitados.Ext_Asistente AS Asistente, IIf(Visitados.Status='A', 'ACTIVO', 'INACTIVO') AS Estado, " &
            "Area.NumEmpresa, Visitados.CveArea, Visitados.Nomina, Visitados.N_Accion " &
            "FROM (Visitados INNER JOIN Area ON Visitados.CveArea = Area.CveArea) INNER JOIN Empresas_Visitados ON Area.NumEmpresa = Empresas_Visitados.NumEmpresa " &
            "ORDER BY Visitados.NomVisitado", "Visitados", GC_ConexRecep)
        DGrdVisitados.DataMember = "Visitados"

        ' The last four columns are for BtnModif only.
        For LN_Col As Integer = 7 To 10
            DGrdVisitados.Columns(LN_Col).Visible = False
        Next
        ' Once per listing: as a standing mode Mono sizes the old columns while it rebinds and fails.
        DGrdVisitados.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
    End Sub

    Private Sub BtnAgrega_Click(sender As Object, e As EventArgs) Handles BtnAgrega.Click

        ' As the registration window passes it: with 0 visited persons CatVisitados02 gives key 1.
        GL_LectorGral1 = Lee_Registros("SELECT COUNT(CveVisitado) FROM Visitados", GC_ConexRecep)
        GN_RegistroGral = GL_LectorGral1.Item(0)
        GL_LectorGral1.Close()

        GN_OpcABC = 1
        Abre_Visitado()

    End Sub

    Private Sub BtnModif_Click(sender As Object, e As EventArgs) Handles BtnModif.Click

        If DGrdVisitados.CurrentRow Is Nothing Then Exit Sub

        ' The layout CatVisitados02_Load reads; the company name is trimmed as its list holds it.
        With DGrdVisitados.CurrentRow
            GA_DatosGral(0) = .Cells("Clave").Value
            GA_DatosGral(1) = .Cells("Nombre").Value
            GA_DatosGral(2) = .Cells("Estado").Value
            GA_DatosGral(3) = .Cells("NumEmpresa").Value
            GA_DatosGral(4) = Trim(.Cells("Empresa").Value)
            GA_DatosGral(5) = .Cells("CveArea").Value
            GA_DatosGral(6) = .Cells("Departamento").Value
            GA_DatosGral(8) = .Cells("Extensión").Value
            GA_DatosGral(9) = .Cells("Asistente").Value
            GA_DatosGral(10) = .Cells("Nomina").Value
            GA_DatosGral(11) = Choose(.Cells("N_Accion").Value + 1, "SIN AVISO", "VETADO", "REVISAR MOCHILA", "PASAR A DIRECCION", "IDENTIFICARLO")
        End With

        GN_OpcABC = 2
        Abre_Visitado()

    End Sub

    Private Sub Abre_Visitado()

        Dim FormCatVisita As New CatVisitados02
        FormCatVisita.ShowDialog()
        FormCatVisita.Dispose()

        ' CatVisitados02 leaves 99 only after a save.
        If GN_OpcABC = 99 Then
            Llena_Lista()
        End If

    End Sub
End Class

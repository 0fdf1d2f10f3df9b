''' <summary>
''' The report viewer that Prepara_Datos_Y_Reporte opens once VisitaRep holds the report's rows.
''' It replaces the Crystal Reports viewer, whose engine is not to be had: a plain window, titled
''' with the report that GN_NumRep names, showing VisitaRep's rows in a grid.
''' </summary>
Public Class Sirev_Visor
    Private Sub Sirev_Visor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = Sirev_Ini.Icon
        Select Case GN_NumRep
            Case 9 : Text = "FICHA DEL VISITANTE"
            Case 11 : Text = "EQUIPOS / HERRAMIENTAS INGRESADOS POR LOS VISITANTES"
            Case 12 : Text = "CITAS POR PERIODO"
            Case 13 : Text = "INGRESOS POR PERIODO Y EMPRESA"
            Case 14 : Text = "NOTIFICACIÓN DIARIA POR DEPARTAMENTO"
            Case 16 : Text = "CUESTIONARIOS COVID-19"
        End Select
        DGridV.DataSource = Registros_DGView("SELECT * FROM VisitaRep", "VisitaRep", GC_ConexLocal)
        DGridV.DataMember = "VisitaRep"
        ' VisitaRep has the columns of every layout; those this report leaves empty are hidden.
        For Each O_Columna As DataGridViewColumn In DGridV.Columns
            O_Columna.Visible = DGridV.Rows.Cast(Of DataGridViewRow).Any(Function(R) Not IsDBNull(R.Cells(O_Columna.Index).Value))
        Next
    End Sub

    Private Sub BtnSalir_Click(sender As Object, e As EventArgs) Handles BtnSalir.Click
        Close()
    End Sub
End Class

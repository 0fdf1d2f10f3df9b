''' <summary>
''' A form that takes a date range and a visitor category, builds a SQL query joining visits to
''' visitors, visited people and their areas, and passes it to Prepara_Datos_Y_Reporte. The global
''' GN_NumRep picks the report variant: 13 sets its own form caption, report heading and sort order,
''' and any other value sets the others. Load fills the category list and sets the default dates.
''' Pressing Enter moves focus from the start date to the end date and then to the continue button.
''' </summary>
Public Class ConContTranspProv

    Private Sub BtnContinuar_Click(sender As Object, e As EventArgs) Handles BtnContinuar.Click
        Dim Qry As String
        Dim FecIni As String = Format(DTP_Ini.Value, "yyyyMMdd")
        Dim FecFin As String = Format(DTP_Fin.Value, "yyyyMMdd")
        Dim Titulo As String
        Dim CategVisitante As Byte
        Dim CondCategVisitante As String = ""
        ' Comparing yyyyMMdd strings as numbers keeps calendar order, e.g. 20240131 < 20240201.
        If Val(FecIni) > Val(FecFin) Then
            MsgBox("FECHA FINAL DEL PERIODO NO PUEDE SER MENOR A LA INICIAL, REVISE...", MsgBoxStyle.Critical, "A T E N C I Ó N")
            DTP_Fin.Focus()
            Exit Sub
        Else
            ' The dates are reformatted for the #-delimited literals. The end time of 23:59 lets
            ' entries made during the final day fall inside BETWEEN.
            FecIni = Format(DTP_Ini.Value, "yyyy/MM/dd") & " 00:00"
            FecFin = Format(DTP_Fin.Value, "yyyy/MM/dd") & " 23:59"
            ' SelectedIndex is zero-based, so adding 1 turns list positions into category codes;
            ' the fifth item gives 5 and no filter.
            CategVisitante = ComCateg.SelectedIndex + 1 ' 1 CONTRATISTA - 2 TRANSPORTISTA - 3 PROVEEDOR - 4 VISITA - 5 TODAS
            ' The trailing space keeps the condition separate from the ORDER BY that follows.
            If CategVisitante < 5 Then CondCategVisitante = "AND Visitantes.CategVisitante = " & CategVisitante & " " ' Ajusta la clausula si se selecciono no todos

            Dim OrderBy As String
            ' Report 13 sorts by entry date and the other variant by area name; both then sort by
            ' company.
            If GN_NumRep = 13 Then OrderBy = "Visita.FechaEntrada,Visitantes.Empresa" Else OrderBy = "Area.NomArea,Visitantes.Empresa"
            Qry = "SELECT Visita.FechaEntrada,Visita.HoraEntrada,Visita.FechaSalida,Visita.HoraSalida,Visitantes.NomVisitante,Visitantes.Empresa,Visitantes.CategVisitante,Visitantes.Status,Visitantes.FchaIniVigencia,Visitantes.FchaFinVigencia,Visitados.NomVisitado,Area.NomArea,Area.CveColorZona " _
                & "FROM ((Visita INNER JOIN Visitantes ON Visita.CveVisitante = Visitantes.CveVisitante) INNER JOIN Visitados ON Visita.CveVisitado = Visitados.CveVisitado) INNER JOIN Area ON Visitados.CveArea = Area.CveArea " _
                & "WHERE Visita.FechaEntrada BETWEEN #" & FecIni & "# AND #" & FecFin & "# " & CondCategVisitante & "ORDER BY " & OrderBy

            Titulo = "PERIODO DEL : " & Format(DTP_Ini.Value, "dd/MM/yyyy") & "    AL : " & Format(DTP_Fin.Value, "dd/MM/yyyy")
            Dim Encabezado As String
            If GN_NumRep = 13 Then Encabezado = "Ingresos por Periodo y Empresa" Else Encabezado = "Notificación Diaria por Departamento"
            Call Prepara_Datos_Y_Reporte(Qry, Encabezado, Titulo, "")
        End If
    End Sub

    Private Sub BtnCancelar_Click(sender As Object, e As EventArgs) Handles BtnCancelar.Click
        Me.Close()
    End Sub

    Private Sub DTP_Ini_KeyDown(sender As Object, e As KeyEventArgs) Handles DTP_Ini.KeyDown
        If e.KeyValue = Keys.Enter Then
            ' Suppressing the key stops Enter from being processed further once focus has moved.
            e.SuppressKeyPress = True
            DTP_Fin.Focus()
        End If
    End Sub

    Private Sub DTP_Fin_KeyDown(sender As Object, e As KeyEventArgs) Handles DTP_Fin.KeyDown
        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            BtnContinuar.Focus()
        End If
    End Sub

    Private Sub ConContTranspProv_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = Sirev_Ini.Icon
        Me.BackgroundImage = Sirev_Ini.BackgroundImage
        If GN_NumRep = 13 Then
            Me.Text = "REPORTE DE INGRESOS POR PERIODO Y EMPRESA"
        Else
            Me.Text = "REPORTE DE NOTIFICACIONES POR DEPARTAMENTO"
        End If
        ComCateg.Items.Add("CONTRATISTA")
        ComCateg.Items.Add("TRANSPORTISTA")
        ComCateg.Items.Add("PROVEEDOR")
        ComCateg.Items.Add("VISITANTE")
        ComCateg.Items.Add("TODOS")
        ComCateg.SelectedIndex = 4
        ' Defaults to January 1 of this year through today; the string is converted to Date
        ' using the current culture.
        DTP_Ini.Value = "01/01/" & Format(Now, "yyyy")
        DTP_Fin.Value = Today
    End Sub
End Class

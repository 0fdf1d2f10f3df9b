''' <summary>
''' Finds the visits whose comment (the field titled GC_TitComentarios) holds the text typed.
''' </summary>
Public Class ConComentarios
    ''' <summary>
    ''' The label over the search box takes GC_TitComentarios, the same title later given,
    ''' upper-cased, to the comment column of the results.
    ''' </summary>
    Private Sub ConComentarios_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = Sirev_Ini.Icon
        Me.BackgroundImage = Sirev_Ini.BackgroundImage
        LblComenta.Text = GC_TitComentarios
    End Sub

    ''' <summary>
    ''' The trimmed text is bound as the single ? parameter between % signs, so an empty box matches
    ''' every visit whose comment is not null.
    ''' </summary>
    Private Sub BtnBuscar_Click(sender As Object, e As EventArgs) Handles BtnBuscar.Click
        ' The text may stand anywhere in the comment; the newest visits come first.
        DGridV.DataSource = Registros_DGView("SELECT Visita.FechaEntrada, Visita.HoraEntrada, Visitantes.NomVisitante, Visitados.NomVisitado, Visita.Comentario FROM " &
                                            "( ( Visita INNER JOIN Visitantes ON Visita.CveVisitante = Visitantes.CveVisitante ) " &
                                            "INNER JOIN Visitados ON Visita.CveVisitado = Visitados.CveVisitado ) " &
                                            "WHERE Visita.Comentario LIKE ? ORDER BY Visita.FechaEntrada DESC", "Visita", GC_ConexRecep,
                                            "%" & Trim(TxtBuscar.Text) & "%")
        ' The member named must be "Visita", the table name passed to Registros_DGView above, or
        ' the grid shows no rows.
        DGridV.DataMember = "Visita"

        ' The column indexes follow the order of the SELECT: entry date, entry time, visitor,
        ' visited person, comment.
        DGridV.Columns(0).HeaderText = "FECHA"
        DGridV.Columns(0).DefaultCellStyle.Format = "dd/MM/yyyy"
        DGridV.Columns(0).Width = 80
        DGridV.Columns(1).HeaderText = "HORA"
        DGridV.Columns(1).Width = 90
        DGridV.Columns(2).HeaderText = "VISITANTE"
        DGridV.Columns(2).Width = 190
        DGridV.Columns(3).HeaderText = "VISITADO"
        DGridV.Columns(3).Width = 190
        DGridV.Columns(4).HeaderText = UCase(GC_TitComentarios)
        DGridV.Columns(4).Width = 240

        ' With 1234 rows the count reads "1,234", the comma being the culture's group separator.
        LblRegs.Text = "Visitas encontradas: " + Format(DGridV.Rows.Count, "###,##0")
    End Sub

    Private Sub TxtBuscar_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtBuscar.KeyDown
        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            ' Enter runs the same search as the button, and suppressing the key stops the box from
            ' also handling it.
            BtnBuscar_Click(sender, e)
        End If
    End Sub

    Private Sub BtnSalir_Click(sender As Object, e As EventArgs) Handles BtnSalir.Click
        Close()
    End Sub
End Class

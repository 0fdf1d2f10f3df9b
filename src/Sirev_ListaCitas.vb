''' <summary>
''' Shows visitor appointments from Visita_Espera, joined to the visited person, area and company,
''' in a grid limited to today or covering all dates. Load clears the shared globals that describe a
''' chosen appointment and then fills the grid with today's entries. The toggle button flips
''' MB_CitasTodas, swaps its image and reloads, and its tooltip reads the same flag. Selecting a row
''' dated today copies its key, date, time, visitor name and visited key into the globals, sets
''' GB_EsUnaCita and closes. Deleting removes the matching row, reloads with the current filter, and
''' closes the form once the grid is empty.
''' </summary>
Public Class Sirev_ListaCitas
    ''' <summary>
    ''' The toggle, its tooltip and the reload after a delete all read this flag, so the grid keeps
    ''' the chosen filter. It starts False, so the first load shows only today.
    ''' </summary>
    Private MB_CitasTodas As Boolean

    ''' <summary>
    ''' Column indexes 0 to 7 follow the SELECT order. Selecting and deleting read cells by these
    ''' same indexes, so reordering the SELECT means updating both.
    ''' </summary>
    Private Sub CargaGrid(ByVal B_Todo As Boolean)
        Dim C_CadSel As String
        Dim C_Fecha As String = Format(Now, "yyyy/MM/dd")
        C_CadSel = "SELECT CveVisitante, NomVisitante, NomVisitado, Extensión, NomEmpresa, FechaEntrada, " +
                    "Format( HoraEspera, 'hh:mm' ), Visita_Espera.CveVisitado FROM ( ( ( Visita_Espera " +
                    "LEFT JOIN Visitados ON Visitados.CveVisitado = Visita_Espera.CveVisitado ) " +
                    "LEFT JOIN Area ON Area.CveArea = Visitados.CveArea ) " +
                    "LEFT JOIN Empresas_Visitados ON Empresas_Visitados.NumEmpresa = Area.NumEmpresa ) "
        ' Both bounds are today's date between Access # delimiters, so only entries dated today
        ' match. When B_Todo is True, no WHERE clause is added and every row is listed.
        C_CadSel += IIf(B_Todo, "", "WHERE FechaEntrada BETWEEN #" + C_Fecha + "# AND #" + C_Fecha + "# ")
        C_CadSel += "ORDER BY FechaEntrada, HoraEspera"

        DGridV.DataSource = Registros_DGView(C_CadSel, "Visita_Espera", GC_ConexRecep)
        ' DataMember must equal the table name passed to Registros_DGView just above.
        DGridV.DataMember = "Visita_Espera"

        DGridV.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 8)
        DGridV.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DGridV.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DGridV.Columns(0).HeaderText = "CLAVE"
        DGridV.Columns(0).Width = 55
        DGridV.Columns(1).HeaderText = "NOMBRE DEL VISITANTE"
        DGridV.Columns(1).Width = 190
        DGridV.Columns(2).HeaderText = "NOMBRE DEL VISITADO"
        DGridV.Columns(2).Width = 185
        DGridV.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DGridV.Columns(3).HeaderText = "EXT."
        DGridV.Columns(3).Width = 50
        DGridV.Columns(4).HeaderText = "EMPRESA DEL VISITADO"
        DGridV.Columns(4).Width = 185
        DGridV.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DGridV.Columns(5).HeaderText = "FECHA CITA"
        DGridV.Columns(5).Width = 80
        DGridV.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DGridV.Columns(6).HeaderText = "HORA"
        DGridV.Columns(6).Width = 50
        ' Column 7 holds the visited key. It is hidden from view, but selecting a row still copies
        ' it into GA_DatosGral(2).
        DGridV.Columns(7).Visible = False
        DGridV.Columns(7).Width = 50

        ' The format adds a thousands separator, so 1234 rows show as "1,234".
        LblRegs.Text = "Total de Citas: " + Format(DGridV.Rows.Count, "###,##0")
    End Sub

    Private Sub DGridV_MouseHover(sender As Object, e As EventArgs) Handles DGridV.MouseHover
        ToolCitas.SetToolTip(DGridV, " Doble clic para Modificar registro seleccionado ")
    End Sub

    Private Sub Sirev_ListaCitas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = Sirev_Ini.Icon
        Me.BackgroundImage = Sirev_Ini.BackgroundImage

        ' These are reset before the grid appears, so a caller whose user closes without choosing
        ' sees GB_EsUnaCita False.
        GN_CveVisitante = 0
        GC_FechaCita = ""
        GC_HoraCita = ":"
        GB_EsUnaCita = False
        CargaGrid(False)
    End Sub

    Private Sub BtnSalir_Click(sender As Object, e As EventArgs) Handles BtnSalir.Click
        Close()
    End Sub

    Private Sub BtnCitasTodas_Click(sender As Object, e As EventArgs) Handles BtnCitasTodas.Click
        MB_CitasTodas = Not MB_CitasTodas
        If MB_CitasTodas Then
            ' The image shows the mode the next click switches to: while all appointments are
            ' listed, it shows ImgHoy.
            BtnCitasTodas.Image = ImgHoy.Image
        Else
            BtnCitasTodas.Image = ImgTodas.Image
        End If
        CargaGrid(MB_CitasTodas)
    End Sub

    Private Sub BtnCitasTodas_MouseHover(sender As Object, e As EventArgs) Handles BtnCitasTodas.MouseHover
        If MB_CitasTodas Then
            ToolCitas.SetToolTip(BtnCitasTodas, " Mostrar solo las Citas de Hoy ")
        Else
            ToolCitas.SetToolTip(BtnCitasTodas, " Mostrar todas las Citas ")
        End If
    End Sub

    Private Sub BtnSelecciona_Click(sender As Object, e As EventArgs) Handles BtnSelecciona.Click
        Dim D_Fecha As Date

        If DGridV.CurrentRow Is Nothing Then
            Exit Sub
        End If

        ' Both sides are reduced to short-date text, so only a row dated today passes. Any other
        ' row gets a message with its long date, and the form stays open.
        If FormatDateTime(DGridV.CurrentRow.Cells(5).Value.ToString, DateFormat.ShortDate) <>
            FormatDateTime(Now, DateFormat.ShortDate) Then
            MsgBox("LA FECHA DE ESTA CITA ES PARA EL: " + vbCrLf +
                    UCase(FormatDateTime(DGridV.CurrentRow.Cells(5).Value.ToString, DateFormat.LongDate)),
                    MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "A T E N C I Ó N")
        Else
            ' Val reads the leading number from the key text.
            GN_CveVisitante = Val(DGridV.CurrentRow.Cells(0).Value.ToString)
            ' Assigning the cell text to a Date converts it using the current culture.
            D_Fecha = DGridV.CurrentRow.Cells(5).Value.ToString
            GC_FechaCita = Format(D_Fecha, "yyyyMMdd")
            GC_HoraCita = DGridV.CurrentRow.Cells(6).Value.ToString
            GA_DatosGral(1) = DGridV.CurrentRow.Cells(1).Value.ToString
            GA_DatosGral(2) = DGridV.CurrentRow.Cells(7).Value.ToString

            ' This flag is set after all the globals are filled, and it tells the caller they hold
            ' a chosen appointment.
            GB_EsUnaCita = True
            Close()
        End If
    End Sub

    Private Sub BtnElimina_Click(sender As Object, e As EventArgs) Handles BtnElimina.Click
        Dim N_CveVisitante As Long
        Dim D_Fecha As Date
        Dim C_Fecha As String
        Dim C_Hora As String
        Dim C_CadDel As String = ""

        If DGridV.CurrentRow Is Nothing Then
            Exit Sub
        End If

        ' DefaultButton2 makes No the default answer, so pressing Enter cancels.
        If MsgBox("¿ESTA SEGURO DE ELIMINAR ESTA CITA?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo +
                  MsgBoxStyle.DefaultButton2, "A T E N C I Ó N") = vbNo Then
            Exit Sub
        End If

        N_CveVisitante = Val(DGridV.CurrentRow.Cells(0).Value.ToString)
        D_Fecha = DGridV.CurrentRow.Cells(5).Value.ToString
        C_Fecha = Format(D_Fecha, "yyyyMMdd")
        C_Hora = DGridV.CurrentRow.Cells(6).Value.ToString
        ' The row is matched by visitor key, date as yyyyMMdd and time as hh:mm. The hh:mm format
        ' is the same one the grid query uses, so the text read from column 6 compares equal.
        C_CadDel = "DELETE FROM Visita_Espera WHERE CveVisitante=" + CStr(N_CveVisitante) +
                   " And Format(FechaEntrada,'yyyyMMdd')=" + C_Fecha +
                   " And Format(HoraEspera,'hh:mm')='" + C_Hora.Replace("'", "''") + "'"
        Actualiza_Tabla(C_CadDel, GC_ConexRecep)
        CargaGrid(MB_CitasTodas)

        ' This closes the form once no appointments remain under the current filter.
        If DGridV.Rows.Count = 0 Then
            Close()
        End If
    End Sub
End Class

''' <summary>
''' Finds a visitor by name or numeric key and prints that visitor's card. Typing four or more
''' characters queries Visitantes by name, from the start or anywhere in the name depending on
''' ChkCualquierParte, and binds the matches to DGrdVtes. Enter, a double-click or the arrow keys
''' copy a chosen name back into TxtVisitante. BtnContinuar_Click then finds that name in the grid
''' rows to get the key for the report query, so the grid's rows are the state the search and report
''' steps share. The list is never made invisible: it is shown at Left 28 and moved aside to Left
''' 620.
''' </summary>
Public Class ConFichaVisitante
    ''' <summary>
    ''' Activated fires each time the form regains focus, so this flag limits the initial focus on
    ''' TxtVisitante to the first activation.
    ''' </summary>
    Private MB_PrimerVez As Boolean = True
    Private Sub DGrdVtes_Enter(sender As Object, e As EventArgs) Handles DGrdVtes.Enter
        DGrdVtes.BackColor = Color.Khaki
    End Sub
    Private Sub DGrdVtes_Leave(sender As Object, e As EventArgs) Handles DGrdVtes.Leave
        DGrdVtes.BackColor = Color.White
    End Sub
    Private Sub TxtVisitante_TextChanged(sender As Object, e As EventArgs) Handles TxtVisitante.TextChanged
        Dim LC_Cadena As String
        Dim LC_Texto As String
        '
        LC_Texto = Trim(TxtVisitante.Text)
        ' Below four characters the grid is rebound to a query on one fixed literal name, which
        ' replaces any earlier matches, and the list is moved aside.
        If Len(LC_Texto) < 4 Then
            DGrdVtes.Left = 620
            DGrdVtes.DataSource = Registros_DGView("SELECT NomVisitante, CveVisitante FROM Visitantes WHERE NomVisitante='ABCDEFGHIJKLM'", "Visitantes", GC_ConexRecep)
        Else
            ' A leading digit means a key is being typed, so no query runs and the Enter handler
            ' does the lookup; the previous DataSource stays bound.
            If IsNumeric(Microsoft.VisualBasic.Left(LC_Texto, 1)) Then
                DGrdVtes.Left = 620
            Else
                Cursor = Cursors.WaitCursor
                If ChkCualquierParte.Checked Then
                    ' Quotes are doubled to keep the name inside the SQL literal, e.g. O'NEIL
                    ' becomes O''NEIL. Typing LOPE gives LIKE '%LOPE%' here and LIKE 'LOPE%'
                    ' below.
                    LC_Cadena = "SELECT NomVisitante, CveVisitante FROM Visitantes WHERE NomVisitante LIKE '%" & Replace(LC_Texto, "'", "''") & "%' ORDER BY NomVisitante"
                Else
                    LC_Cadena = "SELECT NomVisitante, CveVisitante FROM Visitantes WHERE NomVisitante LIKE '" & Replace(LC_Texto, "'", "''") & "%' ORDER BY NomVisitante"
                End If
                DGrdVtes.DataSource = Registros_DGView(LC_Cadena, "Visitantes", GC_ConexRecep)
                DGrdVtes.DataMember = "Visitantes"
                ' The key column (index 1) and the headers are hidden and the list is brought into
                ' view only when there are matches.
                If DGrdVtes.Rows.Count > 0 Then
                    DGrdVtes.ColumnHeadersVisible = False
                    DGrdVtes.Columns(1).Visible = False
                    DGrdVtes.Columns(0).Width = 285
                    DGrdVtes.Left = 28
                Else
                    DGrdVtes.Left = 620
                End If
                Cursor = Cursors.Arrow
            End If
        End If
    End Sub
    Private Sub TxtVisitante_Enter(sender As Object, e As EventArgs) Handles TxtVisitante.Enter
        TxtVisitante.BackColor = Color.Khaki
    End Sub
    Private Sub TxtVisitante_Leave(sender As Object, e As EventArgs) Handles TxtVisitante.Leave
        TxtVisitante.BackColor = Color.White
    End Sub
    ''' <summary>
    ''' Every handler hides the list by moving it to Left 620.
    ''' </summary>
    Private Sub Oculta_Listas()
        DGrdVtes.Left = 620
    End Sub
    Private Sub BtnContinuar_Enter(sender As Object, e As EventArgs) Handles BtnContinuar.Enter
        Oculta_Listas()
    End Sub

    Private Sub BtnCancelar_Click_1(sender As Object, e As EventArgs) Handles BtnCancelar.Click
        Me.Close()
    End Sub
    Private Sub BtnCancelar_Enter(sender As Object, e As EventArgs) Handles BtnCancelar.Enter
        Oculta_Listas()
    End Sub

    Private Sub TxtVisitante_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtVisitante.KeyDown
        Dim LL_Id_Regis As Long
        Dim LC_Nombre As String

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True 'para que NO suba a la otra forma
            If IsNumeric(Microsoft.VisualBasic.Left(Trim(TxtVisitante.Text), 1)) Then
                ' Val reads the leading digits, so 123ABC gives key 123; the name found then
                ' replaces the typed key.
                LL_Id_Regis = CLng(Val(TxtVisitante.Text))
                GL_LectorGral1 = Lee_Registros("SELECT NomVisitante FROM Visitantes WHERE CveVisitante=" & LL_Id_Regis, GC_ConexRecep)
                If GL_LectorGral1.HasRows Then
                    LC_Nombre = Trim(GL_LectorGral1.Item(0))
                Else
                    LC_Nombre = ""
                End If
                GL_LectorGral1.Close()
                ' Setting the name re-runs TextChanged, which fills the list that
                ' BtnContinuar_Click reads the key from.
                TxtVisitante.Text = LC_Nombre
                If LC_Nombre = "" Then
                    MsgBox("VISITANTE NO REGISTRADO, REVISE...", MsgBoxStyle.Critical, "A T E N C I Ó N")
                    Exit Sub
                End If
            Else
                ' With a name typed, Enter takes the first row, which is the first name
                ' alphabetically because of the ORDER BY.
                If DGrdVtes.Rows.Count > 0 Then
                    DGrdVtes.CurrentCell = DGrdVtes.Rows(0).Cells(0)
                    TxtVisitante.Text = DGrdVtes.Rows(0).Cells(0).Value
                Else
                    MsgBox("VISITANTE NO REGISTRADO, REVISE...", MsgBoxStyle.Critical, "A T E N C I Ó N")
                    Exit Sub
                End If
            End If
            BtnContinuar.Focus()
        Else
            ' Up or Down moves focus into the list only when it has rows, so the arrows can browse
            ' the matches.
            If DGrdVtes.Rows.Count > 0 And (e.KeyValue = Keys.Up Or e.KeyValue = Keys.Down) Then DGrdVtes.Focus()
        End If
    End Sub

    Private Sub TxtVisitante_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtVisitante.KeyPress
        ' Backspace, space, A to Z and Chr(209) pass through unchanged; any other key jumps to
        ' Sigue, where a to z and Chr(241) are upper-cased and everything else is left as typed.
        Select Case e.KeyChar
            Case ChrW(Keys.Back)
            Case " "c : Case "A"c To "Z"c : Case Chr(209)
            Case Else : GoTo Sigue
        End Select
        Exit Sub
Sigue:
        If (e.KeyChar >= "a"c And e.KeyChar <= "z"c) Or e.KeyChar = Chr(241) Then e.KeyChar = UCase(e.KeyChar)
    End Sub

    Private Sub DGrdVtes_DoubleClick(sender As Object, e As EventArgs) Handles DGrdVtes.DoubleClick
        Dim LI_Indice As Long
        '
        If DGrdVtes.CurrentRow Is Nothing Then Exit Sub
        LI_Indice = DGrdVtes.CurrentRow.Index
        '
        TxtVisitante.Text = DGrdVtes.Rows(LI_Indice).Cells(0).Value
        '
        BtnContinuar.Focus()
    End Sub

    Private Sub DGrdVtes_KeyDown(sender As Object, e As KeyEventArgs) Handles DGrdVtes.KeyDown
        ' Enter in the list reuses the double-click handler, so both pick the current row the same
        ' way.
        If e.KeyCode = Keys.Enter Then Call DGrdVtes_DoubleClick(sender, e)
    End Sub

    Private Sub BtnContinuar_Click(sender As Object, e As EventArgs) Handles BtnContinuar.Click
        Dim LC_Sql As String
        Dim LL_Id_Regis As Long
        '
        If DGrdVtes.Rows.Count = 0 Then
            MsgBox("VISITANTE NO REGISTRADO, REVISE...", MsgBoxStyle.Critical, "A T E N C I Ó N")
            TxtVisitante.Focus()
        Else
            ' The card is built from the key in the row of the name chosen, or else in the first row
            ' of the list.
            Dim LI_Indice As Integer = 0
            For Each LR_Fila As DataGridViewRow In DGrdVtes.Rows
                ' Both sides are trimmed so padding in stored names doesn't block the match; Exit
                ' For keeps the first row when names repeat.
                If Trim(LR_Fila.Cells(0).Value) = Trim(TxtVisitante.Text) Then LI_Indice = LR_Fila.Index : Exit For
            Next
            ' Cells(1) is the hidden CveVisitante column.
            LL_Id_Regis = CLng(Val(DGrdVtes.Rows(LI_Indice).Cells(1).Value))
            LC_Sql = "SELECT CveVisitante,NomVisitante,Empresa,Visitantes.Status,Visitados.NomVisitado,FecUltVisita " &
                        "FROM Visitantes LEFT JOIN Visitados ON Visitantes.CveVisitado = Visitados.CveVisitado " &
                        "WHERE CveVisitante=" & LL_Id_Regis
            GN_NumRep = 9
            Prepara_Datos_Y_Reporte(LC_Sql, "", "", "")
        End If
    End Sub
    '
    Private Sub ConFichaVisitante_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The icon and background are taken from Sirev_Ini.
        Me.Icon = Sirev_Ini.Icon
        Me.BackgroundImage = Sirev_Ini.BackgroundImage
        '
        DGrdVtes.Left = 620
        ' The list starts out moved aside at Left 620, with a fixed height of 220.
        DGrdVtes.Height = 220

    End Sub
    Private Sub ConFichaVisitante_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        If MB_PrimerVez Then
            MB_PrimerVez = False
            TxtVisitante.Focus()
        End If
    End Sub
    Private Sub ChkCualquierParte_CheckedChanged(sender As Object, e As EventArgs) Handles ChkCualquierParte.CheckedChanged
        Dim LC_Cadena As String
        '
        LC_Cadena = Trim(TxtVisitante.Text)
        ' The search re-runs only when TextChanged itself would, at four or more characters, so
        ' toggling the box refreshes the list in the new match mode.
        If Len(LC_Cadena) >= 4 Then TxtVisitante_TextChanged(sender, e)
        TxtVisitante.Focus()
        '
    End Sub
End Class

' Partial form class for the visit-registration window. It loads the form's settings and lookup
' lists, and drives type-ahead searches for the visitor and the visited person. Each keystroke in
' either search box first clears the dependent fields, then queries GC_ConexRecep by prefix.
' Matches show in a grid or list that is parked at Left = 950 to hide it and moved under its text
' box to show it. Load reads global flags to set which controls are visible and starts the
' appointment timers.
Imports System.Data.OleDb          'Para trabajar con bases de datos
Partial Public Class SirevRegVis



    ''' <summary>
    ''' Resets the new-visit state and the found-visitor fields on every change, even when no search
    ''' follows, so stale data never stays next to an edited name.
    ''' </summary>
    Private Sub TxtVisitante_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtVisitante.TextChanged
        Dim LC_Instruc, LC_Nombre As String
        Dim LC_VisitanteBD As String

        BtnCancelNew.Image = ImgCancelaVis.Image
        MB_NuevaVisita = False
        LblCateg.Visible = False
        TxtClave.Text = ""
        TxtEstado.BackColor = Color.PaleGreen
        TxtEstado.Text = ""
        TxtEmpresa.Text = ""
        DGrdVtes.Left = 950
        TxtVisitado.Text = ""
        ComNombre.SelectedIndex = -1


        LC_Nombre = Trim(TxtVisitante.Text)
        ' Under 4 characters no query runs, and the grid stays hidden because it was moved to 950
        ' above.
        If Len(LC_Nombre) < 4 Then Exit Sub
        LC_Instruc = Strings.Left(LC_Nombre, 1)
        If IsNumeric(LC_Instruc) Then Exit Sub
        ' Text comparison; a name whose first character is one of these symbols is skipped.
        If InStr("¡+¿|=$", LC_Instruc, CompareMethod.Text) > 0 Then Exit Sub
        ' Skips folio-like input. For example, "VC123" gives Val("123") = 123 > 0 and exits, while
        ' "VCARLOS" gives Val("ARLOS") = 0 and still searches.
        If (Strings.Left(LC_Nombre, 2) = "VC" Or Strings.Left(LC_Nombre, 2) = "VF") And Val(Mid(LC_Nombre, 3)) > 0 Then Exit Sub

        Cursor = Cursors.WaitCursor

        ' Doubling apostrophes keeps a name such as O'NEIL inside the SQL literal, and the
        ' trailing % makes this a prefix match.
        LC_VisitanteBD = "SELECT NomVisitante, CveVisitado FROM Visitantes WHERE NomVisitante LIKE '" & Replace(LC_Nombre, "'", "''") & "%' ORDER BY NomVisitante"
        DGrdVtes.DataSource = Registros_DGView(LC_VisitanteBD, "Visitantes", GC_ConexRecep)
        DGrdVtes.DataMember = "Visitantes"

        If DGrdVtes.Rows.Count > 0 Then
            DGrdVtes.ColumnHeadersVisible = False
            ' CveVisitado stays in the data source but is hidden, so only the name shows in the
            ' 285-pixel column.
            DGrdVtes.Columns(1).Visible = False
            DGrdVtes.Columns(0).Width = 285
            ' The grid moves under the text box only when rows came back. Otherwise it stays
            ' off-screen.
            DGrdVtes.Left = TxtVisitante.Left
        End If

        Cursor = Cursors.Arrow
    End Sub

    Private Sub TxtVisitado_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtVisitado.TextChanged
        Dim LC_Visitado As String

        ' Clears the previous visited person, key and details so none survive a change of name.
        ' Registration stays disabled until a new selection is made.
        MC_VdoAnt = ""
        TxtEmpresa2.Text = ""
        TxtExt.Text = ""
        TxtArea.Text = ""
        TxtPiso.Text = ""
        BtnRegVisita.Enabled = False

        ' The badge or locker number is kept during a multiple entry.
        If TxtGaf.Visible And B_MultipleIngr = False Then TxtGaf.Text = ""
        MN_CveVisitado = 0

        LC_Visitado = Trim(TxtVisitado.Text)
        LisVisitados.Items.Clear()

        If LC_Visitado <> "" Then
            ' If the user typed %, the text is used as the LIKE pattern as it stands, with no
            ' trailing wildcard added.
            If InStr(LC_Visitado, "%") > 0 Then
                GL_LectorGral1 = Lee_Registros("SELECT NomVisitado FROM Visitados WHERE NomVisitado like '" & Replace(LC_Visitado, "'", "''") & "'  And Status='A' ORDER BY NomVisitado", GC_ConexRecep)
            Else
                ' Prefix match by length. For example, "ROD" gives Left(NomVisitado,3)='ROD'. Only
                ' visited persons with Status 'A' are listed.
                GL_LectorGral1 = Lee_Registros("SELECT NomVisitado FROM Visitados WHERE Left(NomVisitado," & Len(LC_Visitado) & ")='" & Replace(LC_Visitado, "'", "''") & "' And Status='A' ORDER BY NomVisitado", GC_ConexRecep)
            End If
            If GL_LectorGral1.HasRows Then
                Do While GL_LectorGral1.Read()
                    LisVisitados.Items.Add(Trim(GL_LectorGral1(0)))
                Loop
            End If
            GL_LectorGral1.Close()
            BtnCancelNew.Image = ImgCancelaVis.Image
            MB_NuevaVisita = False
        End If
        ' Empty text leaves the list cleared, so it is moved off-screen as well.
        If LisVisitados.Items.Count > 0 Then
            LisVisitados.Left = TxtVisitado.Left
        Else
            LisVisitados.Left = 950
        End If
    End Sub

    Private Sub SirevRegVis_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Sirev_Ini.Icon
        Me.Text = Sirev_Ini.Text & " Usuario: " & GC_Usuario
        GpoCred.Visible = GB_ManejaCred                               '12-Mzo-21
        ' On screens shorter than 900, the form is pinned to the top and its height fitted to
        ' GN_AltoVentanaWin - 35.
        If GN_AltoVentanaWin < 900 Then
            Me.Top = 0
            Me.Width = Me.Width + 10
            Me.Height = GN_AltoVentanaWin - 35
        End If
        PanCitasWeb.Left = 950
        PanQR.Left = 950
        PanQR.Top = ImgFoto.Top
        ' Dir returns an empty string when the file is missing, and then the default background is
        ' kept.
        If Dir(GC_RutaAplica & "\Imagen\Varias\FondoSirev.bmp") <> "" Then
            Me.BackgroundImage = Sirev_Ini.BackgroundImage
        End If

        GB_EntEq = False
        MC_VdoAnt = ""
        GN_CveVisitante = 0           '05-Jun-19
        GB_EsUnaCita = False
        GC_FechaCita = ""
        GC_HoraCita = ":"
        GN_NumFolio = 0               '12-Feb-19
        ImgLogito.Image = Sirev_Ini.ImgLogInicial.Image
        GC_ImagenFoto = "Empr_Pri.bmp"    '17-Abr-18
        ImgFoto.Image = ImgLogito.Image
        LblFecha.Text = Format(Now, "Long Date")
        LblGaf.Text = IIf(GB_UsaCasilleros, "Casillero:", "Gafete:")
        LblGaf.Visible = GB_UsaGafetes Or GB_UsaCasilleros
        TxtGaf.Visible = GB_UsaGafetes Or GB_UsaCasilleros       '04-Ene-22

        ' This only ever shows the button; it is never hidden here.
        If GB_ImpEtiq Or (GB_UsaGafetes And GB_ImprimeTicket) Then BtnImpEtiq.Visible = True
        BtnEntEq.Visible = GB_ManejaEquipo
        BtnDesechaFoto.Visible = GB_ManejaFoto
        BtnAceptaFoto.Visible = GB_ManejaFoto Or GB_ManejaCred                '26-Oct-21

        If GB_UsaCasilleros Then
            LblCveSal.Text = "Casillero"
            LblGafEtiq.Text = "Casillero"
        Else
            ' Without lockers, LblCveSal becomes "Gafete" when badges are used. Otherwise
            ' LblGafEtiq is blanked.
            If GB_UsaGafetes Then LblCveSal.Text = "Gafete" Else LblGafEtiq.Text = ""
        End If
        LblUbic.Text = GC_TitUbic                                     '03-Mzo-19
        DGrdVtes.Left = 950                                           '22-Ene-21  Para que no se vea el DGrid
        DGrdVtes.Height = 224                                         '22-Ene-22
        LisVisitados.Left = 950                                       '22-Ene-21  Para que no se vea el ListVisitados
        LisVisitados.Height = 196                                     '22-Ene-22
        LblComenta.Text = GC_TitComentarios                           '10-May-21
        LblComenta.Visible = GB_Comentarios                           '10-May-21
        TxtComenta.Visible = GB_Comentarios                           '10-May-21
        BtnBuscar.Visible = GB_Comentarios                            '10-May-21

        GL_LectorGral1 = Lee_Registros("SELECT Desc_Motivo, Cve_Motivo_Especial FROM Motivos ORDER BY Desc_Motivo", GC_ConexRecep)
        Do While GL_LectorGral1.Read()
            ' The description is padded with 120 spaces plus a 3-digit code, for example 7 becomes
            ' "007". This puts the code in the item text past the visible part.
            ComAsunto.Items.Add(Trim(GL_LectorGral1(0)) & Space(120) & Format(Val(GL_LectorGral1(1)), "000"))        '31-Mar
            ' Count after Add is the 1-based position of this item. If several descriptions start
            ' with "1", the last one wins.
            If Strings.Left(GL_LectorGral1(0), 1) = "1" Then MN_MotivoDef = ComAsunto.Items.Count                    '22-Ene-21
        Loop
        GL_LectorGral1.Close()

        If GB_CitasWeb Then
            ' The tick is called directly so the first refresh happens at load, not after the
            ' first timer interval.
            TimCitasWeb_Tick(sender, e)                                  '25-Mzo-21
            TimCitasWeb.Enabled = True                                   '25-Mzo-21
        End If
        If GB_ManejaCitas Then
            BtnListaCitas.Visible = True
            TimEspera_Tick(sender, e)                                   '02-Mzo-23
            TimEspera.Enabled = True
        End If
    End Sub

    Private Sub TxtVisitante_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtVisitante.Enter
        TxtVisitante.BackColor = Color.Khaki
        TxtVisitante.SelectAll()
    End Sub

    Private Sub TxtVisitante_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtVisitante.Leave
        TxtVisitante.BackColor = Color.White
    End Sub

    Private Sub TxtVisitante_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtVisitante.KeyPress, TxtVisitado.KeyPress
        ' Backspace, space, uppercase letters and character 209 pass unchanged.
        If e.KeyChar = ControlChars.Back OrElse e.KeyChar = " "c OrElse (e.KeyChar >= "A"c AndAlso e.KeyChar <= "Z"c) OrElse
            e.KeyChar = Chr(209) Then Exit Sub      '13-Oct-19
        ' Lowercase letters and character 241 are uppercased. Any other key, including digits, is
        ' left as typed.
        If (e.KeyChar >= "a"c AndAlso e.KeyChar <= "z"c) OrElse e.KeyChar = Chr(241) Then e.KeyChar = UCase(e.KeyChar)    '06-May-16
    End Sub
End Class

''' <summary>
''' Lets the user edit the application's global settings and save them. On load it copies the
''' G-prefixed globals into the controls, lists the installed printers and reads the ticket folio
''' from ParametrosGral. CheckedChanged handlers enable or disable the controls that depend on a
''' checkbox or option, and Load calls several of them directly so the starting state matches the
''' loaded values. Enter and Leave handlers highlight the focused control, and KeyDown handlers turn
''' the Enter key into a move to the next field, skipping fields that are disabled. BtnModif
''' validates the required fields, writes the controls back into the globals, updates Parámetros
''' through GC_ConexLocal and ParametrosGral through GC_ConexRecep, then closes the form; Cancel
''' closes without writing anything.
''' </summary>
Public Class Sirev_Par
    ''' <summary>
    ''' Set during Load when ParametrosGral returns no row. At save time it makes BtnModif insert
    ''' the folio row instead of updating it. Nothing clears it again, which does no harm because
    ''' the form closes right after saving.
    ''' </summary>
    Dim B_FolioTicketVacio As Boolean

    Private Sub Sirev_Par_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = Sirev_Ini.Icon
        ' On screens shorter than 900 the form is pinned to the top edge and shrunk to fit. For
        ' example, GN_AltoVentanaWin = 768 gives Height = 733.
        If GN_AltoVentanaWin < 900 Then
            Me.Top = 0
            Me.Height = GN_AltoVentanaWin - 35
        End If
        ' Dir returns an empty string when the file is missing, so the background is taken only
        ' when that bitmap exists. The image is copied from Sirev_Ini; the file itself is not
        ' loaded here.
        If Dir(GC_RutaAplica & "\Imagen\Varias\FondoSirev.bmp") <> "" Then Me.BackgroundImage = Sirev_Ini.BackgroundImage
        LblVer.Text = "Ver. " & GC_Versión & "  F.V.:"
        TxtFV.Text = GC_FecLic
        TxtEmpresa.Text = GC_Empresa
        TxtUsuario.Text = GC_UsuarioSirev
        MasEdificio.Text = GN_Edificio
        TxtTitUbic.Text = GC_TitUbic
        MasPto.Text = GN_PtoEntrada
        ' Users of type "M" cannot edit the access point. For them BtnModif skips the zero check
        ' and stores 1 if the box is left at 0.
        LblPto.Enabled = GC_TipoUsuario <> "M"
        MasPto.Enabled = GC_TipoUsuario <> "M"
        ChkComentaVisita.Checked = GB_Comentarios
        ' The handler is called directly because setting Checked raises CheckedChanged only when
        ' the value actually changes. Without the call, TxtTitCom could start out of step with the
        ' loaded flag. The same pattern follows ChkCitas, ChkFotoDig, ChkEscanId, ChkImpTicket and
        ' OptImpEtiq.
        ChkComentaVisita_CheckedChanged(sender, e)
        TxtTitCom.Text = GC_TitComentarios
        ChkVistaPre.Checked = GB_VistaPrev
        Dim I As Byte
        Dim J, K, N As Byte
        Dim C_Nombre As String
        For Each C_Nombre In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            I += 1
            ComImpresorasEsp.Items.Add(C_Nombre)
            ComImpresorasRep.Items.Add(C_Nombre)
            ' Names must match exactly. If the same name matched twice, the later position would
            ' overwrite the earlier one.
            If C_Nombre = GC_ImpresoraEsp Then J = I
            If C_Nombre = GC_ImpresoraRep Then K = I
        Next
        ' Converts the 1-based position back to a list index. With printers A, B, C and B saved, J
        ' = 2 and the index is 1. A printer that is no longer installed falls back to the first
        ' entry.
        If J > 0 Then ComImpresorasEsp.SelectedIndex = J - 1 Else ComImpresorasEsp.SelectedIndex = 0

        ComOrientacion.Items.Add("Vertical")
        ComOrientacion.Items.Add("Horizontal")
        ' GN_OrientaEsp = 1 selects Vertical and any other value selects Horizontal. Saving stores
        ' SelectedIndex + 1, so a load and save round trip gives 1 or 2.
        If GN_OrientaEsp = 1 Then ComOrientacion.SelectedIndex = 0 Else ComOrientacion.SelectedIndex = 1

        ' Same lookup as for the special printer: K - 1 is the list index, and an unmatched name
        ' selects the first printer.
        If K > 0 Then ComImpresorasRep.SelectedIndex = K - 1 Else ComImpresorasRep.SelectedIndex = 0
        TxtMsgAltaVte.Text = GC_MsgAltaVte
        ' Setting this checkbox runs ChkCategVtas_CheckedChanged only if the value changes, and no
        ' direct call follows. Whether ComColorCategorias and ChkAdicionales start enabled
        ' therefore depends on that event firing.
        ChkCategVtas.Checked = GB_Contratistas
        ' The order of these four items defines the stored GN_ColorCateg: index 0 means no
        ' background colour, and indexes 1 to 3 are three orderings of the same three colours.
        ComColorCategorias.Items.Add("Sin color de fondo")
        ComColorCategorias.Items.Add("Azul Cielo, Verde,      Amarillo")
        ComColorCategorias.Items.Add("Verde,      Amarillo,   Azul Cielo")
        ComColorCategorias.Items.Add("Amarillo,   Azul Cielo, Verde")
        ' Values 0 to 3 map straight to the list index. Any value above 3 falls back to index 0,
        ' no colour.
        If GN_ColorCateg > 3 Then ComColorCategorias.SelectedIndex = 0 Else ComColorCategorias.SelectedIndex = GN_ColorCateg
        ChkAdicionales.Checked = GB_ContrAdicionales
        ChkAsistEmpleados.Checked = GB_AsistEmpleados
        ' The contractor-module group can be changed only at access level 99. When it is disabled,
        ' the Enter key in TxtMsgAltaVte skips over it.
        GpoModContr.Enabled = GN_NivelAcceso = 99
        ChkVariasEmpresas.Checked = GB_VariasEmpr
        ChkCitas.Checked = GB_ManejaCitas
        ChkCitas_CheckedChanged(sender, e)
        ' The limit is filled in even when appointments are off. The box is only disabled, and its
        ' value is still saved.
        MasMaxCita.Text = GN_LimiteCita
        ChkCitasWeb.Checked = GB_CitasWeb
        TxtClteWeb.Text = GC_ClteWeb
        ChkEquipo.Checked = GB_ManejaEquipo
        ChkCovid.Checked = GB_CuestionarioCovid
        ChkFotoDig.Checked = GB_ManejaFoto
        ChkFotoDig_CheckedChanged(sender, e)
        ChkEscanId.Checked = GB_ManejaCred
        ChkEscanId_CheckedChanged(sender, e)
        OptUsaGaf.Checked = GB_UsaGafetes
        ChkAsigAutGaf.Checked = GB_AsigAutGafetes
        ChkRegRapido.Checked = GB_RegRapido
        ChkImpTicket.Checked = GB_ImprimeTicket
        ' This runs before OptImpEtiq is loaded, so the printing controls it enables may be
        ' computed from the option's previous value. The OptImpEtiq handler called below
        ' recomputes them from the final values.
        ChkImpTicket_CheckedChanged(sender, e)
        GL_LectorGral1 = Lee_Registros("SELECT Folio_Ticket FROM ParametrosGral", GC_ConexRecep)
        ' In a single-line If, every statement joined by a colon after Else belongs to the Else
        ' branch. The flag is therefore set only when no row came back, and in that case the box
        ' shows "0".
        If GL_LectorGral1.HasRows Then TxtFolio.Text = GL_LectorGral1.Item(0) Else TxtFolio.Text = "0" : B_FolioTicketVacio = True
        GL_LectorGral1.Close()
        OptImpEtiq.Checked = GB_ImpEtiq
        ' This call must come after both OptImpEtiq and ChkImpTicket have their final values. It
        ' switches GpoEtiquetas and GpoGafetes and recomputes the shared enable expression for the
        ' printing controls.
        OptImpEtiq_CheckedChanged(sender, e)
        ChkCasilleros.Checked = GB_UsaCasilleros
        ' Values 1 to 8 check the matching option. Any other value leaves the options as designed;
        ' if none is checked, BtnModif then saves 8.
        Select Case GN_NumeroImpresora
            Case 1
                OptImpr1.Checked = True
            Case 2
                OptImpr2.Checked = True
            Case 3
                OptImpr3.Checked = True
            Case 4
                OptImpr4.Checked = True
            Case 5
                OptImpr5.Checked = True
            Case 6
                OptImpr6.Checked = True
            Case 7
                OptImpr7.Checked = True
            Case 8
                OptImpr8.Checked = True
        End Select
        ChkFotoEtiq.Checked = GB_ImprimeFoto
        ChkExten.Checked = GB_ImprNombreyExt
    End Sub

    ''' <summary>
    ''' Closing here discards every edit. Globals and tables change only in BtnModif_Click.
    ''' </summary>
    Private Sub BtnCancelar_Click(sender As Object, e As EventArgs) Handles BtnCancelar.Click
        Me.Close()
    End Sub

    Private Sub TxtEmpresa_Enter(sender As Object, e As EventArgs) Handles TxtEmpresa.Enter
        ' Text and masked boxes turn Khaki and select their whole content on Enter, so typing
        ' replaces the old value. Their Leave handlers restore White.
        TxtEmpresa.BackColor = Color.Khaki
        TxtEmpresa.SelectAll()
    End Sub

    Private Sub TxtUsuario_Enter(sender As Object, e As EventArgs) Handles TxtUsuario.Enter
        TxtUsuario.BackColor = Color.Khaki
        TxtUsuario.SelectAll()
    End Sub

    Private Sub MasEdificio_Enter(sender As Object, e As EventArgs) Handles MasEdificio.Enter
        MasEdificio.BackColor = Color.Khaki
        MasEdificio.SelectAll()
    End Sub

    Private Sub TxtTitUbic_Enter(sender As Object, e As EventArgs) Handles TxtTitUbic.Enter
        TxtTitUbic.BackColor = Color.Khaki
        TxtTitUbic.SelectAll()
    End Sub

    Private Sub MasPto_Enter(sender As Object, e As EventArgs) Handles MasPto.Enter
        MasPto.BackColor = Color.Khaki
        MasPto.SelectAll()
    End Sub

    Private Sub TxtTitCom_Enter(sender As Object, e As EventArgs) Handles TxtTitCom.Enter
        TxtTitCom.BackColor = Color.Khaki
        TxtTitCom.SelectAll()
    End Sub

    Private Sub TxtMsgAltaVte_Enter(sender As Object, e As EventArgs) Handles TxtMsgAltaVte.Enter
        TxtMsgAltaVte.BackColor = Color.Khaki
        TxtMsgAltaVte.SelectAll()
    End Sub

    Private Sub MasMaxCita_Enter(sender As Object, e As EventArgs) Handles MasMaxCita.Enter
        MasMaxCita.BackColor = Color.Khaki
        MasMaxCita.SelectAll()
    End Sub

    Private Sub TxtClteWeb_Enter(sender As Object, e As EventArgs) Handles TxtClteWeb.Enter
        TxtClteWeb.BackColor = Color.Khaki
        TxtClteWeb.SelectAll()
    End Sub

    Private Sub TxtUsuario_Leave(sender As Object, e As EventArgs) Handles TxtUsuario.Leave
        ' Restores the normal white background set for every text box when focus leaves it.
        TxtUsuario.BackColor = Color.White
    End Sub

    Private Sub TxtEmpresa_Leave(sender As Object, e As EventArgs) Handles TxtEmpresa.Leave
        TxtEmpresa.BackColor = Color.White
    End Sub

    Private Sub MasEdificio_Leave(sender As Object, e As EventArgs) Handles MasEdificio.Leave
        MasEdificio.BackColor = Color.White
    End Sub

    Private Sub TxtTitUbic_Leave(sender As Object, e As EventArgs) Handles TxtTitUbic.Leave
        TxtTitUbic.BackColor = Color.White
    End Sub

    Private Sub MasPto_Leave(sender As Object, e As EventArgs) Handles MasPto.Leave
        MasPto.BackColor = Color.White
    End Sub

    Private Sub TxtTitCom_Leave(sender As Object, e As EventArgs) Handles TxtTitCom.Leave
        TxtTitCom.BackColor = Color.White
    End Sub

    Private Sub TxtMsgAltaVte_Leave(sender As Object, e As EventArgs) Handles TxtMsgAltaVte.Leave
        TxtMsgAltaVte.BackColor = Color.White
    End Sub

    Private Sub MasMaxCita_Leave(sender As Object, e As EventArgs) Handles MasMaxCita.Leave
        MasMaxCita.BackColor = Color.White
    End Sub

    Private Sub TxtClteWeb_Leave(sender As Object, e As EventArgs) Handles TxtClteWeb.Leave
        TxtClteWeb.BackColor = Color.White
    End Sub

    Private Sub ComImpresorasEsp_Enter(sender As Object, e As EventArgs) Handles ComImpresorasEsp.Enter
        ' Combo boxes only change colour on Enter; unlike the text boxes, no text is selected.
        ComImpresorasEsp.BackColor = Color.Khaki
    End Sub

    Private Sub ComImpresorasEsp_Leave(sender As Object, e As EventArgs) Handles ComImpresorasEsp.Leave
        ComImpresorasEsp.BackColor = Color.White
    End Sub

    Private Sub ComOrientacion_Enter(sender As Object, e As EventArgs) Handles ComOrientacion.Enter
        ComOrientacion.BackColor = Color.Khaki
    End Sub

    Private Sub ComOrientacion_Leave(sender As Object, e As EventArgs) Handles ComOrientacion.Leave
        ComOrientacion.BackColor = Color.White
    End Sub

    Private Sub ComImpresorasRep_Enter(sender As Object, e As EventArgs) Handles ComImpresorasRep.Enter
        ComImpresorasRep.BackColor = Color.Khaki
    End Sub

    Private Sub ComImpresorasRep_Leave(sender As Object, e As EventArgs) Handles ComImpresorasRep.Leave
        ComImpresorasRep.BackColor = Color.White
    End Sub

    Private Sub ComColorCategorias_Enter(sender As Object, e As EventArgs) Handles ComColorCategorias.Enter
        ComColorCategorias.BackColor = Color.Khaki
    End Sub

    Private Sub ComColorCategorias_Leave(sender As Object, e As EventArgs) Handles ComColorCategorias.Leave
        ComColorCategorias.BackColor = Color.White
    End Sub


    Private Sub ChkComentaVisita_CheckedChanged(sender As Object, e As EventArgs) Handles ChkComentaVisita.CheckedChanged
        ' The comment title is editable only while visit comments are on. BtnModif requires a
        ' title only in that case.
        TxtTitCom.Enabled = ChkComentaVisita.Checked
        LblTitCom.Enabled = ChkComentaVisita.Checked
    End Sub

    Private Sub ChkComentaVisita_Enter(sender As Object, e As EventArgs) Handles ChkComentaVisita.Enter
        ChkComentaVisita.BackColor = Color.Khaki
    End Sub

    Private Sub ChkComentaVisita_Leave(sender As Object, e As EventArgs) Handles ChkComentaVisita.Leave
        ' Checkboxes and option buttons go back to Gainsboro on Leave, not White like the text
        ' boxes.
        ChkComentaVisita.BackColor = Color.Gainsboro
    End Sub

    Private Sub ChkVistaPre_Enter(sender As Object, e As EventArgs) Handles ChkVistaPre.Enter
        ChkVistaPre.BackColor = Color.Khaki
    End Sub

    Private Sub ChkVistaPre_Leave(sender As Object, e As EventArgs) Handles ChkVistaPre.Leave
        ChkVistaPre.BackColor = Color.Gainsboro
    End Sub

    Private Sub ChkAsistEmpleados_Enter(sender As Object, e As EventArgs) Handles ChkAsistEmpleados.Enter
        ChkAsistEmpleados.BackColor = Color.Khaki
    End Sub

    Private Sub ChkAsistEmpleados_Leave(sender As Object, e As EventArgs) Handles ChkAsistEmpleados.Leave
        ChkAsistEmpleados.BackColor = Color.Gainsboro
    End Sub

    Private Sub ChkCategVtas_Enter(sender As Object, e As EventArgs) Handles ChkCategVtas.Enter
        ChkCategVtas.BackColor = Color.Khaki
    End Sub

    Private Sub ChkCategVtas_Leave(sender As Object, e As EventArgs) Handles ChkCategVtas.Leave
        ChkCategVtas.BackColor = Color.Gainsboro
    End Sub

    Private Sub ChkVariasEmpresas_Enter(sender As Object, e As EventArgs) Handles ChkVariasEmpresas.Enter
        ChkVariasEmpresas.BackColor = Color.Khaki
    End Sub

    Private Sub ChkVariasEmpresas_Leave(sender As Object, e As EventArgs) Handles ChkVariasEmpresas.Leave
        ChkVariasEmpresas.BackColor = Color.Gainsboro
    End Sub

    Private Sub ChkCitas_CheckedChanged(sender As Object, e As EventArgs) Handles ChkCitas.CheckedChanged
        ' Turning appointments off disables the limit, web-appointment and web-client fields.
        ' Their values are kept and still saved.
        LblMaxCita.Enabled = ChkCitas.Checked
        MasMaxCita.Enabled = ChkCitas.Checked
        ChkCitasWeb.Enabled = ChkCitas.Checked
        LblClteWeb.Enabled = ChkCitas.Checked
        TxtClteWeb.Enabled = ChkCitas.Checked
    End Sub

    Private Sub ChkCitas_Enter(sender As Object, e As EventArgs) Handles ChkCitas.Enter
        ChkCitas.BackColor = Color.Khaki
    End Sub

    Private Sub ChkCitas_Leave(sender As Object, e As EventArgs) Handles ChkCitas.Leave
        ChkCitas.BackColor = Color.Gainsboro
    End Sub

    Private Sub ChkCitasWeb_Enter(sender As Object, e As EventArgs) Handles ChkCitasWeb.Enter
        ChkCitasWeb.BackColor = Color.Khaki
    End Sub

    Private Sub ChkCitasWeb_Leave(sender As Object, e As EventArgs) Handles ChkCitasWeb.Leave
        ChkCitasWeb.BackColor = Color.Gainsboro
    End Sub

    Private Sub ChkEquipo_Enter(sender As Object, e As EventArgs) Handles ChkEquipo.Enter
        ChkEquipo.BackColor = Color.Khaki
    End Sub

    Private Sub ChkEquipo_Leave(sender As Object, e As EventArgs) Handles ChkEquipo.Leave
        ChkEquipo.BackColor = Color.Gainsboro
    End Sub

    Private Sub ChkCovid_Enter(sender As Object, e As EventArgs) Handles ChkCovid.Enter
        ChkCovid.BackColor = Color.Khaki
    End Sub

    Private Sub ChkCovid_Leave(sender As Object, e As EventArgs) Handles ChkCovid.Leave
        ChkCovid.BackColor = Color.Gainsboro
    End Sub

    Private Sub ChkFotoDig_CheckedChanged(sender As Object, e As EventArgs) Handles ChkFotoDig.CheckedChanged
        ' The label and button for the photo image path follow the checkbox. The button opens
        ' SirRutaImgs with GN_OpcABC = 1.
        LblFotoDig.Enabled = ChkFotoDig.Checked
        BtnFotoDig.Enabled = ChkFotoDig.Checked
    End Sub

    Private Sub ChkFotoDig_Enter(sender As Object, e As EventArgs) Handles ChkFotoDig.Enter
        ChkFotoDig.BackColor = Color.Khaki
    End Sub

    Private Sub ChkFotoDig_Leave(sender As Object, e As EventArgs) Handles ChkFotoDig.Leave
        ChkFotoDig.BackColor = Color.Gainsboro
    End Sub

    Private Sub ChkEscanId_CheckedChanged(sender As Object, e As EventArgs) Handles ChkEscanId.CheckedChanged
        ' Same as for the photo, but for the ID-scan path; its button opens SirRutaImgs with
        ' GN_OpcABC = 2.
        LblEscanId.Enabled = ChkEscanId.Checked
        BtnEscanId.Enabled = ChkEscanId.Checked
    End Sub

    Private Sub ChkEscanId_Enter(sender As Object, e As EventArgs) Handles ChkEscanId.Enter
        ChkEscanId.BackColor = Color.Khaki
    End Sub

    Private Sub ChkEscanId_Leave(sender As Object, e As EventArgs) Handles ChkEscanId.Leave
        ChkEscanId.BackColor = Color.Gainsboro
    End Sub

    Private Sub OptUsaGaf_Enter(sender As Object, e As EventArgs) Handles OptUsaGaf.Enter
        OptUsaGaf.BackColor = Color.Khaki
    End Sub

    Private Sub OptUsaGaf_Leave(sender As Object, e As EventArgs) Handles OptUsaGaf.Leave
        OptUsaGaf.BackColor = Color.Gainsboro
    End Sub

    Private Sub ChkRegRapido_Enter(sender As Object, e As EventArgs) Handles ChkRegRapido.Enter
        ChkRegRapido.BackColor = Color.Khaki
    End Sub

    Private Sub ChkRegRapido_Leave(sender As Object, e As EventArgs) Handles ChkRegRapido.Leave
        ChkRegRapido.BackColor = Color.Gainsboro
    End Sub

    Private Sub ChkImpTicket_CheckedChanged(sender As Object, e As EventArgs) Handles ChkImpTicket.CheckedChanged
        ' The special printer, orientation and preview controls are active when labels are
        ' printed, or when badges are used and tickets are printed. For example, OptUsaGaf checked
        ' and ChkImpTicket checked gives True even with OptImpEtiq off; unchecking ChkImpTicket
        ' then disables them. The same expression is repeated in OptImpEtiq_CheckedChanged, and
        ' the two copies must stay identical.
        ChkVistaPre.Enabled = OptImpEtiq.Checked Or (OptUsaGaf.Checked And ChkImpTicket.Checked)
        LblImpresorasEsp.Enabled = OptImpEtiq.Checked Or (OptUsaGaf.Checked And ChkImpTicket.Checked)
        ComImpresorasEsp.Enabled = OptImpEtiq.Checked Or (OptUsaGaf.Checked And ChkImpTicket.Checked)
        LblOrientacion.Enabled = OptImpEtiq.Checked Or (OptUsaGaf.Checked And ChkImpTicket.Checked)
        ComOrientacion.Enabled = OptImpEtiq.Checked Or (OptUsaGaf.Checked And ChkImpTicket.Checked)
        ' The starting folio can be edited only while tickets are printed, but its value is
        ' written at save either way.
        LblFolio.Enabled = ChkImpTicket.Checked
        TxtFolio.Enabled = ChkImpTicket.Checked
    End Sub

    Private Sub ChkImpTicket_Enter(sender As Object, e As EventArgs) Handles ChkImpTicket.Enter
        ChkImpTicket.BackColor = Color.Khaki
    End Sub

    Private Sub ChkImpTicket_Leave(sender As Object, e As EventArgs) Handles ChkImpTicket.Leave
        ChkImpTicket.BackColor = Color.Gainsboro
    End Sub

    Private Sub OptImpEtiq_CheckedChanged(sender As Object, e As EventArgs) Handles OptImpEtiq.CheckedChanged
        ' Exactly one group is enabled at a time: labels enable GpoEtiquetas, and anything else
        ' enables GpoGafetes.
        GpoEtiquetas.Enabled = OptImpEtiq.Checked
        GpoGafetes.Enabled = Not OptImpEtiq.Checked
        ChkVistaPre.Enabled = OptImpEtiq.Checked Or (OptUsaGaf.Checked And ChkImpTicket.Checked)
        LblImpresorasEsp.Enabled = OptImpEtiq.Checked Or (OptUsaGaf.Checked And ChkImpTicket.Checked)
        ComImpresorasEsp.Enabled = OptImpEtiq.Checked Or (OptUsaGaf.Checked And ChkImpTicket.Checked)
        LblOrientacion.Enabled = OptImpEtiq.Checked Or (OptUsaGaf.Checked And ChkImpTicket.Checked)
        ComOrientacion.Enabled = OptImpEtiq.Checked Or (OptUsaGaf.Checked And ChkImpTicket.Checked)
    End Sub

    Private Sub OptImpEtiq_Enter(sender As Object, e As EventArgs) Handles OptImpEtiq.Enter
        OptImpEtiq.BackColor = Color.Khaki
    End Sub

    Private Sub OptImpEtiq_Leave(sender As Object, e As EventArgs) Handles OptImpEtiq.Leave
        OptImpEtiq.BackColor = Color.Gainsboro
    End Sub

    Private Sub ChkCasilleros_Enter(sender As Object, e As EventArgs) Handles ChkCasilleros.Enter
        ChkCasilleros.BackColor = Color.Khaki
    End Sub

    Private Sub ChkCasilleros_Leave(sender As Object, e As EventArgs) Handles ChkCasilleros.Leave
        ChkCasilleros.BackColor = Color.Gainsboro
    End Sub

    Private Sub OptImpr1_Enter(sender As Object, e As EventArgs) Handles OptImpr1.Enter
        OptImpr1.BackColor = Color.Khaki
    End Sub

    Private Sub OptImpr1_Leave(sender As Object, e As EventArgs) Handles OptImpr1.Leave
        OptImpr1.BackColor = Color.Gainsboro
    End Sub

    Private Sub OptImpr2_Enter(sender As Object, e As EventArgs) Handles OptImpr2.Enter
        OptImpr2.BackColor = Color.Khaki
    End Sub

    Private Sub OptImpr2_Leave(sender As Object, e As EventArgs) Handles OptImpr2.Leave
        OptImpr2.BackColor = Color.Gainsboro
    End Sub

    Private Sub OptImpr3_Enter(sender As Object, e As EventArgs) Handles OptImpr3.Enter
        OptImpr3.BackColor = Color.Khaki
    End Sub

    Private Sub OptImpr3_Leave(sender As Object, e As EventArgs) Handles OptImpr3.Leave
        OptImpr3.BackColor = Color.Gainsboro
    End Sub

    Private Sub OptImpr4_Enter(sender As Object, e As EventArgs) Handles OptImpr4.Enter
        OptImpr4.BackColor = Color.Khaki
    End Sub

    Private Sub OptImpr4_Leave(sender As Object, e As EventArgs) Handles OptImpr4.Leave
        OptImpr4.BackColor = Color.Gainsboro
    End Sub

    Private Sub OptImpr5_Enter(sender As Object, e As EventArgs) Handles OptImpr5.Enter
        OptImpr5.BackColor = Color.Khaki
    End Sub

    Private Sub OptImpr5_Leave(sender As Object, e As EventArgs) Handles OptImpr5.Leave
        OptImpr5.BackColor = Color.Gainsboro
    End Sub

    Private Sub OptImpr6_Enter(sender As Object, e As EventArgs) Handles OptImpr6.Enter
        OptImpr6.BackColor = Color.Khaki
    End Sub

    Private Sub OptImpr6_Leave(sender As Object, e As EventArgs) Handles OptImpr6.Leave
        OptImpr6.BackColor = Color.Gainsboro
    End Sub

    Private Sub OptImpr7_Enter(sender As Object, e As EventArgs) Handles OptImpr7.Enter
        OptImpr7.BackColor = Color.Khaki
    End Sub

    Private Sub OptImpr7_Leave(sender As Object, e As EventArgs) Handles OptImpr7.Leave
        OptImpr7.BackColor = Color.Gainsboro
    End Sub

    Private Sub OptImpr8_Enter(sender As Object, e As EventArgs) Handles OptImpr8.Enter
        OptImpr8.BackColor = Color.Khaki
    End Sub

    Private Sub OptImpr8_Leave(sender As Object, e As EventArgs) Handles OptImpr8.Leave
        OptImpr8.BackColor = Color.Gainsboro
    End Sub

    ''' <summary>
    ''' ChkFotoEtiq's matching Enter handler appears further down the class.
    ''' </summary>
    Private Sub ChkFotoEtiq_Leave(sender As Object, e As EventArgs) Handles ChkFotoEtiq.Leave
        ChkFotoEtiq.BackColor = Color.Gainsboro
    End Sub

    Private Sub ChkExten_Enter(sender As Object, e As EventArgs) Handles ChkExten.Enter
        ChkExten.BackColor = Color.Khaki
    End Sub

    Private Sub ChkExten_Leave(sender As Object, e As EventArgs) Handles ChkExten.Leave
        ChkExten.BackColor = Color.Gainsboro
    End Sub

    Private Sub ChkFotoEtiq_Enter(sender As Object, e As EventArgs) Handles ChkFotoEtiq.Enter
        ChkFotoEtiq.BackColor = Color.Khaki
    End Sub


    '************************    LETRAS  O  NUMEROS QUE SE DESEAN TECLEAR  SE BUSCAN POR SU VALOR ASCII => KEYVALUE

    Private Sub TxtEmpresa_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtEmpresa.KeyDown

        ' Suppressing Enter stops the key from reaching the box before focus
        ' moves to the next field.
        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            TxtUsuario.Focus()
        End If

    End Sub

    Private Sub TxtUsuario_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtUsuario.KeyDown

        ' Every KeyDown handler below repeats this pattern. Enter leads from Usuario to Edificio,
        ' TitUbic, Pto, ComentaVisita, TitCom, VistaPre, ImpresorasEsp, ImpresorasRep and
        ' MsgAltaVte. From there it goes through the contractor checks, VariasEmpresas, Citas,
        ' Equipo, Covid, FotoDig and EscanId. The path then branches: the badges branch runs
        ' through AsigAutGaf, RegRapido, ImpTicket and Folio; the labels branch runs through
        ' Casilleros, a printer option, FotoEtiq and Exten. Both branches end on BtnModif.
        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            MasEdificio.Focus()
        End If

    End Sub

    Private Sub TxtClteWeb_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtClteWeb.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            ' Next stop after the web-client box is the equipment checkbox, where both appointment
            ' paths rejoin.
            ChkEquipo.Focus()
        End If

    End Sub

    Private Sub TxtMsgAltaVte_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtMsgAltaVte.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            ' The contractor checkboxes are skipped when GpoModContr is disabled, that is, below
            ' access level 99.
            If GpoModContr.Enabled Then ChkCategVtas.Focus() Else ChkVariasEmpresas.Focus()
        End If

    End Sub

    Private Sub TxtTitCom_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtTitCom.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            ' ChkVistaPre is skipped when the printing controls are disabled, and focus goes
            ' straight to the report printer.
            If ChkVistaPre.Enabled Then ChkVistaPre.Focus() Else ComImpresorasRep.Focus()
        End If

    End Sub

    Private Sub TxtTitUbic_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtTitUbic.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            ' MasPto is disabled for "M" users, so Enter jumps straight to ChkComentaVisita.
            If MasPto.Enabled Then MasPto.Focus() Else ChkComentaVisita.Focus()
        End If

    End Sub

    Private Sub ChkCasilleros_KeyDown(sender As Object, e As KeyEventArgs) Handles ChkCasilleros.KeyDown

        If e.KeyValue = Keys.Enter Then

            e.SuppressKeyPress = True
            ' Focus goes to whichever printer option is checked. If none of options 1 to 7 is
            ' checked, it goes to OptImpr8 whether or not that option is checked.
            If OptImpr1.Checked Then OptImpr1.Focus() Else If OptImpr2.Checked Then OptImpr2.Focus() Else If OptImpr3.Checked Then OptImpr3.Focus() Else If OptImpr4.Checked Then OptImpr4.Focus() Else If OptImpr5.Checked Then OptImpr5.Focus() Else If OptImpr6.Checked Then OptImpr6.Focus() Else If OptImpr7.Checked Then OptImpr7.Focus() Else OptImpr8.Focus()

        End If

    End Sub


    Private Sub ChkCategVtas_KeyDown(sender As Object, e As KeyEventArgs) Handles ChkCategVtas.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            ' ComColorCategorias is disabled while ChkCategVtas is unchecked, so focus skips both
            ' it and ChkAdicionales.
            If ComColorCategorias.Enabled Then ComColorCategorias.Focus() Else ChkAsistEmpleados.Focus()
        End If

    End Sub

    Private Sub ChkCitas_KeyDown(sender As Object, e As KeyEventArgs) Handles ChkCitas.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            ' This tests Checked rather than Enabled, because MasMaxCita's enabled state follows
            ' ChkCitas exactly.
            If ChkCitas.Checked Then MasMaxCita.Focus() Else ChkEquipo.Focus()
        End If

    End Sub

    Private Sub ChkCitasWeb_KeyDown(sender As Object, e As KeyEventArgs) Handles ChkCitasWeb.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            TxtClteWeb.Focus()
        End If

    End Sub

    Private Sub ChkComentaVisita_KeyDown(sender As Object, e As KeyEventArgs) Handles ChkComentaVisita.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            ' Three outcomes: the comment title if comments are on, otherwise the preview box if
            ' it is enabled, otherwise the report printer.
            If ChkComentaVisita.Checked Then TxtTitCom.Focus() Else If ChkVistaPre.Enabled Then ChkVistaPre.Focus() Else ComImpresorasRep.Focus()
        End If

    End Sub

    Private Sub ChkCovid_KeyDown(sender As Object, e As KeyEventArgs) Handles ChkCovid.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            ChkFotoDig.Focus()
        End If

    End Sub

    Private Sub ChkEquipo_KeyDown(sender As Object, e As KeyEventArgs) Handles ChkEquipo.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            ChkCovid.Focus()
        End If

    End Sub

    Private Sub ChkEscanId_KeyDown(sender As Object, e As KeyEventArgs) Handles ChkEscanId.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            ' The badges branch continues to ChkAsigAutGaf and the ticket settings. The labels
            ' branch continues to ChkCasilleros and the printer options.
            If OptUsaGaf.Checked Then OptUsaGaf.Focus() Else OptImpEtiq.Focus()
        End If

    End Sub

    Private Sub ChkExten_KeyDown(sender As Object, e As KeyEventArgs) Handles ChkExten.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            BtnModif.Focus()
        End If

    End Sub

    Private Sub ChkFotoDig_KeyDown(sender As Object, e As KeyEventArgs) Handles ChkFotoDig.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            ChkEscanId.Focus()
        End If

    End Sub

    Private Sub ChkAsistEmpleados_KeyDown(sender As Object, e As KeyEventArgs) Handles ChkAsistEmpleados.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            ChkVariasEmpresas.Focus()
        End If

    End Sub

    Private Sub OptImpEtiq_KeyDown(sender As Object, e As KeyEventArgs) Handles OptImpEtiq.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            ChkCasilleros.Focus()
        End If

    End Sub

    Private Sub ChkImpTicket_KeyDown(sender As Object, e As KeyEventArgs) Handles ChkImpTicket.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            ' The folio box is visited only when tickets are printed; otherwise Enter goes
            ' straight to the save button.
            If ChkImpTicket.Checked Then TxtFolio.Focus() Else BtnModif.Focus()
        End If

    End Sub

    Private Sub ChkRegRapido_KeyDown(sender As Object, e As KeyEventArgs) Handles ChkRegRapido.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            ChkImpTicket.Focus()
        End If

    End Sub

    Private Sub OptUsaGaf_KeyDown(sender As Object, e As KeyEventArgs) Handles OptUsaGaf.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            ChkAsigAutGaf.Focus()
        End If

    End Sub

    Private Sub ChkVariasEmpresas_KeyDown(sender As Object, e As KeyEventArgs) Handles ChkVariasEmpresas.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            ChkCitas.Focus()
        End If

    End Sub

    Private Sub ChkVistaPre_KeyDown(sender As Object, e As KeyEventArgs) Handles ChkVistaPre.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            ' Enter passes over ComOrientacion. That combo can be reached only with Tab or the
            ' mouse.
            ComImpresorasEsp.Focus()
        End If

    End Sub

    Private Sub ComColorCategorias_KeyDown(sender As Object, e As KeyEventArgs) Handles ComColorCategorias.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            ChkAdicionales.Focus()
        End If

    End Sub

    Private Sub ComImpresorasEsp_KeyDown(sender As Object, e As KeyEventArgs) Handles ComImpresorasEsp.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            ComImpresorasRep.Focus()
        End If

    End Sub

    Private Sub ComImpresorasRep_KeyDown(sender As Object, e As KeyEventArgs) Handles ComImpresorasRep.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            TxtMsgAltaVte.Focus()
        End If

    End Sub

    Private Sub ComOrientacion_KeyDown(sender As Object, e As KeyEventArgs) Handles ComOrientacion.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            ComImpresorasRep.Focus()
        End If

    End Sub


    Private Sub MasEdificio_KeyDown(sender As Object, e As KeyEventArgs) Handles MasEdificio.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            TxtTitUbic.Focus()
        End If

    End Sub

    Private Sub MasMaxCita_KeyDown(sender As Object, e As KeyEventArgs) Handles MasMaxCita.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            ChkCitasWeb.Focus()
        End If

    End Sub

    Private Sub MasPto_KeyDown(sender As Object, e As KeyEventArgs) Handles MasPto.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            ChkComentaVisita.Focus()
        End If

    End Sub


    Private Sub OptImpr1_KeyDown(sender As Object, e As KeyEventArgs) Handles OptImpr1.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            ' All eight printer options lead to ChkFotoEtiq in the same way.
            ChkFotoEtiq.Focus()
        End If

    End Sub

    Private Sub OptImpr2_KeyDown(sender As Object, e As KeyEventArgs) Handles OptImpr2.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            ChkFotoEtiq.Focus()
        End If

    End Sub

    Private Sub OptImpr3_KeyDown(sender As Object, e As KeyEventArgs) Handles OptImpr3.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            ChkFotoEtiq.Focus()
        End If

    End Sub

    Private Sub OptImpr4_KeyDown(sender As Object, e As KeyEventArgs) Handles OptImpr4.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            ChkFotoEtiq.Focus()
        End If

    End Sub

    Private Sub OptImpr5_KeyDown(sender As Object, e As KeyEventArgs) Handles OptImpr5.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            ChkFotoEtiq.Focus()
        End If

    End Sub

    Private Sub OptImpr6_KeyDown(sender As Object, e As KeyEventArgs) Handles OptImpr6.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            ChkFotoEtiq.Focus()
        End If

    End Sub

    Private Sub OptImpr7_KeyDown(sender As Object, e As KeyEventArgs) Handles OptImpr7.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            ChkFotoEtiq.Focus()
        End If

    End Sub

    Private Sub OptImpr8_KeyDown(sender As Object, e As KeyEventArgs) Handles OptImpr8.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            ChkFotoEtiq.Focus()
        End If

    End Sub

    Private Sub ChkFotoEtiq_KeyDown(sender As Object, e As KeyEventArgs) Handles ChkFotoEtiq.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            ChkExten.Focus()
        End If

    End Sub


    '*************************************************************
    Private Sub BtnModif_Click(sender As Object, e As EventArgs) Handles BtnModif.Click
        Dim C_Comando As String

        ' The checks run in order and stop at the first failure, which shows a message and focuses
        ' the field. Nothing is changed until every check passes. Val returns 0 for empty or
        ' non-numeric text, so a blank building number fails here.
        If Trim(TxtEmpresa.Text) = "" Then
            MsgBox("NO HA PROPORCIONADO EL NOMBRE DE LA EMPRESA, REVISE...", MsgBoxStyle.Critical, "A T E N C I Ó N")
            TxtEmpresa.Focus()
        ElseIf Trim(TxtUsuario.Text) = "" Then
            MsgBox("NO HA PROPORCIONADO LA DESCRIPCION DEL USUARIO, REVISE...", MsgBoxStyle.Critical, "A T E N C I Ó N")
            TxtUsuario.Focus()
        ElseIf Val(MasEdificio.Text) = 0 Then
            MsgBox("NO HA PROPORCIONADO EL NUMERO DEL EDIFICIO, REVISE...", MsgBoxStyle.Critical, "A T E N C I Ó N")
            MasEdificio.Focus()
        ElseIf Trim(TxtTitUbic.Text) = "" Then
            MsgBox("NO HA PROPORCIONADO EL TITULO QUE IDENTIFICA LA UBICACION, REVISE...", MsgBoxStyle.Critical, "A T E N C I Ó N")
            TxtTitUbic.Focus()
        ElseIf Val(MasPto.Text) = 0 And GC_TipoUsuario <> "M" Then
            MsgBox("NO HA PROPORCIONADO EL PUNTO DE ACCESO, REVISE...", MsgBoxStyle.Critical, "A T E N C I Ó N")
            MasPto.Focus()
        ElseIf Trim(TxtTitCom.Text) = "" And ChkComentaVisita.Checked Then
            MsgBox("NO HA PROPORCIONADO EL TITULO DEL DATO ADICIONAL, REVISE...", MsgBoxStyle.Critical, "A T E N C I Ó N")
            TxtTitCom.Focus()
        Else
            ' Globals are overwritten here, before either table is written.
            GC_Empresa = Trim(TxtEmpresa.Text)
            GC_UsuarioSirev = Trim(TxtUsuario.Text)
            GN_Edificio = Val(MasEdificio.Text)
            GC_TitUbic = Trim(TxtTitUbic.Text)
            GN_PtoEntrada = Val(MasPto.Text)
            ' A zero access point, which only "M" users can leave, is stored as 1.
            GN_PtoEntrada = IIf(GN_PtoEntrada = 0, 1, GN_PtoEntrada)
            GB_Comentarios = ChkComentaVisita.Checked
            GC_TitComentarios = Trim(TxtTitCom.Text)
            GB_VistaPrev = ChkVistaPre.Checked
            GC_ImpresoraEsp = ComImpresorasEsp.Text
            ' Vertical becomes 1 and Horizontal 2. B_Vertical is the Boolean form of this value
            ' and is written to the CtrlLapTops column.
            GN_OrientaEsp = ComOrientacion.SelectedIndex + 1
            Dim B_Vertical As Boolean = GN_OrientaEsp = 1
            GC_ImpresoraRep = ComImpresorasRep.Text
            GC_MsgAltaVte = Trim(TxtMsgAltaVte.Text)
            GB_Contratistas = ChkCategVtas.Checked
            ' Stores the list index 0 to 3 directly, matching the fallback rule used at load.
            GN_ColorCateg = ComColorCategorias.SelectedIndex
            GB_ContrAdicionales = ChkAdicionales.Checked
            GB_AsistEmpleados = ChkAsistEmpleados.Checked
            GB_VariasEmpr = ChkVariasEmpresas.Checked
            GB_ManejaCitas = ChkCitas.Checked
            ' Saved even when appointments are disabled. Val gives 0 for a blank box.
            GN_LimiteCita = Val(MasMaxCita.Text)
            GB_CitasWeb = ChkCitasWeb.Checked
            GC_ClteWeb = Trim(TxtClteWeb.Text)
            GB_ManejaEquipo = ChkEquipo.Checked
            GB_CuestionarioCovid = ChkCovid.Checked
            GB_ManejaFoto = ChkFotoDig.Checked
            GB_ManejaCred = ChkEscanId.Checked
            GB_UsaGafetes = OptUsaGaf.Checked
            GB_AsigAutGafetes = ChkAsigAutGaf.Checked
            GB_RegRapido = ChkRegRapido.Checked
            GB_ImprimeTicket = ChkImpTicket.Checked
            GB_ImpEtiq = OptImpEtiq.Checked
            ' Lockers are kept only when badges are off. For example, ChkCasilleros checked with
            ' OptUsaGaf also checked saves False, which is written as "F" to AsigGafetes.
            GB_UsaCasilleros = ChkCasilleros.Checked And Not GB_UsaGafetes
            Dim C_Casilleros As String = IIf(GB_UsaCasilleros, "T", "F")
            ' The first checked option wins, and the number is 8 when none is checked.
            If OptImpr1.Checked Then GN_NumeroImpresora = 1 Else If OptImpr2.Checked Then GN_NumeroImpresora = 2 Else If OptImpr3.Checked Then GN_NumeroImpresora = 3 Else If OptImpr4.Checked Then GN_NumeroImpresora = 4 Else If OptImpr5.Checked Then GN_NumeroImpresora = 5 Else If OptImpr6.Checked Then GN_NumeroImpresora = 6 Else If OptImpr7.Checked Then GN_NumeroImpresora = 7 Else GN_NumeroImpresora = 8
            ' True only for printer numbers 4 to 7. For example, 5 gives True, while 3 and 8 give
            ' False.
            GB_ImpresoraInyeccion = GN_NumeroImpresora > 3 And GN_NumeroImpresora < 8
            GB_ImprimeFoto = ChkFotoEtiq.Checked
            GB_ImprNombreyExt = ChkExten.Checked

            ' Many columns hold settings unrelated to their names. VersionWin gets the printer
            ' number, ImprimeColor the ticket flag, PocketFormat the labels option, TimeFoto the
            ' colour index, and RutaImagen and RutaVisitados the two printer names. Booleans are
            ' concatenated as True/False text, and string values have single quotes doubled.
            ' PassOper is the only flag written as a quoted string. With no WHERE clause, the
            ' statement sets every row of Parámetros.
            C_Comando = "UPDATE Parámetros SET Identificación=" & GB_ManejaFoto & ", Ubicación='" & Replace(GC_UsuarioSirev, "'", "''") & "', Empresa='" & Replace(GC_Empresa, "'", "''") & "', ImpEtiq=" & GB_VistaPrev & ", RutaImagen='" & Replace(GC_ImpresoraEsp, "'", "''") & "', Comenta_Visita=" & GB_Comentarios & ", PtoEntrada=" & GN_PtoEntrada & ", Varias_Empresas=" & GB_VariasEmpr & ", Tit_Ubicacion='" & Replace(GC_TitUbic, "'", "''") & "', ImprimeFoto=" & GB_ImprimeFoto & ", ManejaEquipo=" & GB_ManejaEquipo & ", VersionWin=" & GN_NumeroImpresora & ", ManejaCitas=" & GB_ManejaCitas & ", DigitaExterno=" & GB_ManejaCred & ", ImprimeColor=" & GB_ImprimeTicket & ", UsaGafetes=" & GB_UsaGafetes & ", AsigGafetes='" & C_Casilleros & "', Edita_Area=" & GB_RegRapido & ", RutaVisitados='" & Replace(GC_ImpresoraRep, "'", "''") & "', SecEscImpre='" & Replace(GC_TitComentarios, "'", "''") & "', ExtensionenGafete=" & GB_ImprNombreyExt & ", CtrlLapTops=" & B_Vertical & ", PocketFormat=" & GB_ImpEtiq & ", Asistencia=" & GB_ContrAdicionales & ", TimeFoto=" & GN_ColorCateg & ", AlinCentro=" & GB_Contratistas & ",  Edificio=" & GN_Edificio & ", CitasWeb=" & GB_CitasWeb & ", ClteWeb='" & Replace(GC_ClteWeb, "'", "''") & "', MsgAltaVte='" & Replace(GC_MsgAltaVte, "'", "''") & "', MaxEspCita=" & GN_LimiteCita & ", CuestCOVID=" & GB_CuestionarioCovid & ", AsistEmpl=" & GB_AsistEmpleados & ", PassOper='" & IIf(GB_AsigAutGafetes, "True", "False") & "'"
            ' Parámetros goes through the local connection. The folio table below uses
            ' GC_ConexRecep instead.
            Actualiza_Tabla(C_Comando, GC_ConexLocal)
            If B_FolioTicketVacio Then
                ' Val reads the folio box, which the KeyDown filter limits to digits. An empty box
                ' gives 0.
                C_Comando = "INSERT INTO ParametrosGral (Folio_Ticket) VALUES(" & Val(TxtFolio.Text) & ")"
            Else
                C_Comando = "UPDATE ParametrosGral SET Folio_Ticket=" & Val(TxtFolio.Text)
            End If
            Actualiza_Tabla(C_Comando, GC_ConexRecep)
            ' The form closes only on this path, after both writes have been issued.
            Me.Close()
        End If

    End Sub

    Private Sub TxtClteWeb_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtClteWeb.KeyPress
        Select Case e.KeyChar
            Case "a"c To "z"c, Chr(241)
                ' Lowercase a to z and Chr(241) are replaced by their UCase form. Every other key
                ' passes unchanged.
                e.KeyChar = UCase(e.KeyChar)
            Case Else
        End Select
    End Sub

    Private Sub TxtMsgAltaVte_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtMsgAltaVte.KeyPress
        Select Case e.KeyChar
            Case "a"c To "z"c, Chr(241)
                e.KeyChar = UCase(e.KeyChar)
            Case Else
        End Select
    End Sub

    Private Sub BtnFotoDig_Click(sender As Object, e As EventArgs) Handles BtnFotoDig.Click
        Dim FormRuta As New SirRutaImgs
        ' Both path buttons open the same SirRutaImgs dialog; only GN_OpcABC differs, 1 here and 2
        ' in BtnEscanId_Click. It therefore has to be set before ShowDialog.
        GN_OpcABC = 1
        FormRuta.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
        ' explicitly here.
        FormRuta.Dispose()
    End Sub

    Private Sub BtnEscanId_Click(sender As Object, e As EventArgs) Handles BtnEscanId.Click
        Dim FormRuta As New SirRutaImgs
        GN_OpcABC = 2
        FormRuta.ShowDialog()
        FormRuta.Dispose()
    End Sub

    Private Sub OptImpr1_CheckedChanged(sender As Object, e As EventArgs) Handles OptImpr1.CheckedChanged

    End Sub

    Private Sub BtnLogoFondo_Click(sender As Object, e As EventArgs) Handles BtnLogoFondo.Click
        ' Same modal show-then-dispose pattern as the path dialogs, with no global set beforehand.
        Dim FormLogo As New SirLogoFondo
        FormLogo.ShowDialog()
        FormLogo.Dispose()
    End Sub

    Private Sub TxtFolio_Enter(sender As Object, e As EventArgs) Handles TxtFolio.Enter
        TxtFolio.BackColor = Color.Khaki
        ' Like the other text boxes, the folio is highlighted and fully selected so a new number
        ' replaces the old one.
        TxtFolio.SelectAll()
    End Sub

    Private Sub TxtFolio_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtFolio.KeyDown
        ' Only Backspace, the top-row digits and the keypad digits reach the box. Enter moves to
        ' the save button. Every other key, Delete and the arrows included, is suppressed.
        Select Case e.KeyValue
            Case Keys.Back, Keys.D0 To Keys.D9, Keys.NumPad0 To Keys.NumPad9
                Exit Sub
        End Select
        Select Case e.KeyValue
            Case Keys.Enter
                e.SuppressKeyPress = True
                ' Enter is swallowed and moves focus to the save button, the last stop in the
                ' ticket branch.
                BtnModif.Focus()
            Case Else
                e.SuppressKeyPress = True
        End Select
    End Sub

    Private Sub TxtFolio_Leave(sender As Object, e As EventArgs) Handles TxtFolio.Leave
        TxtFolio.BackColor = Color.White
    End Sub

    Private Sub ChkAdicionales_Enter(sender As Object, e As EventArgs) Handles ChkAdicionales.Enter
        ChkAdicionales.BackColor = Color.Khaki
    End Sub

    Private Sub ChkAdicionales_KeyDown(sender As Object, e As KeyEventArgs) Handles ChkAdicionales.KeyDown
        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            ChkAsistEmpleados.Focus()
        End If
    End Sub

    Private Sub ChkAdicionales_Leave(sender As Object, e As EventArgs) Handles ChkAdicionales.Leave
        ChkAdicionales.BackColor = Color.Gainsboro
    End Sub

    Private Sub TxtEmpresa_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtEmpresa.KeyPress
        Select Case e.KeyChar
            ' Backspace, space, capital letters and Chr(209) leave early, unchanged. Lowercase
            ' letters are then converted to capitals, so typing "b" gives "B". Digits and
            ' punctuation also pass through, so the box is not limited to letters.
            Case ChrW(Keys.Back), " "c, "A"c To "Z"c, Chr(209)
                Exit Sub
        End Select
        Select Case e.KeyChar
            Case "a"c To "z"c, Chr(241)
                e.KeyChar = UCase(e.KeyChar)
            Case Else
        End Select
    End Sub

    Private Sub ChkCategVtas_CheckedChanged(sender As Object, e As EventArgs) Handles ChkCategVtas.CheckedChanged
        If ChkCategVtas.Checked = False Then
            ' Unchecking resets the colour to index 0 and clears ChkAdicionales, so a save then
            ' writes no colour and no additionals. Checking the box again does not restore the
            ' earlier choices.
            ComColorCategorias.SelectedIndex = 0
            ChkAdicionales.Checked = False
        End If
        ComColorCategorias.Enabled = ChkCategVtas.Checked
        ChkAdicionales.Enabled = ChkCategVtas.Checked
    End Sub

    Private Sub TxtUsuario_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtUsuario.KeyPress
        Select Case e.KeyChar
            ' Same filter as TxtEmpresa: the early exit keeps capitals, space, Backspace and
            ' Chr(209), and lowercase letters are upper-cased.
            Case ChrW(Keys.Back), " "c, "A"c To "Z"c, Chr(209)
                Exit Sub
        End Select
        Select Case e.KeyChar
            Case "a"c To "z"c, Chr(241)
                e.KeyChar = UCase(e.KeyChar)
            Case Else
        End Select
    End Sub

    Private Sub ChkAsigAutGaf_Enter(sender As Object, e As EventArgs) Handles ChkAsigAutGaf.Enter
        ChkAsigAutGaf.BackColor = Color.Khaki
    End Sub

    Private Sub ChkAsigAutGaf_KeyDown(sender As Object, e As KeyEventArgs) Handles ChkAsigAutGaf.KeyDown
        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            ' The badge auto-assignment checkbox leads on to ChkRegRapido, continuing the badges
            ' branch toward the ticket settings.
            ChkRegRapido.Focus()
        End If
    End Sub

    Private Sub ChkAsigAutGaf_Leave(sender As Object, e As EventArgs) Handles ChkAsigAutGaf.Leave
        ChkAsigAutGaf.BackColor = Color.Gainsboro
    End Sub

End Class

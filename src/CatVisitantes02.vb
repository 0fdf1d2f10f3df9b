''' <summary>
''' Adds a visitor. From the registration window (LblVieneDe "R", GN_OpcABC = 1) the name typed
''' there comes in GA_DatosGral(0) and stays fixed. Saving leaves GN_OpcABC = 99 and in
''' GA_DatosGral(1) to (4) the key, status, company and category; cancel leaves GN_OpcABC as it was.
''' </summary>
Public Class CatVisitantes02
    Private Sub CatVisitantes02_Load(sender As Object, e As EventArgs) Handles Me.Load
        Icon = Sirev_Ini.Icon

        TxtNombre.Text = GA_DatosGral(0)
        TxtNombre.Enabled = LblVieneDe.Text <> "R"

        LblMsgAlta.Text = Trim(GC_MsgAltaVte)
        LblMsgAlta.Visible = LblMsgAlta.Text <> ""

        ' The index plus one is the category saved, in the order TxtVisitado_Enter names them.
        ComCateg.Items.Add("CONTRATISTA")
        ComCateg.Items.Add("TRANSPORTISTA")
        ComCateg.Items.Add("PROVEEDOR")
        ComCateg.Items.Add("VISITANTE")
        ComCateg.SelectedIndex = 3

        If Not GB_Contratistas Then
            GpoCateg.Visible = False
            ClientSize = New Size(ClientSize.Width, GpoCateg.Top)
        End If
    End Sub

    Private Sub BtnAceptar_Click(sender As Object, e As EventArgs) Handles BtnAceptar.Click
        Dim LN_CveVisitante As Long
        Dim LN_Categ As Integer = ComCateg.SelectedIndex + 1
        Dim LC_Empresa As String = Trim(TxtEmpresa.Text)

        If LC_Empresa = "" Then
            MsgBox("NO HA PROPORCIONADO LA EMPRESA DEL VISITANTE, REVISE...", MsgBoxStyle.Critical, "A T E N C I Ó N")
            TxtEmpresa.Focus()
            Exit Sub
        End If

        ' With GN_RegistroGral at 0 the key is 1 and no query is made; otherwise the key is one
        ' above the current maximum.
        If GN_RegistroGral = 0 Then
            LN_CveVisitante = 1
        Else
            GL_LectorGral1 = Lee_Registros("SELECT Max(CveVisitante) FROM Visitantes", GC_ConexRecep)
            LN_CveVisitante = GL_LectorGral1(0) + 1
            GL_LectorGral1.Close()
        End If

        ' Only contractors and carriers (categories 1 and 2) have a validity period, and the exam
        ' and training dates count only when marked.
        Actualiza_Tabla("INSERT INTO Visitantes ( CveVisitante, NomVisitante, Empresa, Status, CategVisitante, FchaIniVigencia, FchaFinVigencia, " &
                        "SwExamen, FecExamen, SwCapacitacion, FecCapacitacion ) VALUES ( ?, ?, ?, 'NORMAL', ?, ?, ?, ?, ?, ?, ? )", GC_ConexRecep,
                        LN_CveVisitante, Trim(TxtNombre.Text), LC_Empresa, LN_Categ,
                        IIf(LN_Categ < 3, DTP_Ini.Value.Date, DBNull.Value), IIf(LN_Categ < 3, DTP_Fin.Value.Date, DBNull.Value),
                        ChkExamen.Checked, IIf(ChkExamen.Checked, DTP_Examen.Value.Date, DBNull.Value),
                        ChkCapacitacion.Checked, IIf(ChkCapacitacion.Checked, DTP_Capacitacion.Value.Date, DBNull.Value))

        GN_OpcABC = 99
        GA_DatosGral(1) = LN_CveVisitante
        GA_DatosGral(2) = "NORMAL"
        GA_DatosGral(3) = LC_Empresa
        GA_DatosGral(4) = LN_Categ
        Close()
    End Sub

    Private Sub BtnCancelar_Click(sender As Object, e As EventArgs) Handles BtnCancelar.Click
        Close()
    End Sub

    Private Sub TxtEmpresa_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtEmpresa.KeyDown
        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            If GB_Contratistas Then
                ComCateg.Focus()
            Else
                BtnAceptar.Focus()
            End If
        End If
    End Sub
End Class

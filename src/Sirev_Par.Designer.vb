<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sirev_Par
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolSirev = New System.Windows.Forms.ToolTip(Me.components)
        Me.TxtMsgAltaVte = New System.Windows.Forms.TextBox()
        Me.LblMsgAltaVte = New System.Windows.Forms.Label()
        Me.OptImpr4 = New System.Windows.Forms.RadioButton()
        Me.OptImpr3 = New System.Windows.Forms.RadioButton()
        Me.OptImpr2 = New System.Windows.Forms.RadioButton()
        Me.OptImpr1 = New System.Windows.Forms.RadioButton()
        Me.OptImpr8 = New System.Windows.Forms.RadioButton()
        Me.OptImpr7 = New System.Windows.Forms.RadioButton()
        Me.OptImpr6 = New System.Windows.Forms.RadioButton()
        Me.OptImpr5 = New System.Windows.Forms.RadioButton()
        Me.ChkAdicionales = New System.Windows.Forms.CheckBox()
        Me.TxtEmpresa = New System.Windows.Forms.TextBox()
        Me.LblVisitante = New System.Windows.Forms.Label()
        Me.TxtUsuario = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GpoEquipos = New System.Windows.Forms.GroupBox()
        Me.BtnLogoFondo = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.MasPto = New System.Windows.Forms.MaskedTextBox()
        Me.ComImpresorasRep = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ComOrientacion = New System.Windows.Forms.ComboBox()
        Me.LblOrientacion = New System.Windows.Forms.Label()
        Me.LblImpresorasEsp = New System.Windows.Forms.Label()
        Me.ComImpresorasEsp = New System.Windows.Forms.ComboBox()
        Me.ChkVistaPre = New System.Windows.Forms.CheckBox()
        Me.ChkComentaVisita = New System.Windows.Forms.CheckBox()
        Me.TxtTitCom = New System.Windows.Forms.TextBox()
        Me.LblTitCom = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LblPto = New System.Windows.Forms.Label()
        Me.TxtTitUbic = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtFV = New System.Windows.Forms.TextBox()
        Me.LblVer = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.MasMaxCita = New System.Windows.Forms.MaskedTextBox()
        Me.ChkCovid = New System.Windows.Forms.CheckBox()
        Me.ChkEquipo = New System.Windows.Forms.CheckBox()
        Me.ChkCitasWeb = New System.Windows.Forms.CheckBox()
        Me.ChkCitas = New System.Windows.Forms.CheckBox()
        Me.ChkVariasEmpresas = New System.Windows.Forms.CheckBox()
        Me.LblMaxCita = New System.Windows.Forms.Label()
        Me.TxtClteWeb = New System.Windows.Forms.TextBox()
        Me.LblClteWeb = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.BtnEscanId = New System.Windows.Forms.Button()
        Me.BtnFotoDig = New System.Windows.Forms.Button()
        Me.LblEscanId = New System.Windows.Forms.Label()
        Me.LblFotoDig = New System.Windows.Forms.Label()
        Me.ChkEscanId = New System.Windows.Forms.CheckBox()
        Me.ChkFotoDig = New System.Windows.Forms.CheckBox()
        Me.GpoGafetes = New System.Windows.Forms.GroupBox()
        Me.ChkAsigAutGaf = New System.Windows.Forms.CheckBox()
        Me.TxtFolio = New System.Windows.Forms.TextBox()
        Me.LblFolio = New System.Windows.Forms.Label()
        Me.ChkImpTicket = New System.Windows.Forms.CheckBox()
        Me.ChkRegRapido = New System.Windows.Forms.CheckBox()
        Me.OptUsaGaf = New System.Windows.Forms.RadioButton()
        Me.GpoEtiquetas = New System.Windows.Forms.GroupBox()
        Me.ChkExten = New System.Windows.Forms.CheckBox()
        Me.ChkFotoEtiq = New System.Windows.Forms.CheckBox()
        Me.ChkCasilleros = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.OptImpEtiq = New System.Windows.Forms.RadioButton()
        Me.GpoModContr = New System.Windows.Forms.GroupBox()
        Me.ChkAsistEmpleados = New System.Windows.Forms.CheckBox()
        Me.ComColorCategorias = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ChkCategVtas = New System.Windows.Forms.CheckBox()
        Me.BtnModif = New System.Windows.Forms.Button()
        Me.BtnCancelar = New System.Windows.Forms.Button()
        Me.MasEdificio = New System.Windows.Forms.MaskedTextBox()
        Me.GpoEquipos.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GpoGafetes.SuspendLayout()
        Me.GpoEtiquetas.SuspendLayout()
        Me.GpoModContr.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolSirev
        '
        Me.ToolSirev.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        '
        'TxtMsgAltaVte
        '
        Me.TxtMsgAltaVte.BackColor = System.Drawing.Color.White
        Me.TxtMsgAltaVte.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMsgAltaVte.Location = New System.Drawing.Point(15, 390)
        Me.TxtMsgAltaVte.MaxLength = 100
        Me.TxtMsgAltaVte.Multiline = True
        Me.TxtMsgAltaVte.Name = "TxtMsgAltaVte"
        Me.TxtMsgAltaVte.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtMsgAltaVte.Size = New System.Drawing.Size(350, 35)
        Me.TxtMsgAltaVte.TabIndex = 12
        Me.ToolSirev.SetToolTip(Me.TxtMsgAltaVte, " Ejemplo: ENTREGAR FOLLETO CON MEDIDAS DE SEGURIDAD ")
        '
        'LblMsgAltaVte
        '
        Me.LblMsgAltaVte.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMsgAltaVte.ForeColor = System.Drawing.Color.Black
        Me.LblMsgAltaVte.Location = New System.Drawing.Point(21, 374)
        Me.LblMsgAltaVte.Name = "LblMsgAltaVte"
        Me.LblMsgAltaVte.Size = New System.Drawing.Size(336, 21)
        Me.LblMsgAltaVte.TabIndex = 56
        Me.LblMsgAltaVte.Text = "Mensaje a mostrar cuando se Registre un nuevo Visitante:"
        Me.ToolSirev.SetToolTip(Me.LblMsgAltaVte, " Si se deja vacio, no presenta nada ")
        '
        'OptImpr4
        '
        Me.OptImpr4.AutoSize = True
        Me.OptImpr4.BackColor = System.Drawing.Color.Transparent
        Me.OptImpr4.Enabled = False
        Me.OptImpr4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptImpr4.ForeColor = System.Drawing.Color.Black
        Me.OptImpr4.Location = New System.Drawing.Point(18, 125)
        Me.OptImpr4.Name = "OptImpr4"
        Me.OptImpr4.Size = New System.Drawing.Size(144, 18)
        Me.OptImpr4.TabIndex = 43
        Me.OptImpr4.TabStop = True
        Me.OptImpr4.Text = "2 ¼ x 4 "" Horizontal - B"
        Me.ToolSirev.SetToolTip(Me.OptImpr4, " Para impresoras Dymo o similares, Etiquetas:(30857)(30364)(99014) ")
        Me.OptImpr4.UseVisualStyleBackColor = False
        '
        'OptImpr3
        '
        Me.OptImpr3.AutoSize = True
        Me.OptImpr3.BackColor = System.Drawing.Color.Transparent
        Me.OptImpr3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptImpr3.ForeColor = System.Drawing.Color.Black
        Me.OptImpr3.Location = New System.Drawing.Point(18, 101)
        Me.OptImpr3.Name = "OptImpr3"
        Me.OptImpr3.Size = New System.Drawing.Size(145, 18)
        Me.OptImpr3.TabIndex = 42
        Me.OptImpr3.TabStop = True
        Me.OptImpr3.Text = "2 ¼ x 4 "" Horizontal - A"
        Me.ToolSirev.SetToolTip(Me.OptImpr3, " Para impresoras Dymo o similares, Etiquetas:(30857)(30364)(99014) ")
        Me.OptImpr3.UseVisualStyleBackColor = False
        '
        'OptImpr2
        '
        Me.OptImpr2.AutoSize = True
        Me.OptImpr2.BackColor = System.Drawing.Color.Transparent
        Me.OptImpr2.Enabled = False
        Me.OptImpr2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptImpr2.ForeColor = System.Drawing.Color.Black
        Me.OptImpr2.Location = New System.Drawing.Point(18, 77)
        Me.OptImpr2.Name = "OptImpr2"
        Me.OptImpr2.Size = New System.Drawing.Size(101, 18)
        Me.OptImpr2.TabIndex = 41
        Me.OptImpr2.TabStop = True
        Me.OptImpr2.Text = "2 x 3 "" Vertical"
        Me.ToolSirev.SetToolTip(Me.OptImpr2, " Para impresoras Zebra o similares ")
        Me.OptImpr2.UseVisualStyleBackColor = False
        '
        'OptImpr1
        '
        Me.OptImpr1.AutoSize = True
        Me.OptImpr1.BackColor = System.Drawing.Color.Transparent
        Me.OptImpr1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptImpr1.ForeColor = System.Drawing.Color.Black
        Me.OptImpr1.Location = New System.Drawing.Point(18, 53)
        Me.OptImpr1.Name = "OptImpr1"
        Me.OptImpr1.Size = New System.Drawing.Size(115, 18)
        Me.OptImpr1.TabIndex = 40
        Me.OptImpr1.TabStop = True
        Me.OptImpr1.Text = "2 x 3 "" Horizontal"
        Me.ToolSirev.SetToolTip(Me.OptImpr1, " Para impresoras Zebra o similares ")
        Me.OptImpr1.UseVisualStyleBackColor = False
        '
        'OptImpr8
        '
        Me.OptImpr8.AutoSize = True
        Me.OptImpr8.BackColor = System.Drawing.Color.Transparent
        Me.OptImpr8.Enabled = False
        Me.OptImpr8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptImpr8.ForeColor = System.Drawing.Color.Black
        Me.OptImpr8.Location = New System.Drawing.Point(176, 125)
        Me.OptImpr8.Name = "OptImpr8"
        Me.OptImpr8.Size = New System.Drawing.Size(212, 18)
        Me.OptImpr8.TabIndex = 47
        Me.OptImpr8.TabStop = True
        Me.OptImpr8.Text = "2 ¼  x 3 ½ "" Horizontal Centrada - B"
        Me.ToolSirev.SetToolTip(Me.OptImpr8, " Planilla de 4 x 6 "" con 2 Etiquetas. Para impresoras Brother DCP-T500W y simil" &
        "ares ")
        Me.OptImpr8.UseVisualStyleBackColor = False
        '
        'OptImpr7
        '
        Me.OptImpr7.AutoSize = True
        Me.OptImpr7.BackColor = System.Drawing.Color.Transparent
        Me.OptImpr7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptImpr7.ForeColor = System.Drawing.Color.Black
        Me.OptImpr7.Location = New System.Drawing.Point(176, 101)
        Me.OptImpr7.Name = "OptImpr7"
        Me.OptImpr7.Size = New System.Drawing.Size(213, 18)
        Me.OptImpr7.TabIndex = 46
        Me.OptImpr7.TabStop = True
        Me.OptImpr7.Text = "2 ¼  x 3 ½ "" Horizontal Centrada - A"
        Me.ToolSirev.SetToolTip(Me.OptImpr7, " Planilla de 4 x 6 "" con 2 Etiquetas. Para impresoras Epson L1110, L3110, Canon " &
        "PIXMA y similares ")
        Me.OptImpr7.UseVisualStyleBackColor = False
        '
        'OptImpr6
        '
        Me.OptImpr6.AutoSize = True
        Me.OptImpr6.BackColor = System.Drawing.Color.Transparent
        Me.OptImpr6.Enabled = False
        Me.OptImpr6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptImpr6.ForeColor = System.Drawing.Color.Black
        Me.OptImpr6.Location = New System.Drawing.Point(176, 77)
        Me.OptImpr6.Name = "OptImpr6"
        Me.OptImpr6.Size = New System.Drawing.Size(182, 18)
        Me.OptImpr6.TabIndex = 45
        Me.OptImpr6.TabStop = True
        Me.OptImpr6.Text = "2 ¼  x 3 ½ "" Vertical Izquierda"
        Me.ToolSirev.SetToolTip(Me.OptImpr6, " Planilla de 4 x 6 "" con 2 Etiquetas. Para impresoras HP 8000 y similares ")
        Me.OptImpr6.UseVisualStyleBackColor = False
        '
        'OptImpr5
        '
        Me.OptImpr5.AutoSize = True
        Me.OptImpr5.BackColor = System.Drawing.Color.Transparent
        Me.OptImpr5.Checked = True
        Me.OptImpr5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptImpr5.ForeColor = System.Drawing.Color.Black
        Me.OptImpr5.Location = New System.Drawing.Point(176, 53)
        Me.OptImpr5.Name = "OptImpr5"
        Me.OptImpr5.Size = New System.Drawing.Size(196, 18)
        Me.OptImpr5.TabIndex = 44
        Me.OptImpr5.TabStop = True
        Me.OptImpr5.Text = "2 ¼  x 3 ½ "" Horizontal Izquierda"
        Me.ToolSirev.SetToolTip(Me.OptImpr5, " Planilla de 4 x 6 "" con 2 Etiquetas. Para impresoras Epson L120, L310 y simila" &
        "res ")
        Me.OptImpr5.UseVisualStyleBackColor = False
        '
        'ChkAdicionales
        '
        Me.ChkAdicionales.Enabled = False
        Me.ChkAdicionales.ForeColor = System.Drawing.Color.Black
        Me.ChkAdicionales.Location = New System.Drawing.Point(34, 104)
        Me.ChkAdicionales.Name = "ChkAdicionales"
        Me.ChkAdicionales.Size = New System.Drawing.Size(330, 32)
        Me.ChkAdicionales.TabIndex = 17
        Me.ChkAdicionales.Text = "Registrar datos adicionales:  No. de Seguro Social, Puesto y Razón Social del Cont" &
    "ratistas o Transportistas"
        Me.ToolSirev.SetToolTip(Me.ChkAdicionales, " Si marca esta Casilla, se le solicitaran estos datos al registrar a los Contratistas " &
        "y Transportistas ")
        Me.ChkAdicionales.UseVisualStyleBackColor = True
        '
        'TxtEmpresa
        '
        Me.TxtEmpresa.BackColor = System.Drawing.Color.White
        Me.TxtEmpresa.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtEmpresa.Location = New System.Drawing.Point(166, 7)
        Me.TxtEmpresa.MaxLength = 50
        Me.TxtEmpresa.Name = "TxtEmpresa"
        Me.TxtEmpresa.Size = New System.Drawing.Size(305, 20)
        Me.TxtEmpresa.TabIndex = 0
        '
        'LblVisitante
        '
        Me.LblVisitante.AutoSize = True
        Me.LblVisitante.BackColor = System.Drawing.Color.Transparent
        Me.LblVisitante.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblVisitante.ForeColor = System.Drawing.Color.White
        Me.LblVisitante.Location = New System.Drawing.Point(20, 10)
        Me.LblVisitante.Name = "LblVisitante"
        Me.LblVisitante.Size = New System.Drawing.Size(135, 14)
        Me.LblVisitante.TabIndex = 45
        Me.LblVisitante.Text = "Nombre de la Empresa:"
        '
        'TxtUsuario
        '
        Me.TxtUsuario.BackColor = System.Drawing.Color.White
        Me.TxtUsuario.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtUsuario.Location = New System.Drawing.Point(166, 43)
        Me.TxtUsuario.MaxLength = 50
        Me.TxtUsuario.Name = "TxtUsuario"
        Me.TxtUsuario.Size = New System.Drawing.Size(305, 20)
        Me.TxtUsuario.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(20, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(140, 14)
        Me.Label1.TabIndex = 47
        Me.Label1.Text = "Descripción del Usuario:"
        '
        'GpoEquipos
        '
        Me.GpoEquipos.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GpoEquipos.Controls.Add(Me.BtnLogoFondo)
        Me.GpoEquipos.Controls.Add(Me.Label3)
        Me.GpoEquipos.Controls.Add(Me.MasPto)
        Me.GpoEquipos.Controls.Add(Me.ComImpresorasRep)
        Me.GpoEquipos.Controls.Add(Me.Label11)
        Me.GpoEquipos.Controls.Add(Me.ComOrientacion)
        Me.GpoEquipos.Controls.Add(Me.LblOrientacion)
        Me.GpoEquipos.Controls.Add(Me.LblImpresorasEsp)
        Me.GpoEquipos.Controls.Add(Me.ComImpresorasEsp)
        Me.GpoEquipos.Controls.Add(Me.ChkVistaPre)
        Me.GpoEquipos.Controls.Add(Me.ChkComentaVisita)
        Me.GpoEquipos.Controls.Add(Me.TxtMsgAltaVte)
        Me.GpoEquipos.Controls.Add(Me.LblMsgAltaVte)
        Me.GpoEquipos.Controls.Add(Me.TxtTitCom)
        Me.GpoEquipos.Controls.Add(Me.LblTitCom)
        Me.GpoEquipos.Controls.Add(Me.Label6)
        Me.GpoEquipos.Controls.Add(Me.LblPto)
        Me.GpoEquipos.Controls.Add(Me.TxtTitUbic)
        Me.GpoEquipos.Controls.Add(Me.Label4)
        Me.GpoEquipos.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GpoEquipos.ForeColor = System.Drawing.Color.Blue
        Me.GpoEquipos.Location = New System.Drawing.Point(20, 83)
        Me.GpoEquipos.Name = "GpoEquipos"
        Me.GpoEquipos.Size = New System.Drawing.Size(380, 473)
        Me.GpoEquipos.TabIndex = 4
        Me.GpoEquipos.TabStop = False
        Me.GpoEquipos.Text = " VARIOS: "
        '
        'BtnLogoFondo
        '
        Me.BtnLogoFondo.AutoSize = True
        Me.BtnLogoFondo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnLogoFondo.Image = My.Resources.Resources.CarpetaAlmacenamiento_T
        Me.BtnLogoFondo.Location = New System.Drawing.Point(341, 442)
        Me.BtnLogoFondo.Name = "BtnLogoFondo"
        Me.BtnLogoFondo.Size = New System.Drawing.Size(24, 24)
        Me.BtnLogoFondo.TabIndex = 13
        Me.BtnLogoFondo.TabStop = False
        Me.BtnLogoFondo.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(12, 445)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(318, 14)
        Me.Label3.TabIndex = 57
        Me.Label3.Text = "Cambiar Logo de la Empresa y / o Fondo de las pantallas:"
        '
        'MasPto
        '
        Me.MasPto.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MasPto.Location = New System.Drawing.Point(340, 82)
        Me.MasPto.Mask = "##"
        Me.MasPto.Name = "MasPto"
        Me.MasPto.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MasPto.Size = New System.Drawing.Size(25, 20)
        Me.MasPto.TabIndex = 6
        Me.MasPto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ComImpresorasRep
        '
        Me.ComImpresorasRep.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComImpresorasRep.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComImpresorasRep.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComImpresorasRep.FormattingEnabled = True
        Me.ComImpresorasRep.Location = New System.Drawing.Point(15, 330)
        Me.ComImpresorasRep.Name = "ComImpresorasRep"
        Me.ComImpresorasRep.Size = New System.Drawing.Size(350, 22)
        Me.ComImpresorasRep.TabIndex = 11
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(43, 313)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(292, 14)
        Me.Label11.TabIndex = 55
        Me.Label11.Text = "Seleccione la Impresora para Reportes y Consultas:"
        '
        'ComOrientacion
        '
        Me.ComOrientacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComOrientacion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComOrientacion.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComOrientacion.FormattingEnabled = True
        Me.ComOrientacion.Location = New System.Drawing.Point(258, 500)
        Me.ComOrientacion.Name = "ComOrientacion"
        Me.ComOrientacion.Size = New System.Drawing.Size(107, 22)
        Me.ComOrientacion.TabIndex = 11
        Me.ComOrientacion.Visible = False
        '
        'LblOrientacion
        '
        Me.LblOrientacion.AutoSize = True
        Me.LblOrientacion.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblOrientacion.ForeColor = System.Drawing.Color.Black
        Me.LblOrientacion.Location = New System.Drawing.Point(72, 500)
        Me.LblOrientacion.Name = "LblOrientacion"
        Me.LblOrientacion.Size = New System.Drawing.Size(180, 14)
        Me.LblOrientacion.TabIndex = 54
        Me.LblOrientacion.Text = "Orientación de Etiqueta / Ticket:"
        Me.LblOrientacion.Visible = False
        '
        'LblImpresorasEsp
        '
        Me.LblImpresorasEsp.AutoSize = True
        Me.LblImpresorasEsp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblImpresorasEsp.ForeColor = System.Drawing.Color.Black
        Me.LblImpresorasEsp.Location = New System.Drawing.Point(52, 244)
        Me.LblImpresorasEsp.Name = "LblImpresorasEsp"
        Me.LblImpresorasEsp.Size = New System.Drawing.Size(260, 14)
        Me.LblImpresorasEsp.TabIndex = 53
        Me.LblImpresorasEsp.Text = "Seleccione la Impresora para Etiqueta / Ticket:"
        '
        'ComImpresorasEsp
        '
        Me.ComImpresorasEsp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComImpresorasEsp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComImpresorasEsp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComImpresorasEsp.FormattingEnabled = True
        Me.ComImpresorasEsp.Location = New System.Drawing.Point(15, 260)
        Me.ComImpresorasEsp.Name = "ComImpresorasEsp"
        Me.ComImpresorasEsp.Size = New System.Drawing.Size(350, 22)
        Me.ComImpresorasEsp.TabIndex = 10
        '
        'ChkVistaPre
        '
        Me.ChkVistaPre.AutoSize = True
        Me.ChkVistaPre.ForeColor = System.Drawing.Color.Black
        Me.ChkVistaPre.Location = New System.Drawing.Point(15, 213)
        Me.ChkVistaPre.Name = "ChkVistaPre"
        Me.ChkVistaPre.Size = New System.Drawing.Size(325, 18)
        Me.ChkVistaPre.TabIndex = 9
        Me.ChkVistaPre.Text = "Mostrar Vista Previa en Impresión de Etiqueta / Ticket:"
        Me.ChkVistaPre.UseVisualStyleBackColor = True
        '
        'ChkComentaVisita
        '
        Me.ChkComentaVisita.AutoSize = True
        Me.ChkComentaVisita.ForeColor = System.Drawing.Color.Black
        Me.ChkComentaVisita.Location = New System.Drawing.Point(15, 127)
        Me.ChkComentaVisita.Name = "ChkComentaVisita"
        Me.ChkComentaVisita.Size = New System.Drawing.Size(269, 18)
        Me.ChkComentaVisita.TabIndex = 7
        Me.ChkComentaVisita.Text = "Solicitar dato adicional en Registro de Visita:"
        Me.ChkComentaVisita.UseVisualStyleBackColor = True
        '
        'TxtTitCom
        '
        Me.TxtTitCom.BackColor = System.Drawing.Color.White
        Me.TxtTitCom.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTitCom.Location = New System.Drawing.Point(275, 170)
        Me.TxtTitCom.MaxLength = 15
        Me.TxtTitCom.Name = "TxtTitCom"
        Me.TxtTitCom.Size = New System.Drawing.Size(90, 20)
        Me.TxtTitCom.TabIndex = 8
        '
        'LblTitCom
        '
        Me.LblTitCom.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitCom.ForeColor = System.Drawing.Color.Black
        Me.LblTitCom.Location = New System.Drawing.Point(12, 164)
        Me.LblTitCom.Name = "LblTitCom"
        Me.LblTitCom.Size = New System.Drawing.Size(254, 31)
        Me.LblTitCom.TabIndex = 52
        Me.LblTitCom.Text = "Titulo que identifica el dato adicional a pedir " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  ejemplo: Comentarios, Observaciones" &
    ", etc.:"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(12, 477)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(300, 31)
        Me.Label6.TabIndex = 51
        Me.Label6.Text = "Tiempo máximo razonable, que se espera que los " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            Visitantes esten en la sala de" &
    " espera (minutos):"
        Me.Label6.Visible = False
        '
        'LblPto
        '
        Me.LblPto.AutoSize = True
        Me.LblPto.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPto.ForeColor = System.Drawing.Color.Black
        Me.LblPto.Location = New System.Drawing.Point(12, 85)
        Me.LblPto.Name = "LblPto"
        Me.LblPto.Size = New System.Drawing.Size(307, 14)
        Me.LblPto.TabIndex = 50
        Me.LblPto.Text = "Identificación del Punto de Acceso de Visitas, Número:"
        '
        'TxtTitUbic
        '
        Me.TxtTitUbic.BackColor = System.Drawing.Color.White
        Me.TxtTitUbic.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTitUbic.Location = New System.Drawing.Point(275, 36)
        Me.TxtTitUbic.MaxLength = 10
        Me.TxtTitUbic.Name = "TxtTitUbic"
        Me.TxtTitUbic.Size = New System.Drawing.Size(90, 20)
        Me.TxtTitUbic.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(12, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(249, 31)
        Me.Label4.TabIndex = 49
        Me.Label4.Text = "Titulo que identifica las ubicaciones a visitar " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              ejemplo: Oficina, " &
    "Area, Zona, etc.:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(686, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(113, 14)
        Me.Label2.TabIndex = 48
        Me.Label2.Text = "Número de Edificio:"
        '
        'TxtFV
        '
        Me.TxtFV.BackColor = System.Drawing.Color.White
        Me.TxtFV.Enabled = False
        Me.TxtFV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFV.Location = New System.Drawing.Point(745, 7)
        Me.TxtFV.MaxLength = 10
        Me.TxtFV.Name = "TxtFV"
        Me.TxtFV.Size = New System.Drawing.Size(81, 20)
        Me.TxtFV.TabIndex = 1
        '
        'LblVer
        '
        Me.LblVer.BackColor = System.Drawing.Color.Transparent
        Me.LblVer.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblVer.ForeColor = System.Drawing.Color.White
        Me.LblVer.Location = New System.Drawing.Point(651, 10)
        Me.LblVer.Name = "LblVer"
        Me.LblVer.Size = New System.Drawing.Size(88, 14)
        Me.LblVer.TabIndex = 46
        Me.LblVer.Text = "Ver 12.X F.V.:"
        Me.LblVer.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.MasMaxCita)
        Me.GroupBox1.Controls.Add(Me.ChkCovid)
        Me.GroupBox1.Controls.Add(Me.ChkEquipo)
        Me.GroupBox1.Controls.Add(Me.ChkCitasWeb)
        Me.GroupBox1.Controls.Add(Me.ChkCitas)
        Me.GroupBox1.Controls.Add(Me.ChkVariasEmpresas)
        Me.GroupBox1.Controls.Add(Me.LblMaxCita)
        Me.GroupBox1.Controls.Add(Me.TxtClteWeb)
        Me.GroupBox1.Controls.Add(Me.LblClteWeb)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Location = New System.Drawing.Point(423, 83)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(403, 213)
        Me.GroupBox1.TabIndex = 19
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " PROCESOS OPCIONALES"
        '
        'MasMaxCita
        '
        Me.MasMaxCita.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MasMaxCita.Location = New System.Drawing.Point(357, 75)
        Me.MasMaxCita.Mask = "####"
        Me.MasMaxCita.Name = "MasMaxCita"
        Me.MasMaxCita.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MasMaxCita.Size = New System.Drawing.Size(31, 20)
        Me.MasMaxCita.TabIndex = 22
        Me.MasMaxCita.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ChkCovid
        '
        Me.ChkCovid.AutoSize = True
        Me.ChkCovid.ForeColor = System.Drawing.Color.Black
        Me.ChkCovid.Location = New System.Drawing.Point(15, 183)
        Me.ChkCovid.Name = "ChkCovid"
        Me.ChkCovid.Size = New System.Drawing.Size(297, 18)
        Me.ChkCovid.TabIndex = 26
        Me.ChkCovid.Text = "Emite cuestionario para detectar sintomas COVID"
        Me.ChkCovid.UseVisualStyleBackColor = True
        '
        'ChkEquipo
        '
        Me.ChkEquipo.AutoSize = True
        Me.ChkEquipo.ForeColor = System.Drawing.Color.Black
        Me.ChkEquipo.Location = New System.Drawing.Point(15, 159)
        Me.ChkEquipo.Name = "ChkEquipo"
        Me.ChkEquipo.Size = New System.Drawing.Size(369, 18)
        Me.ChkEquipo.TabIndex = 25
        Me.ChkEquipo.Text = "Controla los Equipos / Herramientas propios de los Visitantes:"
        Me.ChkEquipo.UseVisualStyleBackColor = True
        '
        'ChkCitasWeb
        '
        Me.ChkCitasWeb.AutoSize = True
        Me.ChkCitasWeb.ForeColor = System.Drawing.Color.Black
        Me.ChkCitasWeb.Location = New System.Drawing.Point(35, 102)
        Me.ChkCitasWeb.Name = "ChkCitasWeb"
        Me.ChkCitasWeb.Size = New System.Drawing.Size(330, 18)
        Me.ChkCitasWeb.TabIndex = 23
        Me.ChkCitasWeb.Text = "Descarga Citas Registradas via Web (Requiere Internet)"
        Me.ChkCitasWeb.UseVisualStyleBackColor = True
        '
        'ChkCitas
        '
        Me.ChkCitas.AutoSize = True
        Me.ChkCitas.ForeColor = System.Drawing.Color.Black
        Me.ChkCitas.Location = New System.Drawing.Point(15, 54)
        Me.ChkCitas.Name = "ChkCitas"
        Me.ChkCitas.Size = New System.Drawing.Size(320, 18)
        Me.ChkCitas.TabIndex = 21
        Me.ChkCitas.Text = "Activa y gestiona el Registro previo de Visitas (Citas):"
        Me.ChkCitas.UseVisualStyleBackColor = True
        '
        'ChkVariasEmpresas
        '
        Me.ChkVariasEmpresas.AutoSize = True
        Me.ChkVariasEmpresas.ForeColor = System.Drawing.Color.Black
        Me.ChkVariasEmpresas.Location = New System.Drawing.Point(15, 19)
        Me.ChkVariasEmpresas.Name = "ChkVariasEmpresas"
        Me.ChkVariasEmpresas.Size = New System.Drawing.Size(363, 18)
        Me.ChkVariasEmpresas.TabIndex = 20
        Me.ChkVariasEmpresas.Text = "Controla y Atiende en esta Recepción a más de una Empresa:"
        Me.ChkVariasEmpresas.UseVisualStyleBackColor = True
        '
        'LblMaxCita
        '
        Me.LblMaxCita.AutoSize = True
        Me.LblMaxCita.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMaxCita.ForeColor = System.Drawing.Color.Black
        Me.LblMaxCita.Location = New System.Drawing.Point(32, 78)
        Me.LblMaxCita.Name = "LblMaxCita"
        Me.LblMaxCita.Size = New System.Drawing.Size(319, 14)
        Me.LblMaxCita.TabIndex = 58
        Me.LblMaxCita.Text = "Limite para Ingreso de Citas antes o despues (minutos):"
        '
        'TxtClteWeb
        '
        Me.TxtClteWeb.BackColor = System.Drawing.Color.White
        Me.TxtClteWeb.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtClteWeb.Location = New System.Drawing.Point(325, 124)
        Me.TxtClteWeb.MaxLength = 8
        Me.TxtClteWeb.Name = "TxtClteWeb"
        Me.TxtClteWeb.Size = New System.Drawing.Size(63, 20)
        Me.TxtClteWeb.TabIndex = 24
        '
        'LblClteWeb
        '
        Me.LblClteWeb.AutoSize = True
        Me.LblClteWeb.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblClteWeb.ForeColor = System.Drawing.Color.Black
        Me.LblClteWeb.Location = New System.Drawing.Point(32, 127)
        Me.LblClteWeb.Name = "LblClteWeb"
        Me.LblClteWeb.Size = New System.Drawing.Size(287, 14)
        Me.LblClteWeb.TabIndex = 59
        Me.LblClteWeb.Text = "Clave asignada por Pelleza como Cliente Web:"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.BtnEscanId)
        Me.GroupBox2.Controls.Add(Me.BtnFotoDig)
        Me.GroupBox2.Controls.Add(Me.LblEscanId)
        Me.GroupBox2.Controls.Add(Me.LblFotoDig)
        Me.GroupBox2.Controls.Add(Me.ChkEscanId)
        Me.GroupBox2.Controls.Add(Me.ChkFotoDig)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox2.Location = New System.Drawing.Point(423, 302)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(403, 72)
        Me.GroupBox2.TabIndex = 27
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = " OPCIONES DE DIGITALIZACION "
        '
        'BtnEscanId
        '
        Me.BtnEscanId.AutoSize = True
        Me.BtnEscanId.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnEscanId.Image = My.Resources.Resources.CarpetaAlmacenamiento_T
        Me.BtnEscanId.Location = New System.Drawing.Point(364, 38)
        Me.BtnEscanId.Name = "BtnEscanId"
        Me.BtnEscanId.Size = New System.Drawing.Size(24, 24)
        Me.BtnEscanId.TabIndex = 31
        Me.BtnEscanId.TabStop = False
        Me.BtnEscanId.UseVisualStyleBackColor = True
        '
        'BtnFotoDig
        '
        Me.BtnFotoDig.AutoSize = True
        Me.BtnFotoDig.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnFotoDig.Image = My.Resources.Resources.CarpetaAlmacenamiento_T
        Me.BtnFotoDig.Location = New System.Drawing.Point(365, 14)
        Me.BtnFotoDig.Name = "BtnFotoDig"
        Me.BtnFotoDig.Size = New System.Drawing.Size(24, 24)
        Me.BtnFotoDig.TabIndex = 29
        Me.BtnFotoDig.TabStop = False
        Me.BtnFotoDig.UseVisualStyleBackColor = True
        '
        'LblEscanId
        '
        Me.LblEscanId.AutoSize = True
        Me.LblEscanId.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEscanId.ForeColor = System.Drawing.Color.SaddleBrown
        Me.LblEscanId.Location = New System.Drawing.Point(305, 43)
        Me.LblEscanId.Name = "LblEscanId"
        Me.LblEscanId.Size = New System.Drawing.Size(53, 14)
        Me.LblEscanId.TabIndex = 61
        Me.LblEscanId.Text = "Carpeta:"
        '
        'LblFotoDig
        '
        Me.LblFotoDig.AutoSize = True
        Me.LblFotoDig.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFotoDig.ForeColor = System.Drawing.Color.SaddleBrown
        Me.LblFotoDig.Location = New System.Drawing.Point(305, 19)
        Me.LblFotoDig.Name = "LblFotoDig"
        Me.LblFotoDig.Size = New System.Drawing.Size(53, 14)
        Me.LblFotoDig.TabIndex = 60
        Me.LblFotoDig.Text = "Carpeta:"
        '
        'ChkEscanId
        '
        Me.ChkEscanId.AutoSize = True
        Me.ChkEscanId.ForeColor = System.Drawing.Color.Black
        Me.ChkEscanId.Location = New System.Drawing.Point(15, 43)
        Me.ChkEscanId.Name = "ChkEscanId"
        Me.ChkEscanId.Size = New System.Drawing.Size(273, 18)
        Me.ChkEscanId.TabIndex = 30
        Me.ChkEscanId.Text = "Guarda y controla Identificación del Visitante:"
        Me.ChkEscanId.UseVisualStyleBackColor = True
        '
        'ChkFotoDig
        '
        Me.ChkFotoDig.AutoSize = True
        Me.ChkFotoDig.ForeColor = System.Drawing.Color.Black
        Me.ChkFotoDig.Location = New System.Drawing.Point(15, 19)
        Me.ChkFotoDig.Name = "ChkFotoDig"
        Me.ChkFotoDig.Size = New System.Drawing.Size(224, 18)
        Me.ChkFotoDig.TabIndex = 28
        Me.ChkFotoDig.Text = "Guarda y controla Foto del Visitante:"
        Me.ChkFotoDig.UseVisualStyleBackColor = True
        '
        'GpoGafetes
        '
        Me.GpoGafetes.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GpoGafetes.Controls.Add(Me.ChkAsigAutGaf)
        Me.GpoGafetes.Controls.Add(Me.TxtFolio)
        Me.GpoGafetes.Controls.Add(Me.LblFolio)
        Me.GpoGafetes.Controls.Add(Me.ChkImpTicket)
        Me.GpoGafetes.Controls.Add(Me.ChkRegRapido)
        Me.GpoGafetes.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GpoGafetes.ForeColor = System.Drawing.Color.Blue
        Me.GpoGafetes.Location = New System.Drawing.Point(423, 398)
        Me.GpoGafetes.Name = "GpoGafetes"
        Me.GpoGafetes.Size = New System.Drawing.Size(403, 110)
        Me.GpoGafetes.TabIndex = 33
        Me.GpoGafetes.TabStop = False
        '
        'ChkAsigAutGaf
        '
        Me.ChkAsigAutGaf.AutoSize = True
        Me.ChkAsigAutGaf.ForeColor = System.Drawing.Color.Black
        Me.ChkAsigAutGaf.Location = New System.Drawing.Point(35, 1)
        Me.ChkAsigAutGaf.Name = "ChkAsigAutGaf"
        Me.ChkAsigAutGaf.Size = New System.Drawing.Size(215, 18)
        Me.ChkAsigAutGaf.TabIndex = 34
        Me.ChkAsigAutGaf.Text = "Asignación Automatica de Gafetes"
        Me.ChkAsigAutGaf.UseVisualStyleBackColor = True
        '
        'TxtFolio
        '
        Me.TxtFolio.BackColor = System.Drawing.Color.White
        Me.TxtFolio.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFolio.Location = New System.Drawing.Point(339, 67)
        Me.TxtFolio.MaxLength = 8
        Me.TxtFolio.Name = "TxtFolio"
        Me.TxtFolio.Size = New System.Drawing.Size(49, 20)
        Me.TxtFolio.TabIndex = 37
        Me.TxtFolio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblFolio
        '
        Me.LblFolio.AutoSize = True
        Me.LblFolio.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFolio.ForeColor = System.Drawing.Color.Black
        Me.LblFolio.Location = New System.Drawing.Point(95, 70)
        Me.LblFolio.Name = "LblFolio"
        Me.LblFolio.Size = New System.Drawing.Size(242, 14)
        Me.LblFolio.TabIndex = 62
        Me.LblFolio.Text = "Ultimo Número de Folio de Ticket Impreso:"
        '
        'ChkImpTicket
        '
        Me.ChkImpTicket.AutoSize = True
        Me.ChkImpTicket.ForeColor = System.Drawing.Color.Black
        Me.ChkImpTicket.Location = New System.Drawing.Point(34, 46)
        Me.ChkImpTicket.Name = "ChkImpTicket"
        Me.ChkImpTicket.Size = New System.Drawing.Size(258, 18)
        Me.ChkImpTicket.TabIndex = 36
        Me.ChkImpTicket.Text = "Imprime Ticket de Confirmación de Visita:"
        Me.ChkImpTicket.UseVisualStyleBackColor = True
        '
        'ChkRegRapido
        '
        Me.ChkRegRapido.AutoSize = True
        Me.ChkRegRapido.ForeColor = System.Drawing.Color.Black
        Me.ChkRegRapido.Location = New System.Drawing.Point(34, 24)
        Me.ChkRegRapido.Name = "ChkRegRapido"
        Me.ChkRegRapido.Size = New System.Drawing.Size(311, 18)
        Me.ChkRegRapido.TabIndex = 35
        Me.ChkRegRapido.Text = "Registro rapido de visita, una vez validado el Gafete:"
        Me.ChkRegRapido.UseVisualStyleBackColor = True
        '
        'OptUsaGaf
        '
        Me.OptUsaGaf.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.OptUsaGaf.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptUsaGaf.ForeColor = System.Drawing.Color.Blue
        Me.OptUsaGaf.Location = New System.Drawing.Point(423, 380)
        Me.OptUsaGaf.Name = "OptUsaGaf"
        Me.OptUsaGaf.Size = New System.Drawing.Size(403, 18)
        Me.OptUsaGaf.TabIndex = 32
        Me.OptUsaGaf.Text = "GAFETES RETORNABLES"
        Me.OptUsaGaf.UseVisualStyleBackColor = False
        '
        'GpoEtiquetas
        '
        Me.GpoEtiquetas.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GpoEtiquetas.Controls.Add(Me.OptImpr8)
        Me.GpoEtiquetas.Controls.Add(Me.OptImpr7)
        Me.GpoEtiquetas.Controls.Add(Me.OptImpr6)
        Me.GpoEtiquetas.Controls.Add(Me.OptImpr5)
        Me.GpoEtiquetas.Controls.Add(Me.OptImpr4)
        Me.GpoEtiquetas.Controls.Add(Me.OptImpr3)
        Me.GpoEtiquetas.Controls.Add(Me.OptImpr2)
        Me.GpoEtiquetas.Controls.Add(Me.OptImpr1)
        Me.GpoEtiquetas.Controls.Add(Me.ChkExten)
        Me.GpoEtiquetas.Controls.Add(Me.ChkFotoEtiq)
        Me.GpoEtiquetas.Controls.Add(Me.ChkCasilleros)
        Me.GpoEtiquetas.Controls.Add(Me.Label15)
        Me.GpoEtiquetas.Controls.Add(Me.Label16)
        Me.GpoEtiquetas.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GpoEtiquetas.ForeColor = System.Drawing.Color.Blue
        Me.GpoEtiquetas.Location = New System.Drawing.Point(423, 532)
        Me.GpoEtiquetas.Name = "GpoEtiquetas"
        Me.GpoEtiquetas.Size = New System.Drawing.Size(403, 210)
        Me.GpoEtiquetas.TabIndex = 72
        Me.GpoEtiquetas.TabStop = False
        '
        'ChkExten
        '
        Me.ChkExten.AutoSize = True
        Me.ChkExten.Checked = True
        Me.ChkExten.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkExten.ForeColor = System.Drawing.Color.Black
        Me.ChkExten.Location = New System.Drawing.Point(15, 181)
        Me.ChkExten.Name = "ChkExten"
        Me.ChkExten.Size = New System.Drawing.Size(295, 18)
        Me.ChkExten.TabIndex = 49
        Me.ChkExten.Text = "Incluir Nombre y Extensión telefónica de Visitado"
        Me.ChkExten.UseVisualStyleBackColor = True
        '
        'ChkFotoEtiq
        '
        Me.ChkFotoEtiq.AutoSize = True
        Me.ChkFotoEtiq.Checked = True
        Me.ChkFotoEtiq.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkFotoEtiq.ForeColor = System.Drawing.Color.Black
        Me.ChkFotoEtiq.Location = New System.Drawing.Point(15, 160)
        Me.ChkFotoEtiq.Name = "ChkFotoEtiq"
        Me.ChkFotoEtiq.Size = New System.Drawing.Size(235, 18)
        Me.ChkFotoEtiq.TabIndex = 48
        Me.ChkFotoEtiq.Text = "Incluir Foto del Visitante en la Etiqueta"
        Me.ChkFotoEtiq.UseVisualStyleBackColor = True
        '
        'ChkCasilleros
        '
        Me.ChkCasilleros.AutoSize = True
        Me.ChkCasilleros.ForeColor = System.Drawing.Color.Black
        Me.ChkCasilleros.Location = New System.Drawing.Point(18, 1)
        Me.ChkCasilleros.Name = "ChkCasilleros"
        Me.ChkCasilleros.Size = New System.Drawing.Size(380, 18)
        Me.ChkCasilleros.TabIndex = 39
        Me.ChkCasilleros.Text = "Controla y asigna Casilleros para  Resguardo de Identificaciones"
        Me.ChkCasilleros.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.ForeColor = System.Drawing.Color.SaddleBrown
        Me.Label15.Location = New System.Drawing.Point(13, 30)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(154, 120)
        Me.Label15.TabIndex = 63
        Me.Label15.Text = "TERMICAS"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.ForeColor = System.Drawing.Color.SaddleBrown
        Me.Label16.Location = New System.Drawing.Point(166, 30)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(225, 120)
        Me.Label16.TabIndex = 64
        Me.Label16.Text = "INYECCION DE TINTA"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'OptImpEtiq
        '
        Me.OptImpEtiq.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.OptImpEtiq.Checked = True
        Me.OptImpEtiq.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptImpEtiq.ForeColor = System.Drawing.Color.Blue
        Me.OptImpEtiq.Location = New System.Drawing.Point(423, 514)
        Me.OptImpEtiq.Name = "OptImpEtiq"
        Me.OptImpEtiq.Size = New System.Drawing.Size(403, 18)
        Me.OptImpEtiq.TabIndex = 38
        Me.OptImpEtiq.TabStop = True
        Me.OptImpEtiq.Text = "IMPRESION DE ETIQUETAS"
        Me.OptImpEtiq.UseVisualStyleBackColor = False
        '
        'GpoModContr
        '
        Me.GpoModContr.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GpoModContr.Controls.Add(Me.ChkAdicionales)
        Me.GpoModContr.Controls.Add(Me.ChkAsistEmpleados)
        Me.GpoModContr.Controls.Add(Me.ComColorCategorias)
        Me.GpoModContr.Controls.Add(Me.Label17)
        Me.GpoModContr.Controls.Add(Me.ChkCategVtas)
        Me.GpoModContr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GpoModContr.ForeColor = System.Drawing.Color.Blue
        Me.GpoModContr.Location = New System.Drawing.Point(20, 561)
        Me.GpoModContr.Name = "GpoModContr"
        Me.GpoModContr.Size = New System.Drawing.Size(380, 181)
        Me.GpoModContr.TabIndex = 14
        Me.GpoModContr.TabStop = False
        Me.GpoModContr.Text = " MODULOS CONTRATADOS "
        '
        'ChkAsistEmpleados
        '
        Me.ChkAsistEmpleados.AutoSize = True
        Me.ChkAsistEmpleados.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ChkAsistEmpleados.ForeColor = System.Drawing.Color.Black
        Me.ChkAsistEmpleados.Location = New System.Drawing.Point(15, 151)
        Me.ChkAsistEmpleados.Name = "ChkAsistEmpleados"
        Me.ChkAsistEmpleados.Size = New System.Drawing.Size(226, 18)
        Me.ChkAsistEmpleados.TabIndex = 18
        Me.ChkAsistEmpleados.Text = "Control de Asistencia de Empleados"
        Me.ChkAsistEmpleados.UseVisualStyleBackColor = False
        '
        'ComColorCategorias
        '
        Me.ComColorCategorias.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComColorCategorias.Enabled = False
        Me.ComColorCategorias.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComColorCategorias.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComColorCategorias.FormattingEnabled = True
        Me.ComColorCategorias.Location = New System.Drawing.Point(31, 66)
        Me.ComColorCategorias.Name = "ComColorCategorias"
        Me.ComColorCategorias.Size = New System.Drawing.Size(312, 24)
        Me.ComColorCategorias.TabIndex = 16
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(31, 49)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(313, 14)
        Me.Label17.TabIndex = 57
        Me.Label17.Text = "Color de fondo para el titulo de la Categoria, en Etiqueta a Color:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ChkCategVtas
        '
        Me.ChkCategVtas.AutoSize = True
        Me.ChkCategVtas.ForeColor = System.Drawing.Color.Black
        Me.ChkCategVtas.Location = New System.Drawing.Point(15, 28)
        Me.ChkCategVtas.Name = "ChkCategVtas"
        Me.ChkCategVtas.Size = New System.Drawing.Size(329, 18)
        Me.ChkCategVtas.TabIndex = 15
        Me.ChkCategVtas.Text = "Control de Contratistas, Transportistas y Proveedores:"
        Me.ChkCategVtas.UseVisualStyleBackColor = True
        '
        'BtnModif
        '
        Me.BtnModif.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnModif.Image = My.Resources.Resources.ModificaRegistro_T
        Me.BtnModif.Location = New System.Drawing.Point(166, 755)
        Me.BtnModif.Name = "BtnModif"
        Me.BtnModif.Size = New System.Drawing.Size(54, 54)
        Me.BtnModif.TabIndex = 50
        Me.BtnModif.UseVisualStyleBackColor = True
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCancelar.Image = My.Resources.Resources.AbandonaProceso_T
        Me.BtnCancelar.Location = New System.Drawing.Point(589, 755)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(54, 54)
        Me.BtnCancelar.TabIndex = 51
        Me.BtnCancelar.UseVisualStyleBackColor = True
        '
        'MasEdificio
        '
        Me.MasEdificio.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MasEdificio.Location = New System.Drawing.Point(804, 43)
        Me.MasEdificio.Mask = "#"
        Me.MasEdificio.Name = "MasEdificio"
        Me.MasEdificio.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MasEdificio.Size = New System.Drawing.Size(22, 20)
        Me.MasEdificio.TabIndex = 3
        Me.MasEdificio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Sirev_Par
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BackgroundImage = My.Resources.Resources.FondoSirevLargo
        Me.ClientSize = New System.Drawing.Size(844, 821)
        Me.Controls.Add(Me.MasEdificio)
        Me.Controls.Add(Me.OptImpEtiq)
        Me.Controls.Add(Me.BtnCancelar)
        Me.Controls.Add(Me.OptUsaGaf)
        Me.Controls.Add(Me.BtnModif)
        Me.Controls.Add(Me.GpoModContr)
        Me.Controls.Add(Me.GpoEtiquetas)
        Me.Controls.Add(Me.GpoGafetes)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.TxtFV)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.LblVer)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GpoEquipos)
        Me.Controls.Add(Me.TxtUsuario)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtEmpresa)
        Me.Controls.Add(Me.LblVisitante)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Location = New System.Drawing.Point(6, 6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Sirev_Par"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "PARAMETROS DE OPERACION"
        Me.GpoEquipos.ResumeLayout(False)
        Me.GpoEquipos.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GpoGafetes.ResumeLayout(False)
        Me.GpoGafetes.PerformLayout()
        Me.GpoEtiquetas.ResumeLayout(False)
        Me.GpoEtiquetas.PerformLayout()
        Me.GpoModContr.ResumeLayout(False)
        Me.GpoModContr.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolSirev As ToolTip
    Friend WithEvents TxtEmpresa As TextBox
    Friend WithEvents LblVisitante As Label
    Friend WithEvents TxtUsuario As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents GpoEquipos As GroupBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TxtFV As TextBox
    Friend WithEvents LblVer As Label
    Friend WithEvents TxtTitUbic As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents TxtMsgAltaVte As TextBox
    Friend WithEvents LblMsgAltaVte As Label
    Friend WithEvents TxtTitCom As TextBox
    Friend WithEvents LblTitCom As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents LblPto As Label
    Friend WithEvents ChkVistaPre As CheckBox
    Friend WithEvents ChkComentaVisita As CheckBox
    Friend WithEvents ComImpresorasRep As ComboBox
    Friend WithEvents Label11 As Label
    Friend WithEvents ComOrientacion As ComboBox
    Friend WithEvents LblOrientacion As Label
    Friend WithEvents LblImpresorasEsp As Label
    Friend WithEvents ComImpresorasEsp As ComboBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents ChkEquipo As CheckBox
    Friend WithEvents ChkCitasWeb As CheckBox
    Friend WithEvents ChkCitas As CheckBox
    Friend WithEvents ChkVariasEmpresas As CheckBox
    Friend WithEvents LblMaxCita As Label
    Friend WithEvents TxtClteWeb As TextBox
    Friend WithEvents LblClteWeb As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents LblFotoDig As Label
    Friend WithEvents ChkEscanId As CheckBox
    Friend WithEvents ChkFotoDig As CheckBox
    Friend WithEvents LblEscanId As Label
    Friend WithEvents GpoGafetes As GroupBox
    Friend WithEvents LblFolio As Label
    Friend WithEvents ChkImpTicket As CheckBox
    Friend WithEvents ChkRegRapido As CheckBox
    Friend WithEvents GpoEtiquetas As GroupBox
    Friend WithEvents ChkExten As CheckBox
    Friend WithEvents ChkFotoEtiq As CheckBox
    Friend WithEvents ChkCasilleros As CheckBox
    Friend WithEvents OptImpr8 As RadioButton
    Friend WithEvents OptImpr7 As RadioButton
    Friend WithEvents OptImpr6 As RadioButton
    Friend WithEvents OptImpr4 As RadioButton
    Friend WithEvents OptImpr3 As RadioButton
    Friend WithEvents OptImpr2 As RadioButton
    Friend WithEvents OptImpr1 As RadioButton
    Friend WithEvents OptUsaGaf As RadioButton
    Friend WithEvents OptImpEtiq As RadioButton
    Friend WithEvents OptImpr5 As RadioButton
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents GpoModContr As GroupBox
    Friend WithEvents ComColorCategorias As ComboBox
    Friend WithEvents Label17 As Label
    Friend WithEvents ChkCategVtas As CheckBox
    Friend WithEvents BtnModif As Button
    Friend WithEvents BtnCancelar As Button
    Friend WithEvents BtnFotoDig As Button
    Friend WithEvents BtnEscanId As Button
    Friend WithEvents ChkCovid As CheckBox
    Friend WithEvents ChkAdicionales As CheckBox
    Friend WithEvents ChkAsistEmpleados As CheckBox
    Friend WithEvents MasEdificio As MaskedTextBox
    Friend WithEvents MasPto As MaskedTextBox
    Friend WithEvents MasMaxCita As MaskedTextBox
    Friend WithEvents BtnLogoFondo As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents TxtFolio As TextBox
    Friend WithEvents ChkAsigAutGaf As CheckBox
End Class

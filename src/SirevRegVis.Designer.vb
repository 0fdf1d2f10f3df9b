Partial Class SirevRegVis

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GpoEntradas = New System.Windows.Forms.GroupBox()
        Me.GpoCred = New System.Windows.Forms.GroupBox()
        Me.BtnDesechaCred = New System.Windows.Forms.Button()
        Me.BtnAceptaCred = New System.Windows.Forms.Button()
        Me.ImgCred = New System.Windows.Forms.PictureBox()
        Me.BtnSalir = New System.Windows.Forms.Button()
        Me.PanCitasWeb = New System.Windows.Forms.Panel()
        Me.LblCitasWeb = New System.Windows.Forms.Label()
        Me.PanQR = New System.Windows.Forms.Panel()
        Me.ImgQR = New System.Windows.Forms.PictureBox()
        Me.DGrdVtes = New System.Windows.Forms.DataGridView()
        Me.LisVisitados = New System.Windows.Forms.ListBox()
        Me.LblColor = New System.Windows.Forms.Label()
        Me.MasHoraCita = New System.Windows.Forms.MaskedTextBox()
        Me.MasFechaCita = New System.Windows.Forms.MaskedTextBox()
        Me.LblTitHrCita = New System.Windows.Forms.Label()
        Me.LblHrCita = New System.Windows.Forms.Label()
        Me.LblVigencia = New System.Windows.Forms.Label()
        Me.BtnBuscar = New System.Windows.Forms.Button()
        Me.TxtComenta = New System.Windows.Forms.TextBox()
        Me.LblComenta = New System.Windows.Forms.Label()
        Me.TxtGaf = New System.Windows.Forms.TextBox()
        Me.LblGaf = New System.Windows.Forms.Label()
        Me.ComAsunto = New System.Windows.Forms.ComboBox()
        Me.LblAsunto = New System.Windows.Forms.Label()
        Me.TxtArea = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtExt = New System.Windows.Forms.TextBox()
        Me.TxtPiso = New System.Windows.Forms.TextBox()
        Me.LblUbic = New System.Windows.Forms.Label()
        Me.TxtEmpresa2 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtVisitado = New System.Windows.Forms.TextBox()
        Me.LblVisitado = New System.Windows.Forms.Label()
        Me.BtnAceptaFoto = New System.Windows.Forms.Button()
        Me.BtnDesechaFoto = New System.Windows.Forms.Button()
        Me.BtnCancelNew = New System.Windows.Forms.Button()
        Me.BtnEntEq = New System.Windows.Forms.Button()
        Me.BtnImpEtiq = New System.Windows.Forms.Button()
        Me.BtnRegVisita = New System.Windows.Forms.Button()
        Me.BtnListaCitas = New System.Windows.Forms.Button()
        Me.TxtEmpresa = New System.Windows.Forms.TextBox()
        Me.TxtEstado = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblEmpresa = New System.Windows.Forms.Label()
        Me.ImgFoto = New System.Windows.Forms.PictureBox()
        Me.LblCateg = New System.Windows.Forms.Label()
        Me.TxtVisitante = New System.Windows.Forms.TextBox()
        Me.LblVisitante = New System.Windows.Forms.Label()
        Me.TxtClave = New System.Windows.Forms.TextBox()
        Me.LblClave = New System.Windows.Forms.Label()
        Me.BtnMultiple = New System.Windows.Forms.Button()
        Me.TimHora = New System.Windows.Forms.Timer(Me.components)
        Me.TimEspera = New System.Windows.Forms.Timer(Me.components)
        Me.TimFoto = New System.Windows.Forms.Timer(Me.components)
        Me.TimCitasWeb = New System.Windows.Forms.Timer(Me.components)
        Me.TimQuitaMsg = New System.Windows.Forms.Timer(Me.components)
        Me.GpoSalidas = New System.Windows.Forms.GroupBox()
        Me.LblSalVis = New System.Windows.Forms.Label()
        Me.LblGafEtiq = New System.Windows.Forms.Label()
        Me.LblNombre = New System.Windows.Forms.Label()
        Me.BtnDetalle = New System.Windows.Forms.Button()
        Me.BtnAct = New System.Windows.Forms.Button()
        Me.ComNombre = New System.Windows.Forms.ComboBox()
        Me.TxtCveSal = New System.Windows.Forms.TextBox()
        Me.LblCveSal = New System.Windows.Forms.Label()
        Me.BtnSalida = New System.Windows.Forms.Button()
        Me.ImgLogito = New System.Windows.Forms.PictureBox()
        Me.ImgLogoPelleza = New System.Windows.Forms.PictureBox()
        Me.ImgSirev = New System.Windows.Forms.PictureBox()
        Me.GpoEquipos = New System.Windows.Forms.GroupBox()
        Me.LstEquipos = New System.Windows.Forms.ListBox()
        Me.LblEquipos = New System.Windows.Forms.Label()
        Me.BtnSalEq = New System.Windows.Forms.Button()
        Me.LblFecha = New System.Windows.Forms.Label()
        Me.LblHora = New System.Windows.Forms.Label()
        Me.ImgNuevaVis = New System.Windows.Forms.PictureBox()
        Me.ImgCancelaVis = New System.Windows.Forms.PictureBox()
        Me.ToolMsg = New System.Windows.Forms.ToolTip(Me.components)
        Me.TimCred = New System.Windows.Forms.Timer(Me.components)
        Me.ImgEscaner = New System.Windows.Forms.PictureBox()
        Me.GpoUltEmpl = New System.Windows.Forms.GroupBox()
        Me.ImgUltEmpl = New System.Windows.Forms.PictureBox()
        Me.GpoEntradas.SuspendLayout()
        Me.GpoCred.SuspendLayout()
        CType(Me.ImgCred, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanCitasWeb.SuspendLayout()
        Me.PanQR.SuspendLayout()
        CType(Me.ImgQR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGrdVtes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgFoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GpoSalidas.SuspendLayout()
        CType(Me.ImgLogito, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgLogoPelleza, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgSirev, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GpoEquipos.SuspendLayout()
        CType(Me.ImgNuevaVis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgCancelaVis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgEscaner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GpoUltEmpl.SuspendLayout()
        CType(Me.ImgUltEmpl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GpoEntradas
        '
        Me.GpoEntradas.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GpoEntradas.Controls.Add(Me.GpoCred)
        Me.GpoEntradas.Controls.Add(Me.BtnSalir)
        Me.GpoEntradas.Controls.Add(Me.PanCitasWeb)
        Me.GpoEntradas.Controls.Add(Me.PanQR)
        Me.GpoEntradas.Controls.Add(Me.DGrdVtes)
        Me.GpoEntradas.Controls.Add(Me.LisVisitados)
        Me.GpoEntradas.Controls.Add(Me.LblColor)
        Me.GpoEntradas.Controls.Add(Me.MasHoraCita)
        Me.GpoEntradas.Controls.Add(Me.MasFechaCita)
        Me.GpoEntradas.Controls.Add(Me.LblTitHrCita)
        Me.GpoEntradas.Controls.Add(Me.LblHrCita)
        Me.GpoEntradas.Controls.Add(Me.LblVigencia)
        Me.GpoEntradas.Controls.Add(Me.BtnBuscar)
        Me.GpoEntradas.Controls.Add(Me.TxtComenta)
        Me.GpoEntradas.Controls.Add(Me.LblComenta)
        Me.GpoEntradas.Controls.Add(Me.TxtGaf)
        Me.GpoEntradas.Controls.Add(Me.LblGaf)
        Me.GpoEntradas.Controls.Add(Me.ComAsunto)
        Me.GpoEntradas.Controls.Add(Me.LblAsunto)
        Me.GpoEntradas.Controls.Add(Me.TxtArea)
        Me.GpoEntradas.Controls.Add(Me.Label5)
        Me.GpoEntradas.Controls.Add(Me.Label4)
        Me.GpoEntradas.Controls.Add(Me.TxtExt)
        Me.GpoEntradas.Controls.Add(Me.TxtPiso)
        Me.GpoEntradas.Controls.Add(Me.LblUbic)
        Me.GpoEntradas.Controls.Add(Me.TxtEmpresa2)
        Me.GpoEntradas.Controls.Add(Me.Label3)
        Me.GpoEntradas.Controls.Add(Me.TxtVisitado)
        Me.GpoEntradas.Controls.Add(Me.LblVisitado)
        Me.GpoEntradas.Controls.Add(Me.BtnAceptaFoto)
        Me.GpoEntradas.Controls.Add(Me.BtnDesechaFoto)
        Me.GpoEntradas.Controls.Add(Me.BtnCancelNew)
        Me.GpoEntradas.Controls.Add(Me.BtnEntEq)
        Me.GpoEntradas.Controls.Add(Me.BtnImpEtiq)
        Me.GpoEntradas.Controls.Add(Me.BtnRegVisita)
        Me.GpoEntradas.Controls.Add(Me.BtnListaCitas)
        Me.GpoEntradas.Controls.Add(Me.TxtEmpresa)
        Me.GpoEntradas.Controls.Add(Me.TxtEstado)
        Me.GpoEntradas.Controls.Add(Me.Label2)
        Me.GpoEntradas.Controls.Add(Me.LblEmpresa)
        Me.GpoEntradas.Controls.Add(Me.ImgFoto)
        Me.GpoEntradas.Controls.Add(Me.LblCateg)
        Me.GpoEntradas.Controls.Add(Me.TxtVisitante)
        Me.GpoEntradas.Controls.Add(Me.LblVisitante)
        Me.GpoEntradas.Controls.Add(Me.TxtClave)
        Me.GpoEntradas.Controls.Add(Me.LblClave)
        Me.GpoEntradas.Controls.Add(Me.BtnMultiple)
        Me.GpoEntradas.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GpoEntradas.ForeColor = System.Drawing.Color.Blue
        Me.GpoEntradas.Location = New System.Drawing.Point(12, 12)
        Me.GpoEntradas.Name = "GpoEntradas"
        Me.GpoEntradas.Size = New System.Drawing.Size(894, 396)
        Me.GpoEntradas.TabIndex = 27
        Me.GpoEntradas.TabStop = False
        Me.GpoEntradas.Text = " Entrada de Visitante: "
        '
        'GpoCred
        '
        Me.GpoCred.Controls.Add(Me.BtnDesechaCred)
        Me.GpoCred.Controls.Add(Me.BtnAceptaCred)
        Me.GpoCred.Controls.Add(Me.ImgCred)
        Me.GpoCred.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GpoCred.ForeColor = System.Drawing.Color.Blue
        Me.GpoCred.Location = New System.Drawing.Point(559, 2)
        Me.GpoCred.Name = "GpoCred"
        Me.GpoCred.Size = New System.Drawing.Size(142, 74)
        Me.GpoCred.TabIndex = 76
        Me.GpoCred.TabStop = False
        Me.GpoCred.Text = "   Identificación:"
        Me.GpoCred.Visible = False
        '
        'BtnDesechaCred
        '
        Me.BtnDesechaCred.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnDesechaCred.Enabled = False
        Me.BtnDesechaCred.Image = Global.SIREV_VS2019.My.Resources.Resources.DesechaCredencialCH_T
        Me.BtnDesechaCred.Location = New System.Drawing.Point(95, 16)
        Me.BtnDesechaCred.Name = "BtnDesechaCred"
        Me.BtnDesechaCred.Size = New System.Drawing.Size(30, 27)
        Me.BtnDesechaCred.TabIndex = 79
        Me.BtnDesechaCred.TabStop = False
        Me.ToolMsg.SetToolTip(Me.BtnDesechaCred, " Anexa Identificación al registro del Visitante ")
        Me.BtnDesechaCred.UseVisualStyleBackColor = True
        '
        'BtnAceptaCred
        '
        Me.BtnAceptaCred.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAceptaCred.Enabled = False
        Me.BtnAceptaCred.Image = Global.SIREV_VS2019.My.Resources.Resources.AgregaCredencialCH_T
        Me.BtnAceptaCred.Location = New System.Drawing.Point(95, 44)
        Me.BtnAceptaCred.Name = "BtnAceptaCred"
        Me.BtnAceptaCred.Size = New System.Drawing.Size(30, 27)
        Me.BtnAceptaCred.TabIndex = 78
        Me.BtnAceptaCred.TabStop = False
        Me.ToolMsg.SetToolTip(Me.BtnAceptaCred, " Anexa Identificación al registro del Visitante ")
        Me.BtnAceptaCred.UseVisualStyleBackColor = True
        '
        'ImgCred
        '
        Me.ImgCred.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ImgCred.Location = New System.Drawing.Point(20, 16)
        Me.ImgCred.Name = "ImgCred"
        Me.ImgCred.Size = New System.Drawing.Size(75, 56)
        Me.ImgCred.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgCred.TabIndex = 76
        Me.ImgCred.TabStop = False
        '
        'BtnSalir
        '
        Me.BtnSalir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSalir.Image = Global.SIREV_VS2019.My.Resources.Resources.AbandonaRegistro_T
        Me.BtnSalir.Location = New System.Drawing.Point(807, 333)
        Me.BtnSalir.Name = "BtnSalir"
        Me.BtnSalir.Size = New System.Drawing.Size(54, 54)
        Me.BtnSalir.TabIndex = 71
        Me.BtnSalir.TabStop = False
        Me.ToolMsg.SetToolTip(Me.BtnSalir, " Salir del Registro de Visitas ")
        Me.BtnSalir.UseVisualStyleBackColor = True
        '
        'PanCitasWeb
        '
        Me.PanCitasWeb.BackColor = System.Drawing.Color.LemonChiffon
        Me.PanCitasWeb.Controls.Add(Me.LblCitasWeb)
        Me.PanCitasWeb.Location = New System.Drawing.Point(360, 132)
        Me.PanCitasWeb.Name = "PanCitasWeb"
        Me.PanCitasWeb.Size = New System.Drawing.Size(305, 94)
        Me.PanCitasWeb.TabIndex = 28
        '
        'LblCitasWeb
        '
        Me.LblCitasWeb.BackColor = System.Drawing.Color.Transparent
        Me.LblCitasWeb.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCitasWeb.ForeColor = System.Drawing.Color.Blue
        Me.LblCitasWeb.Location = New System.Drawing.Point(3, 5)
        Me.LblCitasWeb.Name = "LblCitasWeb"
        Me.LblCitasWeb.Size = New System.Drawing.Size(300, 82)
        Me.LblCitasWeb.TabIndex = 28
        Me.LblCitasWeb.Text = "Revisando si hay citas para integrar espere..."
        Me.LblCitasWeb.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanQR
        '
        Me.PanQR.BackColor = System.Drawing.Color.White
        Me.PanQR.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanQR.Controls.Add(Me.ImgQR)
        Me.PanQR.Location = New System.Drawing.Point(562, 84)
        Me.PanQR.Name = "PanQR"
        Me.PanQR.Size = New System.Drawing.Size(322, 242)
        Me.PanQR.TabIndex = 28
        '
        'ImgQR
        '
        Me.ImgQR.Image = Global.SIREV_VS2019.My.Resources.Resources.QRPelleza
        Me.ImgQR.Location = New System.Drawing.Point(73, 29)
        Me.ImgQR.Name = "ImgQR"
        Me.ImgQR.Size = New System.Drawing.Size(178, 178)
        Me.ImgQR.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImgQR.TabIndex = 0
        Me.ImgQR.TabStop = False
        '
        'DGrdVtes
        '
        Me.DGrdVtes.AllowUserToAddRows = False
        Me.DGrdVtes.AllowUserToDeleteRows = False
        Me.DGrdVtes.AllowUserToOrderColumns = True
        Me.DGrdVtes.AllowUserToResizeColumns = False
        Me.DGrdVtes.AllowUserToResizeRows = False
        Me.DGrdVtes.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGrdVtes.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGrdVtes.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        Me.DGrdVtes.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGrdVtes.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGrdVtes.ColumnHeadersHeight = 30
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.DodgerBlue
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGrdVtes.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGrdVtes.EnableHeadersVisualStyles = False
        Me.DGrdVtes.GridColor = System.Drawing.Color.White
        Me.DGrdVtes.Location = New System.Drawing.Point(211, 63)
        Me.DGrdVtes.MultiSelect = False
        Me.DGrdVtes.Name = "DGrdVtes"
        Me.DGrdVtes.ReadOnly = True
        Me.DGrdVtes.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.DodgerBlue
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGrdVtes.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGrdVtes.RowHeadersWidth = 25
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGrdVtes.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGrdVtes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGrdVtes.Size = New System.Drawing.Size(333, 17)
        Me.DGrdVtes.TabIndex = 1
        Me.DGrdVtes.TabStop = False
        '
        'LisVisitados
        '
        Me.LisVisitados.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LisVisitados.FormattingEnabled = True
        Me.LisVisitados.ItemHeight = 16
        Me.LisVisitados.Location = New System.Drawing.Point(75, 143)
        Me.LisVisitados.Name = "LisVisitados"
        Me.LisVisitados.Size = New System.Drawing.Size(469, 20)
        Me.LisVisitados.TabIndex = 3
        Me.LisVisitados.TabStop = False
        '
        'LblColor
        '
        Me.LblColor.AutoSize = True
        Me.LblColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblColor.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblColor.ForeColor = System.Drawing.Color.Black
        Me.LblColor.Location = New System.Drawing.Point(545, 371)
        Me.LblColor.Name = "LblColor"
        Me.LblColor.Size = New System.Drawing.Size(16, 16)
        Me.LblColor.TabIndex = 70
        Me.LblColor.Text = "C"
        Me.LblColor.Visible = False
        '
        'MasHoraCita
        '
        Me.MasHoraCita.BackColor = System.Drawing.Color.PaleGreen
        Me.MasHoraCita.Enabled = False
        Me.MasHoraCita.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MasHoraCita.Location = New System.Drawing.Point(493, 365)
        Me.MasHoraCita.Mask = "00:00"
        Me.MasHoraCita.Name = "MasHoraCita"
        Me.MasHoraCita.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MasHoraCita.Size = New System.Drawing.Size(46, 22)
        Me.MasHoraCita.TabIndex = 69
        Me.MasHoraCita.ValidatingType = GetType(Date)
        Me.MasHoraCita.Visible = False
        '
        'MasFechaCita
        '
        Me.MasFechaCita.BackColor = System.Drawing.Color.PaleGreen
        Me.MasFechaCita.Enabled = False
        Me.MasFechaCita.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MasFechaCita.Location = New System.Drawing.Point(493, 333)
        Me.MasFechaCita.Mask = "00/00/0000"
        Me.MasFechaCita.Name = "MasFechaCita"
        Me.MasFechaCita.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MasFechaCita.Size = New System.Drawing.Size(69, 22)
        Me.MasFechaCita.TabIndex = 68
        Me.MasFechaCita.ValidatingType = GetType(Date)
        Me.MasFechaCita.Visible = False
        '
        'LblTitHrCita
        '
        Me.LblTitHrCita.AutoSize = True
        Me.LblTitHrCita.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitHrCita.ForeColor = System.Drawing.Color.Blue
        Me.LblTitHrCita.Location = New System.Drawing.Point(722, 18)
        Me.LblTitHrCita.Name = "LblTitHrCita"
        Me.LblTitHrCita.Size = New System.Drawing.Size(50, 23)
        Me.LblTitHrCita.TabIndex = 67
        Me.LblTitHrCita.Text = "Cita:"
        Me.LblTitHrCita.Visible = False
        '
        'LblHrCita
        '
        Me.LblHrCita.BackColor = System.Drawing.Color.PaleTurquoise
        Me.LblHrCita.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblHrCita.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LblHrCita.Font = New System.Drawing.Font("Arial Black", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblHrCita.ForeColor = System.Drawing.Color.Black
        Me.LblHrCita.Location = New System.Drawing.Point(707, 44)
        Me.LblHrCita.Name = "LblHrCita"
        Me.LblHrCita.Size = New System.Drawing.Size(79, 30)
        Me.LblHrCita.TabIndex = 66
        Me.LblHrCita.Text = "11:45"
        Me.LblHrCita.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblHrCita.Visible = False
        '
        'LblVigencia
        '
        Me.LblVigencia.BackColor = System.Drawing.Color.PaleTurquoise
        Me.LblVigencia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblVigencia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LblVigencia.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblVigencia.ForeColor = System.Drawing.Color.Black
        Me.LblVigencia.Location = New System.Drawing.Point(360, 15)
        Me.LblVigencia.Name = "LblVigencia"
        Me.LblVigencia.Size = New System.Drawing.Size(94, 22)
        Me.LblVigencia.TabIndex = 65
        Me.LblVigencia.Text = "13/Mar/2020"
        Me.LblVigencia.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblVigencia.Visible = False
        '
        'BtnBuscar
        '
        Me.BtnBuscar.AutoSize = True
        Me.BtnBuscar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBuscar.Image = Global.SIREV_VS2019.My.Resources.Resources.BuscaComentarios_T
        Me.BtnBuscar.Location = New System.Drawing.Point(521, 293)
        Me.BtnBuscar.Name = "BtnBuscar"
        Me.BtnBuscar.Size = New System.Drawing.Size(24, 24)
        Me.BtnBuscar.TabIndex = 64
        Me.BtnBuscar.TabStop = False
        Me.BtnBuscar.UseVisualStyleBackColor = True
        Me.BtnBuscar.Visible = False
        '
        'TxtComenta
        '
        Me.TxtComenta.BackColor = System.Drawing.Color.White
        Me.TxtComenta.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtComenta.Location = New System.Drawing.Point(112, 293)
        Me.TxtComenta.MaxLength = 50
        Me.TxtComenta.Name = "TxtComenta"
        Me.TxtComenta.Size = New System.Drawing.Size(402, 22)
        Me.TxtComenta.TabIndex = 6
        Me.TxtComenta.Visible = False
        '
        'LblComenta
        '
        Me.LblComenta.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblComenta.ForeColor = System.Drawing.Color.Black
        Me.LblComenta.Location = New System.Drawing.Point(6, 296)
        Me.LblComenta.Name = "LblComenta"
        Me.LblComenta.Size = New System.Drawing.Size(105, 19)
        Me.LblComenta.TabIndex = 62
        Me.LblComenta.Text = "Comentarios:"
        Me.LblComenta.Visible = False
        '
        'TxtGaf
        '
        Me.TxtGaf.BackColor = System.Drawing.Color.White
        Me.TxtGaf.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtGaf.Location = New System.Drawing.Point(470, 240)
        Me.TxtGaf.MaxLength = 8
        Me.TxtGaf.Name = "TxtGaf"
        Me.TxtGaf.Size = New System.Drawing.Size(74, 35)
        Me.TxtGaf.TabIndex = 5
        Me.TxtGaf.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtGaf.Visible = False
        '
        'LblGaf
        '
        Me.LblGaf.AutoSize = True
        Me.LblGaf.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblGaf.ForeColor = System.Drawing.Color.Black
        Me.LblGaf.Location = New System.Drawing.Point(400, 248)
        Me.LblGaf.Name = "LblGaf"
        Me.LblGaf.Size = New System.Drawing.Size(53, 16)
        Me.LblGaf.TabIndex = 60
        Me.LblGaf.Text = "Gafete:"
        Me.LblGaf.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LblGaf.Visible = False
        '
        'ComAsunto
        '
        Me.ComAsunto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComAsunto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComAsunto.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComAsunto.FormattingEnabled = True
        Me.ComAsunto.Location = New System.Drawing.Point(125, 245)
        Me.ComAsunto.Name = "ComAsunto"
        Me.ComAsunto.Size = New System.Drawing.Size(216, 24)
        Me.ComAsunto.TabIndex = 4
        '
        'LblAsunto
        '
        Me.LblAsunto.AutoSize = True
        Me.LblAsunto.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAsunto.ForeColor = System.Drawing.Color.Black
        Me.LblAsunto.Location = New System.Drawing.Point(6, 248)
        Me.LblAsunto.Name = "LblAsunto"
        Me.LblAsunto.Size = New System.Drawing.Size(112, 16)
        Me.LblAsunto.TabIndex = 58
        Me.LblAsunto.Text = "Motivo de Visita:"
        '
        'TxtArea
        '
        Me.TxtArea.BackColor = System.Drawing.Color.PaleGreen
        Me.TxtArea.Enabled = False
        Me.TxtArea.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtArea.Location = New System.Drawing.Point(316, 200)
        Me.TxtArea.MaxLength = 6
        Me.TxtArea.Name = "TxtArea"
        Me.TxtArea.Size = New System.Drawing.Size(228, 22)
        Me.TxtArea.TabIndex = 57
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(208, 203)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(101, 16)
        Me.Label5.TabIndex = 56
        Me.Label5.Text = "Departamento:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(6, 203)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 16)
        Me.Label4.TabIndex = 55
        Me.Label4.Text = "Extensiones:"
        '
        'TxtExt
        '
        Me.TxtExt.BackColor = System.Drawing.Color.PaleGreen
        Me.TxtExt.Enabled = False
        Me.TxtExt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtExt.Location = New System.Drawing.Point(98, 200)
        Me.TxtExt.MaxLength = 5
        Me.TxtExt.Name = "TxtExt"
        Me.TxtExt.Size = New System.Drawing.Size(89, 22)
        Me.TxtExt.TabIndex = 54
        Me.TxtExt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtPiso
        '
        Me.TxtPiso.BackColor = System.Drawing.Color.PaleGreen
        Me.TxtPiso.Enabled = False
        Me.TxtPiso.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPiso.Location = New System.Drawing.Point(478, 160)
        Me.TxtPiso.MaxLength = 5
        Me.TxtPiso.Name = "TxtPiso"
        Me.TxtPiso.Size = New System.Drawing.Size(66, 22)
        Me.TxtPiso.TabIndex = 52
        '
        'LblUbic
        '
        Me.LblUbic.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUbic.ForeColor = System.Drawing.Color.Black
        Me.LblUbic.Location = New System.Drawing.Point(392, 163)
        Me.LblUbic.Name = "LblUbic"
        Me.LblUbic.Size = New System.Drawing.Size(80, 16)
        Me.LblUbic.TabIndex = 51
        Me.LblUbic.Text = "Ubicacion:"
        Me.LblUbic.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TxtEmpresa2
        '
        Me.TxtEmpresa2.BackColor = System.Drawing.Color.PaleGreen
        Me.TxtEmpresa2.Enabled = False
        Me.TxtEmpresa2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtEmpresa2.Location = New System.Drawing.Point(78, 160)
        Me.TxtEmpresa2.MaxLength = 6
        Me.TxtEmpresa2.Name = "TxtEmpresa2"
        Me.TxtEmpresa2.Size = New System.Drawing.Size(297, 22)
        Me.TxtEmpresa2.TabIndex = 50
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(6, 163)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 16)
        Me.Label3.TabIndex = 49
        Me.Label3.Text = "Empresa:"
        '
        'TxtVisitado
        '
        Me.TxtVisitado.BackColor = System.Drawing.Color.White
        Me.TxtVisitado.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtVisitado.Location = New System.Drawing.Point(75, 120)
        Me.TxtVisitado.MaxLength = 80
        Me.TxtVisitado.Name = "TxtVisitado"
        Me.TxtVisitado.Size = New System.Drawing.Size(469, 22)
        Me.TxtVisitado.TabIndex = 2
        '
        'LblVisitado
        '
        Me.LblVisitado.AutoSize = True
        Me.LblVisitado.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblVisitado.ForeColor = System.Drawing.Color.Black
        Me.LblVisitado.Location = New System.Drawing.Point(6, 123)
        Me.LblVisitado.Name = "LblVisitado"
        Me.LblVisitado.Size = New System.Drawing.Size(62, 16)
        Me.LblVisitado.TabIndex = 47
        Me.LblVisitado.Text = "Visitado:"
        '
        'BtnAceptaFoto
        '
        Me.BtnAceptaFoto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAceptaFoto.Enabled = False
        Me.BtnAceptaFoto.Image = Global.SIREV_VS2019.My.Resources.Resources.AgregaFoto_T
        Me.BtnAceptaFoto.Location = New System.Drawing.Point(693, 333)
        Me.BtnAceptaFoto.Name = "BtnAceptaFoto"
        Me.BtnAceptaFoto.Size = New System.Drawing.Size(54, 54)
        Me.BtnAceptaFoto.TabIndex = 46
        Me.BtnAceptaFoto.TabStop = False
        Me.ToolMsg.SetToolTip(Me.BtnAceptaFoto, " Anexar Foto al registro del Visitante ")
        Me.BtnAceptaFoto.UseVisualStyleBackColor = True
        '
        'BtnDesechaFoto
        '
        Me.BtnDesechaFoto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnDesechaFoto.Enabled = False
        Me.BtnDesechaFoto.Image = Global.SIREV_VS2019.My.Resources.Resources.DesechaFoto_T
        Me.BtnDesechaFoto.Location = New System.Drawing.Point(579, 333)
        Me.BtnDesechaFoto.Name = "BtnDesechaFoto"
        Me.BtnDesechaFoto.Size = New System.Drawing.Size(54, 54)
        Me.BtnDesechaFoto.TabIndex = 45
        Me.BtnDesechaFoto.TabStop = False
        Me.ToolMsg.SetToolTip(Me.BtnDesechaFoto, " Desechar Foto ")
        Me.BtnDesechaFoto.UseVisualStyleBackColor = True
        '
        'BtnCancelNew
        '
        Me.BtnCancelNew.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCancelNew.Image = Global.SIREV_VS2019.My.Resources.Resources.NuevaVisita_T
        Me.BtnCancelNew.Location = New System.Drawing.Point(420, 333)
        Me.BtnCancelNew.Name = "BtnCancelNew"
        Me.BtnCancelNew.Size = New System.Drawing.Size(54, 54)
        Me.BtnCancelNew.TabIndex = 12
        Me.BtnCancelNew.UseVisualStyleBackColor = True
        '
        'BtnEntEq
        '
        Me.BtnEntEq.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnEntEq.Enabled = False
        Me.BtnEntEq.Image = Global.SIREV_VS2019.My.Resources.Resources.EntradaEquipo_T
        Me.BtnEntEq.Location = New System.Drawing.Point(280, 333)
        Me.BtnEntEq.Name = "BtnEntEq"
        Me.BtnEntEq.Size = New System.Drawing.Size(54, 54)
        Me.BtnEntEq.TabIndex = 11
        Me.BtnEntEq.TabStop = False
        Me.ToolMsg.SetToolTip(Me.BtnEntEq, " Registrar entrada al Equipo del Visitante ")
        Me.BtnEntEq.UseVisualStyleBackColor = True
        '
        'BtnImpEtiq
        '
        Me.BtnImpEtiq.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnImpEtiq.Enabled = False
        Me.BtnImpEtiq.Image = Global.SIREV_VS2019.My.Resources.Resources.ImprimeEtiqueta_T
        Me.BtnImpEtiq.Location = New System.Drawing.Point(120, 333)
        Me.BtnImpEtiq.Name = "BtnImpEtiq"
        Me.BtnImpEtiq.Size = New System.Drawing.Size(54, 54)
        Me.BtnImpEtiq.TabIndex = 10
        Me.BtnImpEtiq.UseVisualStyleBackColor = True
        '
        'BtnRegVisita
        '
        Me.BtnRegVisita.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnRegVisita.Enabled = False
        Me.BtnRegVisita.Image = Global.SIREV_VS2019.My.Resources.Resources.GrabaRegistro_T
        Me.BtnRegVisita.Location = New System.Drawing.Point(40, 333)
        Me.BtnRegVisita.Name = "BtnRegVisita"
        Me.BtnRegVisita.Size = New System.Drawing.Size(54, 54)
        Me.BtnRegVisita.TabIndex = 9
        Me.ToolMsg.SetToolTip(Me.BtnRegVisita, " Registra Visita ")
        Me.BtnRegVisita.UseVisualStyleBackColor = True
        '
        'BtnListaCitas
        '
        Me.BtnListaCitas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnListaCitas.Enabled = False
        Me.BtnListaCitas.Image = Global.SIREV_VS2019.My.Resources.Resources.ListaCitas_T
        Me.BtnListaCitas.Location = New System.Drawing.Point(807, 20)
        Me.BtnListaCitas.Name = "BtnListaCitas"
        Me.BtnListaCitas.Size = New System.Drawing.Size(54, 54)
        Me.BtnListaCitas.TabIndex = 38
        Me.BtnListaCitas.TabStop = False
        Me.BtnListaCitas.UseVisualStyleBackColor = True
        Me.BtnListaCitas.Visible = False
        '
        'TxtEmpresa
        '
        Me.TxtEmpresa.BackColor = System.Drawing.Color.PaleGreen
        Me.TxtEmpresa.Enabled = False
        Me.TxtEmpresa.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtEmpresa.Location = New System.Drawing.Point(247, 80)
        Me.TxtEmpresa.MaxLength = 6
        Me.TxtEmpresa.Name = "TxtEmpresa"
        Me.TxtEmpresa.Size = New System.Drawing.Size(297, 22)
        Me.TxtEmpresa.TabIndex = 36
        '
        'TxtEstado
        '
        Me.TxtEstado.BackColor = System.Drawing.Color.PaleGreen
        Me.TxtEstado.Enabled = False
        Me.TxtEstado.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtEstado.Location = New System.Drawing.Point(64, 80)
        Me.TxtEstado.MaxLength = 6
        Me.TxtEstado.Name = "TxtEstado"
        Me.TxtEstado.Size = New System.Drawing.Size(80, 22)
        Me.TxtEstado.TabIndex = 35
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(6, 83)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 16)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "Estado:"
        '
        'LblEmpresa
        '
        Me.LblEmpresa.AutoSize = True
        Me.LblEmpresa.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEmpresa.ForeColor = System.Drawing.Color.Black
        Me.LblEmpresa.Location = New System.Drawing.Point(174, 83)
        Me.LblEmpresa.Name = "LblEmpresa"
        Me.LblEmpresa.Size = New System.Drawing.Size(66, 16)
        Me.LblEmpresa.TabIndex = 33
        Me.LblEmpresa.Text = "Empresa:"
        '
        'ImgFoto
        '
        Me.ImgFoto.BackColor = System.Drawing.SystemColors.Control
        Me.ImgFoto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ImgFoto.Location = New System.Drawing.Point(559, 80)
        Me.ImgFoto.Name = "ImgFoto"
        Me.ImgFoto.Size = New System.Drawing.Size(322, 242)
        Me.ImgFoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgFoto.TabIndex = 32
        Me.ImgFoto.TabStop = False
        '
        'LblCateg
        '
        Me.LblCateg.BackColor = System.Drawing.Color.White
        Me.LblCateg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCateg.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LblCateg.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCateg.ForeColor = System.Drawing.Color.Black
        Me.LblCateg.Location = New System.Drawing.Point(211, 15)
        Me.LblCateg.Name = "LblCateg"
        Me.LblCateg.Size = New System.Drawing.Size(130, 22)
        Me.LblCateg.TabIndex = 31
        Me.LblCateg.Text = "TRANSPORTISTA"
        Me.LblCateg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblCateg.Visible = False
        '
        'TxtVisitante
        '
        Me.TxtVisitante.BackColor = System.Drawing.Color.White
        Me.TxtVisitante.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtVisitante.Location = New System.Drawing.Point(211, 40)
        Me.TxtVisitante.MaxLength = 50
        Me.TxtVisitante.Name = "TxtVisitante"
        Me.TxtVisitante.Size = New System.Drawing.Size(333, 22)
        Me.TxtVisitante.TabIndex = 0
        '
        'LblVisitante
        '
        Me.LblVisitante.AutoSize = True
        Me.LblVisitante.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblVisitante.ForeColor = System.Drawing.Color.Black
        Me.LblVisitante.Location = New System.Drawing.Point(138, 43)
        Me.LblVisitante.Name = "LblVisitante"
        Me.LblVisitante.Size = New System.Drawing.Size(66, 16)
        Me.LblVisitante.TabIndex = 29
        Me.LblVisitante.Text = "Visitante:"
        '
        'TxtClave
        '
        Me.TxtClave.BackColor = System.Drawing.Color.PaleGreen
        Me.TxtClave.Enabled = False
        Me.TxtClave.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtClave.Location = New System.Drawing.Point(56, 40)
        Me.TxtClave.MaxLength = 6
        Me.TxtClave.Name = "TxtClave"
        Me.TxtClave.Size = New System.Drawing.Size(57, 22)
        Me.TxtClave.TabIndex = 28
        Me.TxtClave.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblClave
        '
        Me.LblClave.AutoSize = True
        Me.LblClave.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblClave.ForeColor = System.Drawing.Color.Black
        Me.LblClave.Location = New System.Drawing.Point(6, 43)
        Me.LblClave.Name = "LblClave"
        Me.LblClave.Size = New System.Drawing.Size(47, 16)
        Me.LblClave.TabIndex = 27
        Me.LblClave.Text = "Clave:"
        '
        'BtnMultiple
        '
        Me.BtnMultiple.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnMultiple.Enabled = False
        Me.BtnMultiple.Image = Global.SIREV_VS2019.My.Resources.Resources.VisitaMultiple_T
        Me.BtnMultiple.Location = New System.Drawing.Point(200, 333)
        Me.BtnMultiple.Name = "BtnMultiple"
        Me.BtnMultiple.Size = New System.Drawing.Size(54, 54)
        Me.BtnMultiple.TabIndex = 72
        Me.BtnMultiple.TabStop = False
        Me.BtnMultiple.UseVisualStyleBackColor = True
        '
        'TimHora
        '
        Me.TimHora.Enabled = True
        Me.TimHora.Interval = 1000
        '
        'TimEspera
        '
        Me.TimEspera.Interval = 300000
        '
        'TimFoto
        '
        Me.TimFoto.Interval = 500
        '
        'TimCitasWeb
        '
        Me.TimCitasWeb.Interval = 900000
        '
        'TimQuitaMsg
        '
        Me.TimQuitaMsg.Interval = 3000
        '
        'GpoSalidas
        '
        Me.GpoSalidas.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GpoSalidas.Controls.Add(Me.LblSalVis)
        Me.GpoSalidas.Controls.Add(Me.LblGafEtiq)
        Me.GpoSalidas.Controls.Add(Me.LblNombre)
        Me.GpoSalidas.Controls.Add(Me.BtnDetalle)
        Me.GpoSalidas.Controls.Add(Me.BtnAct)
        Me.GpoSalidas.Controls.Add(Me.ComNombre)
        Me.GpoSalidas.Controls.Add(Me.TxtCveSal)
        Me.GpoSalidas.Controls.Add(Me.LblCveSal)
        Me.GpoSalidas.Controls.Add(Me.BtnSalida)
        Me.GpoSalidas.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GpoSalidas.ForeColor = System.Drawing.Color.Blue
        Me.GpoSalidas.Location = New System.Drawing.Point(199, 414)
        Me.GpoSalidas.Name = "GpoSalidas"
        Me.GpoSalidas.Size = New System.Drawing.Size(707, 74)
        Me.GpoSalidas.TabIndex = 28
        Me.GpoSalidas.TabStop = False
        Me.GpoSalidas.Text = " Visitantes adentro: "
        '
        'LblSalVis
        '
        Me.LblSalVis.AutoSize = True
        Me.LblSalVis.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSalVis.ForeColor = System.Drawing.Color.Black
        Me.LblSalVis.Location = New System.Drawing.Point(506, 23)
        Me.LblSalVis.Name = "LblSalVis"
        Me.LblSalVis.Size = New System.Drawing.Size(60, 16)
        Me.LblSalVis.TabIndex = 69
        Me.LblSalVis.Text = "Cve Vte "
        '
        'LblGafEtiq
        '
        Me.LblGafEtiq.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblGafEtiq.ForeColor = System.Drawing.Color.Black
        Me.LblGafEtiq.Location = New System.Drawing.Point(438, 22)
        Me.LblGafEtiq.Name = "LblGafEtiq"
        Me.LblGafEtiq.Size = New System.Drawing.Size(65, 17)
        Me.LblGafEtiq.TabIndex = 68
        Me.LblGafEtiq.Text = "Gafete"
        Me.LblGafEtiq.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblNombre
        '
        Me.LblNombre.AutoSize = True
        Me.LblNombre.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNombre.ForeColor = System.Drawing.Color.Black
        Me.LblNombre.Location = New System.Drawing.Point(88, 23)
        Me.LblNombre.Name = "LblNombre"
        Me.LblNombre.Size = New System.Drawing.Size(62, 16)
        Me.LblNombre.TabIndex = 67
        Me.LblNombre.Text = "Visitante"
        '
        'BtnDetalle
        '
        Me.BtnDetalle.BackColor = System.Drawing.Color.DarkGreen
        Me.BtnDetalle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDetalle.ForeColor = System.Drawing.Color.White
        Me.BtnDetalle.Location = New System.Drawing.Point(195, 14)
        Me.BtnDetalle.Name = "BtnDetalle"
        Me.BtnDetalle.Size = New System.Drawing.Size(196, 24)
        Me.BtnDetalle.TabIndex = 66
        Me.BtnDetalle.TabStop = False
        Me.BtnDetalle.Text = "Ver de&talles del Visitante"
        Me.BtnDetalle.UseVisualStyleBackColor = False
        '
        'BtnAct
        '
        Me.BtnAct.AutoSize = True
        Me.BtnAct.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAct.Image = Global.SIREV_VS2019.My.Resources.Resources.RefrescaLista_T
        Me.BtnAct.Location = New System.Drawing.Point(599, 35)
        Me.BtnAct.Name = "BtnAct"
        Me.BtnAct.Size = New System.Drawing.Size(31, 31)
        Me.BtnAct.TabIndex = 65
        Me.BtnAct.TabStop = False
        Me.ToolMsg.SetToolTip(Me.BtnAct, " Actualiza y recarga lista de Visitantes que estan dentro ")
        Me.BtnAct.UseVisualStyleBackColor = True
        '
        'ComNombre
        '
        Me.ComNombre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComNombre.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComNombre.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComNombre.FormattingEnabled = True
        Me.ComNombre.Location = New System.Drawing.Point(83, 40)
        Me.ComNombre.Name = "ComNombre"
        Me.ComNombre.Size = New System.Drawing.Size(501, 24)
        Me.ComNombre.TabIndex = 12
        '
        'TxtCveSal
        '
        Me.TxtCveSal.BackColor = System.Drawing.Color.White
        Me.TxtCveSal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCveSal.Location = New System.Drawing.Point(12, 40)
        Me.TxtCveSal.MaxLength = 6
        Me.TxtCveSal.Name = "TxtCveSal"
        Me.TxtCveSal.Size = New System.Drawing.Size(57, 22)
        Me.TxtCveSal.TabIndex = 11
        Me.TxtCveSal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblCveSal
        '
        Me.LblCveSal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCveSal.ForeColor = System.Drawing.Color.Black
        Me.LblCveSal.Location = New System.Drawing.Point(6, 23)
        Me.LblCveSal.Name = "LblCveSal"
        Me.LblCveSal.Size = New System.Drawing.Size(66, 16)
        Me.LblCveSal.TabIndex = 45
        Me.LblCveSal.Text = "Clave"
        Me.LblCveSal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnSalida
        '
        Me.BtnSalida.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSalida.Image = Global.SIREV_VS2019.My.Resources.Resources.SalidaVisitante_T
        Me.BtnSalida.Location = New System.Drawing.Point(643, 12)
        Me.BtnSalida.Name = "BtnSalida"
        Me.BtnSalida.Size = New System.Drawing.Size(54, 54)
        Me.BtnSalida.TabIndex = 44
        Me.BtnSalida.TabStop = False
        Me.ToolMsg.SetToolTip(Me.BtnSalida, " Registrar la salida del Visitante elegido ")
        Me.BtnSalida.UseVisualStyleBackColor = True
        '
        'ImgLogito
        '
        Me.ImgLogito.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ImgLogito.Location = New System.Drawing.Point(199, 494)
        Me.ImgLogito.Name = "ImgLogito"
        Me.ImgLogito.Size = New System.Drawing.Size(161, 121)
        Me.ImgLogito.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgLogito.TabIndex = 33
        Me.ImgLogito.TabStop = False
        Me.ImgLogito.Visible = False
        '
        'ImgLogoPelleza
        '
        Me.ImgLogoPelleza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ImgLogoPelleza.Image = Global.SIREV_VS2019.My.Resources.Resources.LogoPelleza
        Me.ImgLogoPelleza.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ImgLogoPelleza.Location = New System.Drawing.Point(12, 670)
        Me.ImgLogoPelleza.Name = "ImgLogoPelleza"
        Me.ImgLogoPelleza.Size = New System.Drawing.Size(145, 46)
        Me.ImgLogoPelleza.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgLogoPelleza.TabIndex = 34
        Me.ImgLogoPelleza.TabStop = False
        '
        'ImgSirev
        '
        Me.ImgSirev.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ImgSirev.Image = Global.SIREV_VS2019.My.Resources.Resources.QRPellezaSirev
        Me.ImgSirev.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ImgSirev.Location = New System.Drawing.Point(836, 646)
        Me.ImgSirev.Name = "ImgSirev"
        Me.ImgSirev.Size = New System.Drawing.Size(70, 70)
        Me.ImgSirev.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgSirev.TabIndex = 35
        Me.ImgSirev.TabStop = False
        '
        'GpoEquipos
        '
        Me.GpoEquipos.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GpoEquipos.Controls.Add(Me.LstEquipos)
        Me.GpoEquipos.Controls.Add(Me.LblEquipos)
        Me.GpoEquipos.Controls.Add(Me.BtnSalEq)
        Me.GpoEquipos.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GpoEquipos.ForeColor = System.Drawing.Color.Blue
        Me.GpoEquipos.Location = New System.Drawing.Point(382, 494)
        Me.GpoEquipos.Name = "GpoEquipos"
        Me.GpoEquipos.Size = New System.Drawing.Size(524, 126)
        Me.GpoEquipos.TabIndex = 36
        Me.GpoEquipos.TabStop = False
        Me.GpoEquipos.Text = " Equipo que Ingreso el Visitante: "
        Me.GpoEquipos.Visible = False
        '
        'LstEquipos
        '
        Me.LstEquipos.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LstEquipos.FormattingEnabled = True
        Me.LstEquipos.ItemHeight = 16
        Me.LstEquipos.Location = New System.Drawing.Point(12, 45)
        Me.LstEquipos.Name = "LstEquipos"
        Me.LstEquipos.Size = New System.Drawing.Size(439, 68)
        Me.LstEquipos.TabIndex = 68
        '
        'LblEquipos
        '
        Me.LblEquipos.AutoSize = True
        Me.LblEquipos.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEquipos.ForeColor = System.Drawing.Color.Black
        Me.LblEquipos.Location = New System.Drawing.Point(9, 27)
        Me.LblEquipos.Name = "LblEquipos"
        Me.LblEquipos.Size = New System.Drawing.Size(356, 16)
        Me.LblEquipos.TabIndex = 67
        Me.LblEquipos.Text = " Folio         Seleccione el Equipo, al que le dara Salida"
        '
        'BtnSalEq
        '
        Me.BtnSalEq.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSalEq.Image = Global.SIREV_VS2019.My.Resources.Resources.SalidaEquipo_T
        Me.BtnSalEq.Location = New System.Drawing.Point(463, 51)
        Me.BtnSalEq.Name = "BtnSalEq"
        Me.BtnSalEq.Size = New System.Drawing.Size(54, 54)
        Me.BtnSalEq.TabIndex = 44
        Me.BtnSalEq.TabStop = False
        Me.ToolMsg.SetToolTip(Me.BtnSalEq, " Verificar y darle Salida al Equipo ")
        Me.BtnSalEq.UseVisualStyleBackColor = True
        '
        'LblFecha
        '
        Me.LblFecha.BackColor = System.Drawing.Color.Transparent
        Me.LblFecha.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFecha.ForeColor = System.Drawing.Color.White
        Me.LblFecha.Location = New System.Drawing.Point(333, 647)
        Me.LblFecha.Name = "LblFecha"
        Me.LblFecha.Size = New System.Drawing.Size(361, 22)
        Me.LblFecha.TabIndex = 68
        Me.LblFecha.Text = "Miércoles, 18 de Noviembre de 2020"
        Me.LblFecha.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblHora
        '
        Me.LblHora.BackColor = System.Drawing.Color.Transparent
        Me.LblHora.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblHora.ForeColor = System.Drawing.Color.White
        Me.LblHora.Location = New System.Drawing.Point(349, 676)
        Me.LblHora.Name = "LblHora"
        Me.LblHora.Size = New System.Drawing.Size(331, 34)
        Me.LblHora.TabIndex = 69
        Me.LblHora.Text = "05:43:57 p.m."
        Me.LblHora.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ImgNuevaVis
        '
        Me.ImgNuevaVis.Image = Global.SIREV_VS2019.My.Resources.Resources.NuevaVisita_T
        Me.ImgNuevaVis.Location = New System.Drawing.Point(179, 670)
        Me.ImgNuevaVis.Name = "ImgNuevaVis"
        Me.ImgNuevaVis.Size = New System.Drawing.Size(48, 48)
        Me.ImgNuevaVis.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImgNuevaVis.TabIndex = 70
        Me.ImgNuevaVis.TabStop = False
        Me.ImgNuevaVis.Visible = False
        '
        'ImgCancelaVis
        '
        Me.ImgCancelaVis.Image = Global.SIREV_VS2019.My.Resources.Resources.CancelaVisita_T
        Me.ImgCancelaVis.Location = New System.Drawing.Point(233, 670)
        Me.ImgCancelaVis.Name = "ImgCancelaVis"
        Me.ImgCancelaVis.Size = New System.Drawing.Size(48, 48)
        Me.ImgCancelaVis.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImgCancelaVis.TabIndex = 71
        Me.ImgCancelaVis.TabStop = False
        Me.ImgCancelaVis.Visible = False
        '
        'TimCred
        '
        Me.TimCred.Interval = 500
        '
        'ImgEscaner
        '
        Me.ImgEscaner.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ImgEscaner.Image = Global.SIREV_VS2019.My.Resources.Resources.RegSinID_CH
        Me.ImgEscaner.Location = New System.Drawing.Point(754, 660)
        Me.ImgEscaner.Name = "ImgEscaner"
        Me.ImgEscaner.Size = New System.Drawing.Size(75, 56)
        Me.ImgEscaner.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgEscaner.TabIndex = 77
        Me.ImgEscaner.TabStop = False
        Me.ImgEscaner.Visible = False
        '
        'GpoUltEmpl
        '
        Me.GpoUltEmpl.Controls.Add(Me.ImgUltEmpl)
        Me.GpoUltEmpl.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GpoUltEmpl.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GpoUltEmpl.ForeColor = System.Drawing.Color.Blue
        Me.GpoUltEmpl.Location = New System.Drawing.Point(12, 524)
        Me.GpoUltEmpl.Name = "GpoUltEmpl"
        Me.GpoUltEmpl.Size = New System.Drawing.Size(145, 140)
        Me.GpoUltEmpl.TabIndex = 78
        Me.GpoUltEmpl.TabStop = False
        Me.GpoUltEmpl.Text = "Ultimo Empleado Registrado"
        Me.GpoUltEmpl.Visible = False
        '
        'ImgUltEmpl
        '
        Me.ImgUltEmpl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ImgUltEmpl.Location = New System.Drawing.Point(0, 32)
        Me.ImgUltEmpl.Name = "ImgUltEmpl"
        Me.ImgUltEmpl.Size = New System.Drawing.Size(146, 108)
        Me.ImgUltEmpl.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgUltEmpl.TabIndex = 76
        Me.ImgUltEmpl.TabStop = False
        '
        'SirevRegVis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BackgroundImage = Global.SIREV_VS2019.My.Resources.Resources.FondoSirevLargo
        Me.ClientSize = New System.Drawing.Size(921, 728)
        Me.Controls.Add(Me.GpoUltEmpl)
        Me.Controls.Add(Me.ImgEscaner)
        Me.Controls.Add(Me.ImgCancelaVis)
        Me.Controls.Add(Me.ImgNuevaVis)
        Me.Controls.Add(Me.LblHora)
        Me.Controls.Add(Me.LblFecha)
        Me.Controls.Add(Me.GpoEquipos)
        Me.Controls.Add(Me.ImgSirev)
        Me.Controls.Add(Me.ImgLogoPelleza)
        Me.Controls.Add(Me.ImgLogito)
        Me.Controls.Add(Me.GpoSalidas)
        Me.Controls.Add(Me.GpoEntradas)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Location = New System.Drawing.Point(6, 6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SirevRegVis"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "REGISTRO DE VISITAS"
        Me.GpoEntradas.ResumeLayout(False)
        Me.GpoEntradas.PerformLayout()
        Me.GpoCred.ResumeLayout(False)
        CType(Me.ImgCred, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanCitasWeb.ResumeLayout(False)
        Me.PanQR.ResumeLayout(False)
        Me.PanQR.PerformLayout()
        CType(Me.ImgQR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGrdVtes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgFoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GpoSalidas.ResumeLayout(False)
        Me.GpoSalidas.PerformLayout()
        CType(Me.ImgLogito, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgLogoPelleza, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgSirev, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GpoEquipos.ResumeLayout(False)
        Me.GpoEquipos.PerformLayout()
        CType(Me.ImgNuevaVis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgCancelaVis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgEscaner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GpoUltEmpl.ResumeLayout(False)
        CType(Me.ImgUltEmpl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

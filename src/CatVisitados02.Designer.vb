<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CatVisitados02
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblColor = New System.Windows.Forms.Label()
        Me.TxtClave = New System.Windows.Forms.TextBox()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.ComArea = New System.Windows.Forms.ComboBox()
        Me.ToolAbc = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnEliminaFoto = New System.Windows.Forms.Button()
        Me.BtnGenCodBar = New System.Windows.Forms.Button()
        Me.ComEmpresa = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtPiso = New System.Windows.Forms.TextBox()
        Me.LblUbic = New System.Windows.Forms.Label()
        Me.TxtExtension = New System.Windows.Forms.TextBox()
        Me.TxtExtAsist = New System.Windows.Forms.TextBox()
        Me.ComStat = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LblVieneDe = New System.Windows.Forms.Label()
        Me.BtnAceptar = New System.Windows.Forms.Button()
        Me.BtnCancelar = New System.Windows.Forms.Button()
        Me.PanAsist = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ImgFoto = New System.Windows.Forms.PictureBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtFolEmp = New System.Windows.Forms.TextBox()
        Me.LblStatus = New System.Windows.Forms.Label()
        Me.ComAviso = New System.Windows.Forms.ComboBox()
        Me.LblAsist = New System.Windows.Forms.Label()
        Me.TimeFoto = New System.Windows.Forms.Timer(Me.components)
        Me.SF_CodBar = New System.Windows.Forms.SaveFileDialog()
        Me.PanAsist.SuspendLayout()
        CType(Me.ImgFoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Enabled = False
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(68, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Clave:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(301, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(144, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Nombre del Visitado :"
        '
        'LblColor
        '
        Me.LblColor.AutoSize = True
        Me.LblColor.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblColor.Location = New System.Drawing.Point(437, 84)
        Me.LblColor.Name = "LblColor"
        Me.LblColor.Size = New System.Drawing.Size(101, 16)
        Me.LblColor.TabIndex = 2
        Me.LblColor.Text = "Departamento:"
        Me.LblColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtClave
        '
        Me.TxtClave.BackColor = System.Drawing.Color.White
        Me.TxtClave.Enabled = False
        Me.TxtClave.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtClave.Location = New System.Drawing.Point(57, 40)
        Me.TxtClave.MaxLength = 6
        Me.TxtClave.Name = "TxtClave"
        Me.TxtClave.Size = New System.Drawing.Size(73, 22)
        Me.TxtClave.TabIndex = 0
        Me.TxtClave.Text = "Pendiente"
        Me.TxtClave.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtNombre
        '
        Me.TxtNombre.BackColor = System.Drawing.Color.White
        Me.TxtNombre.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNombre.Location = New System.Drawing.Point(179, 40)
        Me.TxtNombre.MaxLength = 40
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(390, 22)
        Me.TxtNombre.TabIndex = 1
        '
        'ComArea
        '
        Me.ComArea.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComArea.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComArea.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComArea.FormattingEnabled = True
        Me.ComArea.Location = New System.Drawing.Point(359, 103)
        Me.ComArea.Name = "ComArea"
        Me.ComArea.Size = New System.Drawing.Size(235, 24)
        Me.ComArea.TabIndex = 3
        '
        'BtnEliminaFoto
        '
        Me.BtnEliminaFoto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnEliminaFoto.Image = My.Resources.Resources.DesechaFoto_T
        Me.BtnEliminaFoto.Location = New System.Drawing.Point(16, 148)
        Me.BtnEliminaFoto.Name = "BtnEliminaFoto"
        Me.BtnEliminaFoto.Size = New System.Drawing.Size(54, 54)
        Me.BtnEliminaFoto.TabIndex = 39
        Me.BtnEliminaFoto.TabStop = False
        Me.ToolAbc.SetToolTip(Me.BtnEliminaFoto, " Desechar Foto ")
        Me.BtnEliminaFoto.UseVisualStyleBackColor = True
        Me.BtnEliminaFoto.Visible = False
        '
        'BtnGenCodBar
        '
        Me.BtnGenCodBar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnGenCodBar.Image = My.Resources.Resources.GeneraCodBar_T
        Me.BtnGenCodBar.Location = New System.Drawing.Point(16, 292)
        Me.BtnGenCodBar.Name = "BtnGenCodBar"
        Me.BtnGenCodBar.Size = New System.Drawing.Size(54, 54)
        Me.BtnGenCodBar.TabIndex = 42
        Me.BtnGenCodBar.TabStop = False
        Me.ToolAbc.SetToolTip(Me.BtnGenCodBar, " Generar Codigo de Barras para Credencial del Empleado ")
        Me.BtnGenCodBar.UseVisualStyleBackColor = True
        '
        'ComEmpresa
        '
        Me.ComEmpresa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComEmpresa.Enabled = False
        Me.ComEmpresa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComEmpresa.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComEmpresa.FormattingEnabled = True
        Me.ComEmpresa.Location = New System.Drawing.Point(27, 103)
        Me.ComEmpresa.Name = "ComEmpresa"
        Me.ComEmpresa.Size = New System.Drawing.Size(310, 24)
        Me.ComEmpresa.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Enabled = False
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(146, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 16)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Empresa:"
        '
        'TxtPiso
        '
        Me.TxtPiso.BackColor = System.Drawing.Color.White
        Me.TxtPiso.Enabled = False
        Me.TxtPiso.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPiso.Location = New System.Drawing.Point(57, 184)
        Me.TxtPiso.MaxLength = 5
        Me.TxtPiso.Name = "TxtPiso"
        Me.TxtPiso.Size = New System.Drawing.Size(73, 22)
        Me.TxtPiso.TabIndex = 4
        '
        'LblUbic
        '
        Me.LblUbic.Enabled = False
        Me.LblUbic.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUbic.Location = New System.Drawing.Point(52, 165)
        Me.LblUbic.Name = "LblUbic"
        Me.LblUbic.Size = New System.Drawing.Size(82, 16)
        Me.LblUbic.TabIndex = 13
        Me.LblUbic.Text = "Ubicación:"
        Me.LblUbic.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtExtension
        '
        Me.TxtExtension.BackColor = System.Drawing.Color.White
        Me.TxtExtension.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtExtension.Location = New System.Drawing.Point(187, 184)
        Me.TxtExtension.MaxLength = 5
        Me.TxtExtension.Name = "TxtExtension"
        Me.TxtExtension.Size = New System.Drawing.Size(73, 22)
        Me.TxtExtension.TabIndex = 5
        Me.TxtExtension.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtExtAsist
        '
        Me.TxtExtAsist.BackColor = System.Drawing.Color.White
        Me.TxtExtAsist.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtExtAsist.Location = New System.Drawing.Point(322, 184)
        Me.TxtExtAsist.MaxLength = 5
        Me.TxtExtAsist.Name = "TxtExtAsist"
        Me.TxtExtAsist.Size = New System.Drawing.Size(73, 22)
        Me.TxtExtAsist.TabIndex = 6
        Me.TxtExtAsist.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ComStat
        '
        Me.ComStat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComStat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComStat.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComStat.FormattingEnabled = True
        Me.ComStat.Location = New System.Drawing.Point(455, 184)
        Me.ComStat.Name = "ComStat"
        Me.ComStat.Size = New System.Drawing.Size(114, 24)
        Me.ComStat.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(190, 144)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 37)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Extensión directa:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(325, 144)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 37)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Extensión asistente:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(484, 164)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 16)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Estado:"
        '
        'LblVieneDe
        '
        Me.LblVieneDe.AutoSize = True
        Me.LblVieneDe.Location = New System.Drawing.Point(301, 675)
        Me.LblVieneDe.Name = "LblVieneDe"
        Me.LblVieneDe.Size = New System.Drawing.Size(14, 13)
        Me.LblVieneDe.TabIndex = 28
        Me.LblVieneDe.Text = "C"
        Me.LblVieneDe.Visible = False
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAceptar.Image = My.Resources.Resources.GrabaRegistro_T
        Me.BtnAceptar.Location = New System.Drawing.Point(100, 660)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(54, 54)
        Me.BtnAceptar.TabIndex = 10
        Me.BtnAceptar.UseVisualStyleBackColor = True
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCancelar.Image = My.Resources.Resources.AbandonaProceso_T
        Me.BtnCancelar.Location = New System.Drawing.Point(470, 660)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(54, 54)
        Me.BtnCancelar.TabIndex = 11
        Me.BtnCancelar.UseVisualStyleBackColor = True
        '
        'PanAsist
        '
        Me.PanAsist.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanAsist.Controls.Add(Me.BtnGenCodBar)
        Me.PanAsist.Controls.Add(Me.Label7)
        Me.PanAsist.Controls.Add(Me.ImgFoto)
        Me.PanAsist.Controls.Add(Me.BtnEliminaFoto)
        Me.PanAsist.Controls.Add(Me.Label8)
        Me.PanAsist.Controls.Add(Me.TxtFolEmp)
        Me.PanAsist.Controls.Add(Me.LblStatus)
        Me.PanAsist.Controls.Add(Me.ComAviso)
        Me.PanAsist.Location = New System.Drawing.Point(89, 236)
        Me.PanAsist.Name = "PanAsist"
        Me.PanAsist.Size = New System.Drawing.Size(448, 399)
        Me.PanAsist.TabIndex = 36
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(155, 101)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(201, 16)
        Me.Label7.TabIndex = 41
        Me.Label7.Text = "FOTOGRAFIA DEL EMPLEADO:"
        '
        'ImgFoto
        '
        Me.ImgFoto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ImgFoto.Location = New System.Drawing.Point(76, 123)
        Me.ImgFoto.Name = "ImgFoto"
        Me.ImgFoto.Size = New System.Drawing.Size(322, 242)
        Me.ImgFoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgFoto.TabIndex = 40
        Me.ImgFoto.TabStop = False
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(32, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(86, 37)
        Me.Label8.TabIndex = 38
        Me.Label8.Text = "Folio Empleado:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'TxtFolEmp
        '
        Me.TxtFolEmp.BackColor = System.Drawing.Color.White
        Me.TxtFolEmp.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFolEmp.Location = New System.Drawing.Point(26, 50)
        Me.TxtFolEmp.MaxLength = 10
        Me.TxtFolEmp.Name = "TxtFolEmp"
        Me.TxtFolEmp.Size = New System.Drawing.Size(99, 22)
        Me.TxtFolEmp.TabIndex = 8
        '
        'LblStatus
        '
        Me.LblStatus.AutoSize = True
        Me.LblStatus.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStatus.Location = New System.Drawing.Point(257, 31)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.Size = New System.Drawing.Size(100, 16)
        Me.LblStatus.TabIndex = 35
        Me.LblStatus.Text = "Acción / Aviso:"
        '
        'ComAviso
        '
        Me.ComAviso.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComAviso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComAviso.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComAviso.FormattingEnabled = True
        Me.ComAviso.Location = New System.Drawing.Point(219, 50)
        Me.ComAviso.Name = "ComAviso"
        Me.ComAviso.Size = New System.Drawing.Size(179, 24)
        Me.ComAviso.TabIndex = 9
        '
        'LblAsist
        '
        Me.LblAsist.AutoSize = True
        Me.LblAsist.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAsist.Location = New System.Drawing.Point(176, 228)
        Me.LblAsist.Name = "LblAsist"
        Me.LblAsist.Size = New System.Drawing.Size(264, 16)
        Me.LblAsist.TabIndex = 42
        Me.LblAsist.Text = "DATOS PARA CONTROL DE ASISTENCIA:"
        '
        'TimeFoto
        '
        Me.TimeFoto.Enabled = True
        Me.TimeFoto.Interval = 500
        '
        'CatVisitados02
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(622, 735)
        Me.Controls.Add(Me.LblAsist)
        Me.Controls.Add(Me.PanAsist)
        Me.Controls.Add(Me.LblVieneDe)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ComStat)
        Me.Controls.Add(Me.TxtExtAsist)
        Me.Controls.Add(Me.TxtExtension)
        Me.Controls.Add(Me.LblUbic)
        Me.Controls.Add(Me.TxtPiso)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ComEmpresa)
        Me.Controls.Add(Me.BtnAceptar)
        Me.Controls.Add(Me.BtnCancelar)
        Me.Controls.Add(Me.ComArea)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.TxtClave)
        Me.Controls.Add(Me.LblColor)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Location = New System.Drawing.Point(280, 60)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CatVisitados02"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ALTA DE VISITADO"
        Me.PanAsist.ResumeLayout(False)
        Me.PanAsist.PerformLayout()
        CType(Me.ImgFoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblColor As System.Windows.Forms.Label
    Friend WithEvents TxtClave As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents ComArea As System.Windows.Forms.ComboBox
    Friend WithEvents BtnAceptar As System.Windows.Forms.Button
    Friend WithEvents BtnCancelar As System.Windows.Forms.Button
    Friend WithEvents ToolAbc As System.Windows.Forms.ToolTip
    Friend WithEvents ComEmpresa As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtPiso As System.Windows.Forms.TextBox
    Friend WithEvents LblUbic As System.Windows.Forms.Label
    Friend WithEvents TxtExtension As System.Windows.Forms.TextBox
    Friend WithEvents TxtExtAsist As System.Windows.Forms.TextBox
    Friend WithEvents ComStat As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LblVieneDe As System.Windows.Forms.Label
    Friend WithEvents PanAsist As System.Windows.Forms.Panel
    Friend WithEvents LblStatus As System.Windows.Forms.Label
    Friend WithEvents ComAviso As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtFolEmp As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ImgFoto As System.Windows.Forms.PictureBox
    Friend WithEvents BtnEliminaFoto As System.Windows.Forms.Button
    Friend WithEvents LblAsist As System.Windows.Forms.Label
    Friend WithEvents TimeFoto As System.Windows.Forms.Timer
    Friend WithEvents BtnGenCodBar As System.Windows.Forms.Button
    Friend WithEvents SF_CodBar As System.Windows.Forms.SaveFileDialog
End Class

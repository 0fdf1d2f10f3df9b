<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sirev_RegDet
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
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblNomVte = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LblHoraVta = New System.Windows.Forms.Label()
        Me.LblPto = New System.Windows.Forms.Label()
        Me.LblComenta = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LblCveVte = New System.Windows.Forms.Label()
        Me.LblEmprVte = New System.Windows.Forms.Label()
        Me.LblFecVta = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.LblMot = New System.Windows.Forms.Label()
        Me.LblCom = New System.Windows.Forms.Label()
        Me.LblExtVtdo = New System.Windows.Forms.Label()
        Me.LblUbicVtdo = New System.Windows.Forms.Label()
        Me.LblDepVtdo = New System.Windows.Forms.Label()
        Me.LblNomVtdo = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.LblTitUbic = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.ImgFoto = New System.Windows.Forms.PictureBox()
        Me.BtnVerCred = New System.Windows.Forms.Button()
        Me.BtnCancelar = New System.Windows.Forms.Button()
        CType(Me.ImgFoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(18, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 18)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "Visitante:"
        '
        'LblNomVte
        '
        Me.LblNomVte.BackColor = System.Drawing.Color.Transparent
        Me.LblNomVte.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNomVte.ForeColor = System.Drawing.Color.White
        Me.LblNomVte.Location = New System.Drawing.Point(135, 20)
        Me.LblNomVte.Name = "LblNomVte"
        Me.LblNomVte.Size = New System.Drawing.Size(274, 50)
        Me.LblNomVte.TabIndex = 30
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(18, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 18)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "Empresa:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(18, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 18)
        Me.Label4.TabIndex = 32
        Me.Label4.Text = "Ultima Visita:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(18, 225)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 18)
        Me.Label5.TabIndex = 33
        Me.Label5.Text = "Motivo:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(18, 155)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(105, 18)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = "Hora Entrada:"
        '
        'LblHoraVta
        '
        Me.LblHoraVta.BackColor = System.Drawing.Color.Transparent
        Me.LblHoraVta.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblHoraVta.ForeColor = System.Drawing.Color.White
        Me.LblHoraVta.Location = New System.Drawing.Point(135, 155)
        Me.LblHoraVta.Name = "LblHoraVta"
        Me.LblHoraVta.Size = New System.Drawing.Size(274, 18)
        Me.LblHoraVta.TabIndex = 35
        '
        'LblPto
        '
        Me.LblPto.BackColor = System.Drawing.Color.Transparent
        Me.LblPto.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPto.ForeColor = System.Drawing.Color.White
        Me.LblPto.Location = New System.Drawing.Point(135, 190)
        Me.LblPto.Name = "LblPto"
        Me.LblPto.Size = New System.Drawing.Size(274, 18)
        Me.LblPto.TabIndex = 36
        '
        'LblComenta
        '
        Me.LblComenta.AutoSize = True
        Me.LblComenta.BackColor = System.Drawing.Color.Transparent
        Me.LblComenta.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblComenta.ForeColor = System.Drawing.Color.White
        Me.LblComenta.Location = New System.Drawing.Point(18, 260)
        Me.LblComenta.Name = "LblComenta"
        Me.LblComenta.Size = New System.Drawing.Size(102, 18)
        Me.LblComenta.TabIndex = 37
        Me.LblComenta.Text = "Comentarios:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(480, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(67, 18)
        Me.Label10.TabIndex = 38
        Me.Label10.Text = "Número:"
        '
        'LblCveVte
        '
        Me.LblCveVte.BackColor = System.Drawing.Color.Transparent
        Me.LblCveVte.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCveVte.ForeColor = System.Drawing.Color.White
        Me.LblCveVte.Location = New System.Drawing.Point(553, 20)
        Me.LblCveVte.Name = "LblCveVte"
        Me.LblCveVte.Size = New System.Drawing.Size(62, 18)
        Me.LblCveVte.TabIndex = 39
        '
        'LblEmprVte
        '
        Me.LblEmprVte.BackColor = System.Drawing.Color.Transparent
        Me.LblEmprVte.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEmprVte.ForeColor = System.Drawing.Color.White
        Me.LblEmprVte.Location = New System.Drawing.Point(135, 70)
        Me.LblEmprVte.Name = "LblEmprVte"
        Me.LblEmprVte.Size = New System.Drawing.Size(274, 50)
        Me.LblEmprVte.TabIndex = 40
        '
        'LblFecVta
        '
        Me.LblFecVta.BackColor = System.Drawing.Color.Transparent
        Me.LblFecVta.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFecVta.ForeColor = System.Drawing.Color.White
        Me.LblFecVta.Location = New System.Drawing.Point(135, 120)
        Me.LblFecVta.Name = "LblFecVta"
        Me.LblFecVta.Size = New System.Drawing.Size(274, 18)
        Me.LblFecVta.TabIndex = 41
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(18, 190)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(93, 18)
        Me.Label14.TabIndex = 42
        Me.Label14.Text = "Por Acceso:"
        '
        'LblMot
        '
        Me.LblMot.BackColor = System.Drawing.Color.Transparent
        Me.LblMot.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMot.ForeColor = System.Drawing.Color.White
        Me.LblMot.Location = New System.Drawing.Point(135, 225)
        Me.LblMot.Name = "LblMot"
        Me.LblMot.Size = New System.Drawing.Size(274, 18)
        Me.LblMot.TabIndex = 43
        '
        'LblCom
        '
        Me.LblCom.BackColor = System.Drawing.Color.Transparent
        Me.LblCom.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCom.ForeColor = System.Drawing.Color.White
        Me.LblCom.Location = New System.Drawing.Point(135, 260)
        Me.LblCom.Name = "LblCom"
        Me.LblCom.Size = New System.Drawing.Size(530, 54)
        Me.LblCom.TabIndex = 44
        '
        'LblExtVtdo
        '
        Me.LblExtVtdo.BackColor = System.Drawing.Color.Transparent
        Me.LblExtVtdo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblExtVtdo.ForeColor = System.Drawing.Color.White
        Me.LblExtVtdo.Location = New System.Drawing.Point(135, 435)
        Me.LblExtVtdo.Name = "LblExtVtdo"
        Me.LblExtVtdo.Size = New System.Drawing.Size(530, 18)
        Me.LblExtVtdo.TabIndex = 47
        '
        'LblUbicVtdo
        '
        Me.LblUbicVtdo.BackColor = System.Drawing.Color.Transparent
        Me.LblUbicVtdo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUbicVtdo.ForeColor = System.Drawing.Color.White
        Me.LblUbicVtdo.Location = New System.Drawing.Point(135, 400)
        Me.LblUbicVtdo.Name = "LblUbicVtdo"
        Me.LblUbicVtdo.Size = New System.Drawing.Size(530, 18)
        Me.LblUbicVtdo.TabIndex = 48
        '
        'LblDepVtdo
        '
        Me.LblDepVtdo.BackColor = System.Drawing.Color.Transparent
        Me.LblDepVtdo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDepVtdo.ForeColor = System.Drawing.Color.White
        Me.LblDepVtdo.Location = New System.Drawing.Point(135, 365)
        Me.LblDepVtdo.Name = "LblDepVtdo"
        Me.LblDepVtdo.Size = New System.Drawing.Size(530, 18)
        Me.LblDepVtdo.TabIndex = 49
        '
        'LblNomVtdo
        '
        Me.LblNomVtdo.BackColor = System.Drawing.Color.Transparent
        Me.LblNomVtdo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNomVtdo.ForeColor = System.Drawing.Color.White
        Me.LblNomVtdo.Location = New System.Drawing.Point(135, 330)
        Me.LblNomVtdo.Name = "LblNomVtdo"
        Me.LblNomVtdo.Size = New System.Drawing.Size(530, 18)
        Me.LblNomVtdo.TabIndex = 50
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(18, 435)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(80, 18)
        Me.Label22.TabIndex = 51
        Me.Label22.Text = "Extensión:"
        '
        'LblTitUbic
        '
        Me.LblTitUbic.AutoSize = True
        Me.LblTitUbic.BackColor = System.Drawing.Color.Transparent
        Me.LblTitUbic.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitUbic.ForeColor = System.Drawing.Color.White
        Me.LblTitUbic.Location = New System.Drawing.Point(18, 400)
        Me.LblTitUbic.Name = "LblTitUbic"
        Me.LblTitUbic.Size = New System.Drawing.Size(82, 18)
        Me.LblTitUbic.TabIndex = 52
        Me.LblTitUbic.Text = "Ubicación:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(18, 365)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(112, 18)
        Me.Label24.TabIndex = 53
        Me.Label24.Text = "Departamento:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(18, 330)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(65, 18)
        Me.Label25.TabIndex = 54
        Me.Label25.Text = "Visita a:"
        '
        'ImgFoto
        '
        Me.ImgFoto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ImgFoto.Location = New System.Drawing.Point(423, 41)
        Me.ImgFoto.Name = "ImgFoto"
        Me.ImgFoto.Size = New System.Drawing.Size(242, 182)
        Me.ImgFoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgFoto.TabIndex = 45
        Me.ImgFoto.TabStop = False
        Me.ImgFoto.Visible = False
        '
        'BtnVerCred
        '
        Me.BtnVerCred.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnVerCred.Enabled = False
        Me.BtnVerCred.Image = My.Resources.Resources.Credencial_T
        Me.BtnVerCred.Location = New System.Drawing.Point(138, 474)
        Me.BtnVerCred.Name = "BtnVerCred"
        Me.BtnVerCred.Size = New System.Drawing.Size(54, 54)
        Me.BtnVerCred.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.BtnVerCred, " Ver Identificación ")
        Me.BtnVerCred.UseVisualStyleBackColor = True
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCancelar.Image = My.Resources.Resources.AbandonaProceso_T
        Me.BtnCancelar.Location = New System.Drawing.Point(513, 474)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(54, 54)
        Me.BtnCancelar.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.BtnCancelar, " Cerrar Ventana ")
        Me.BtnCancelar.UseVisualStyleBackColor = True
        '
        'Sirev_RegDet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(685, 544)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.LblTitUbic)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.LblNomVtdo)
        Me.Controls.Add(Me.LblDepVtdo)
        Me.Controls.Add(Me.LblUbicVtdo)
        Me.Controls.Add(Me.LblExtVtdo)
        Me.Controls.Add(Me.ImgFoto)
        Me.Controls.Add(Me.LblCom)
        Me.Controls.Add(Me.LblMot)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.LblFecVta)
        Me.Controls.Add(Me.LblEmprVte)
        Me.Controls.Add(Me.LblCveVte)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.LblComenta)
        Me.Controls.Add(Me.LblPto)
        Me.Controls.Add(Me.LblHoraVta)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LblNomVte)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnVerCred)
        Me.Controls.Add(Me.BtnCancelar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Location = New System.Drawing.Point(240, 100)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Sirev_RegDet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "DETALLE DE EVENTO DE VISITA"
        CType(Me.ImgFoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents BtnCancelar As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents BtnVerCred As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents LblNomVte As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents LblHoraVta As Label
    Friend WithEvents LblPto As Label
    Friend WithEvents LblComenta As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents LblCveVte As Label
    Friend WithEvents LblEmprVte As Label
    Friend WithEvents LblFecVta As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents LblMot As Label
    Friend WithEvents LblCom As Label
    Friend WithEvents ImgFoto As PictureBox
    Friend WithEvents LblExtVtdo As Label
    Friend WithEvents LblUbicVtdo As Label
    Friend WithEvents LblDepVtdo As Label
    Friend WithEvents LblNomVtdo As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents LblTitUbic As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label25 As Label
End Class

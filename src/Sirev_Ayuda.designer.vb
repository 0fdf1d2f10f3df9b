<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sirev_Ayuda
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnManual = New System.Windows.Forms.Button()
        Me.ImgLogoPelleza = New System.Windows.Forms.PictureBox()
        Me.BtnCancelar = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblSirevVer = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LblEmpresa = New System.Windows.Forms.Label()
        Me.LblPelleza = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LinkMail = New System.Windows.Forms.LinkLabel()
        Me.LinkPelleza = New System.Windows.Forms.LinkLabel()
        Me.Label8 = New System.Windows.Forms.Label()
        CType(Me.ImgLogoPelleza, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnManual
        '
        Me.BtnManual.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnManual.Image = My.Resources.Resources.ManualSirev_T
        Me.BtnManual.Location = New System.Drawing.Point(56, 327)
        Me.BtnManual.Name = "BtnManual"
        Me.BtnManual.Size = New System.Drawing.Size(54, 54)
        Me.BtnManual.TabIndex = 40
        Me.ToolTip1.SetToolTip(Me.BtnManual, " Consultar Manual del Usuario ")
        Me.BtnManual.UseVisualStyleBackColor = True
        '
        'ImgLogoPelleza
        '
        Me.ImgLogoPelleza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ImgLogoPelleza.Image = My.Resources.Resources.LogoPelleza
        Me.ImgLogoPelleza.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ImgLogoPelleza.Location = New System.Drawing.Point(201, 12)
        Me.ImgLogoPelleza.Name = "ImgLogoPelleza"
        Me.ImgLogoPelleza.Size = New System.Drawing.Size(203, 65)
        Me.ImgLogoPelleza.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImgLogoPelleza.TabIndex = 28
        Me.ImgLogoPelleza.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ImgLogoPelleza, "pRUEBA")
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCancelar.Image = My.Resources.Resources.AbandonaProceso_T
        Me.BtnCancelar.Location = New System.Drawing.Point(500, 327)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(54, 54)
        Me.BtnCancelar.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.BtnCancelar, " Cerrar Ventana ")
        Me.BtnCancelar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(6, 92)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(596, 29)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "Sistema de Recepción de Visitantes"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblSirevVer
        '
        Me.LblSirevVer.BackColor = System.Drawing.Color.Transparent
        Me.LblSirevVer.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSirevVer.ForeColor = System.Drawing.Color.White
        Me.LblSirevVer.Location = New System.Drawing.Point(6, 118)
        Me.LblSirevVer.Name = "LblSirevVer"
        Me.LblSirevVer.Size = New System.Drawing.Size(598, 26)
        Me.LblSirevVer.TabIndex = 30
        Me.LblSirevVer.Text = "SIREV® versión 17.0"
        Me.LblSirevVer.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(6, 174)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(602, 26)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "Este producto fue desarrollado por:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblEmpresa
        '
        Me.LblEmpresa.BackColor = System.Drawing.Color.Transparent
        Me.LblEmpresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEmpresa.ForeColor = System.Drawing.Color.White
        Me.LblEmpresa.Location = New System.Drawing.Point(6, 149)
        Me.LblEmpresa.Name = "LblEmpresa"
        Me.LblEmpresa.Size = New System.Drawing.Size(602, 26)
        Me.LblEmpresa.TabIndex = 32
        Me.LblEmpresa.Text = "EMPRESA DE EJEMPLO"
        Me.LblEmpresa.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblPelleza
        '
        Me.LblPelleza.BackColor = System.Drawing.Color.Transparent
        Me.LblPelleza.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPelleza.ForeColor = System.Drawing.Color.White
        Me.LblPelleza.Location = New System.Drawing.Point(6, 195)
        Me.LblPelleza.Name = "LblPelleza"
        Me.LblPelleza.Size = New System.Drawing.Size(602, 26)
        Me.LblPelleza.TabIndex = 33
        Me.LblPelleza.Text = "PELLEZA 2002 - 2021"
        Me.LblPelleza.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(6, 227)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(602, 26)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = "Soporte en México al Telefono: 55 5555 0100"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(171, 253)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 20)
        Me.Label7.TabIndex = 35
        Me.Label7.Text = "Contáctanos:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LinkMail
        '
        Me.LinkMail.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LinkMail.AutoSize = True
        Me.LinkMail.BackColor = System.Drawing.Color.Transparent
        Me.LinkMail.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkMail.LinkColor = System.Drawing.Color.Blue
        Me.LinkMail.Location = New System.Drawing.Point(275, 253)
        Me.LinkMail.Name = "LinkMail"
        Me.LinkMail.Size = New System.Drawing.Size(166, 20)
        Me.LinkMail.TabIndex = 37
        Me.LinkMail.TabStop = True
        Me.LinkMail.Text = "info@pelleza.example"
        Me.LinkMail.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LinkPelleza
        '
        Me.LinkPelleza.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LinkPelleza.AutoSize = True
        Me.LinkPelleza.BackColor = System.Drawing.Color.Transparent
        Me.LinkPelleza.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkPelleza.LinkColor = System.Drawing.Color.Blue
        Me.LinkPelleza.Location = New System.Drawing.Point(299, 281)
        Me.LinkPelleza.Name = "LinkPelleza"
        Me.LinkPelleza.Size = New System.Drawing.Size(161, 20)
        Me.LinkPelleza.TabIndex = 38
        Me.LinkPelleza.TabStop = True
        Me.LinkPelleza.Text = "www.pelleza.example"
        Me.LinkPelleza.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(154, 281)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(149, 20)
        Me.Label8.TabIndex = 39
        Me.Label8.Text = "Visita nuestro Sitio: "
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Sirev_Ayuda
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkGray
        Me.ClientSize = New System.Drawing.Size(613, 402)
        Me.Controls.Add(Me.BtnManual)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.LinkPelleza)
        Me.Controls.Add(Me.LinkMail)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.LblPelleza)
        Me.Controls.Add(Me.LblEmpresa)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LblSirevVer)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ImgLogoPelleza)
        Me.Controls.Add(Me.BtnCancelar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Location = New System.Drawing.Point(240, 100)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Sirev_Ayuda"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "AYUDA"
        CType(Me.ImgLogoPelleza, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnCancelar As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ImgLogoPelleza As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LblSirevVer As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LblEmpresa As System.Windows.Forms.Label
    Friend WithEvents LblPelleza As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LinkMail As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkPelleza As System.Windows.Forms.LinkLabel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents BtnManual As System.Windows.Forms.Button
End Class

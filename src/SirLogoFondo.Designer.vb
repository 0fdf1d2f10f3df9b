<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SirLogoFondo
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
        Me.OF_Imagen = New System.Windows.Forms.OpenFileDialog()
        Me.ToolMsg = New System.Windows.Forms.ToolTip(Me.components)
        Me.LblLogo = New System.Windows.Forms.Label()
        Me.ImgLogo = New System.Windows.Forms.PictureBox()
        Me.TxtLogo = New System.Windows.Forms.TextBox()
        Me.BtnLogo = New System.Windows.Forms.Button()
        Me.LblFondo = New System.Windows.Forms.Label()
        Me.ImgFondo = New System.Windows.Forms.PictureBox()
        Me.TxtFondo = New System.Windows.Forms.TextBox()
        Me.BtnFondo = New System.Windows.Forms.Button()
        Me.BtnAcepta = New System.Windows.Forms.Button()
        Me.BtnCancelar = New System.Windows.Forms.Button()
        CType(Me.ImgLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgFondo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OF_Imagen
        '
        Me.OF_Imagen.Filter = "Imágenes|*.bmp;*.BMP;*.jpg;*.JPG;*.jpeg;*.png;*.PNG;*.gif"
        Me.OF_Imagen.Title = "Seleccione la imagen"
        '
        'LblLogo
        '
        Me.LblLogo.AutoSize = True
        Me.LblLogo.BackColor = System.Drawing.Color.Transparent
        Me.LblLogo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLogo.ForeColor = System.Drawing.Color.White
        Me.LblLogo.Location = New System.Drawing.Point(20, 18)
        Me.LblLogo.Name = "LblLogo"
        Me.LblLogo.Size = New System.Drawing.Size(119, 14)
        Me.LblLogo.TabIndex = 6
        Me.LblLogo.Text = "Logo de la Empresa:"
        '
        'ImgLogo
        '
        Me.ImgLogo.BackColor = System.Drawing.Color.White
        Me.ImgLogo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgLogo.Location = New System.Drawing.Point(20, 38)
        Me.ImgLogo.Name = "ImgLogo"
        Me.ImgLogo.Size = New System.Drawing.Size(240, 180)
        Me.ImgLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImgLogo.TabIndex = 7
        Me.ImgLogo.TabStop = False
        '
        'TxtLogo
        '
        Me.TxtLogo.BackColor = System.Drawing.Color.White
        Me.TxtLogo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtLogo.Location = New System.Drawing.Point(20, 226)
        Me.TxtLogo.Name = "TxtLogo"
        Me.TxtLogo.ReadOnly = True
        Me.TxtLogo.Size = New System.Drawing.Size(210, 20)
        Me.TxtLogo.TabIndex = 8
        Me.TxtLogo.TabStop = False
        '
        'BtnLogo
        '
        Me.BtnLogo.AutoSize = True
        Me.BtnLogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnLogo.Image = My.Resources.Resources.CambiaCarpeta_T
        Me.BtnLogo.Location = New System.Drawing.Point(236, 224)
        Me.BtnLogo.Name = "BtnLogo"
        Me.BtnLogo.Size = New System.Drawing.Size(24, 24)
        Me.BtnLogo.TabIndex = 0
        Me.ToolMsg.SetToolTip(Me.BtnLogo, " Seleccionar el logo de la empresa ")
        Me.BtnLogo.UseVisualStyleBackColor = True
        '
        'LblFondo
        '
        Me.LblFondo.AutoSize = True
        Me.LblFondo.BackColor = System.Drawing.Color.Transparent
        Me.LblFondo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFondo.ForeColor = System.Drawing.Color.White
        Me.LblFondo.Location = New System.Drawing.Point(300, 18)
        Me.LblFondo.Name = "LblFondo"
        Me.LblFondo.Size = New System.Drawing.Size(146, 14)
        Me.LblFondo.TabIndex = 9
        Me.LblFondo.Text = "Fondo de las pantallas:"
        '
        'ImgFondo
        '
        Me.ImgFondo.BackColor = System.Drawing.Color.White
        Me.ImgFondo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgFondo.Location = New System.Drawing.Point(300, 38)
        Me.ImgFondo.Name = "ImgFondo"
        Me.ImgFondo.Size = New System.Drawing.Size(240, 180)
        Me.ImgFondo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgFondo.TabIndex = 10
        Me.ImgFondo.TabStop = False
        '
        'TxtFondo
        '
        Me.TxtFondo.BackColor = System.Drawing.Color.White
        Me.TxtFondo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFondo.Location = New System.Drawing.Point(300, 226)
        Me.TxtFondo.Name = "TxtFondo"
        Me.TxtFondo.ReadOnly = True
        Me.TxtFondo.Size = New System.Drawing.Size(210, 20)
        Me.TxtFondo.TabIndex = 11
        Me.TxtFondo.TabStop = False
        '
        'BtnFondo
        '
        Me.BtnFondo.AutoSize = True
        Me.BtnFondo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnFondo.Image = My.Resources.Resources.CambiaCarpeta_T
        Me.BtnFondo.Location = New System.Drawing.Point(516, 224)
        Me.BtnFondo.Name = "BtnFondo"
        Me.BtnFondo.Size = New System.Drawing.Size(24, 24)
        Me.BtnFondo.TabIndex = 1
        Me.ToolMsg.SetToolTip(Me.BtnFondo, " Seleccionar el fondo de las pantallas ")
        Me.BtnFondo.UseVisualStyleBackColor = True
        '
        'BtnAcepta
        '
        Me.BtnAcepta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAcepta.Image = My.Resources.Resources.AceptaProceso_T
        Me.BtnAcepta.Location = New System.Drawing.Point(160, 264)
        Me.BtnAcepta.Name = "BtnAcepta"
        Me.BtnAcepta.Size = New System.Drawing.Size(54, 54)
        Me.BtnAcepta.TabIndex = 2
        Me.ToolMsg.SetToolTip(Me.BtnAcepta, " Guardar el logo y el fondo ")
        Me.BtnAcepta.UseVisualStyleBackColor = True
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCancelar.Image = My.Resources.Resources.AbandonaProceso_T
        Me.BtnCancelar.Location = New System.Drawing.Point(346, 264)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(54, 54)
        Me.BtnCancelar.TabIndex = 3
        Me.ToolMsg.SetToolTip(Me.BtnCancelar, " Salir sin cambiar las imágenes ")
        Me.BtnCancelar.UseVisualStyleBackColor = True
        '
        'SirLogoFondo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(560, 336)
        Me.Controls.Add(Me.LblLogo)
        Me.Controls.Add(Me.ImgLogo)
        Me.Controls.Add(Me.TxtLogo)
        Me.Controls.Add(Me.BtnLogo)
        Me.Controls.Add(Me.LblFondo)
        Me.Controls.Add(Me.ImgFondo)
        Me.Controls.Add(Me.TxtFondo)
        Me.Controls.Add(Me.BtnFondo)
        Me.Controls.Add(Me.BtnAcepta)
        Me.Controls.Add(Me.BtnCancelar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SirLogoFondo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LOGO DE LA EMPRESA Y FONDO DE LAS PANTALLAS"
        CType(Me.ImgLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgFondo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OF_Imagen As OpenFileDialog
    Friend WithEvents ToolMsg As ToolTip
    Friend WithEvents LblLogo As Label
    Friend WithEvents ImgLogo As PictureBox
    Friend WithEvents TxtLogo As TextBox
    Friend WithEvents BtnLogo As Button
    Friend WithEvents LblFondo As Label
    Friend WithEvents ImgFondo As PictureBox
    Friend WithEvents TxtFondo As TextBox
    Friend WithEvents BtnFondo As Button
    Friend WithEvents BtnAcepta As Button
    Friend WithEvents BtnCancelar As Button
End Class

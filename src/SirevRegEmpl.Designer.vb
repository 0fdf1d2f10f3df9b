<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SirevRegEmpl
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
        Me.ToolMsg = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImgFoto = New System.Windows.Forms.PictureBox()
        Me.LblNombre = New System.Windows.Forms.Label()
        Me.LblArea = New System.Windows.Forms.Label()
        Me.LblMovimiento = New System.Windows.Forms.Label()
        Me.LblAviso = New System.Windows.Forms.Label()
        Me.BtnCerrar = New System.Windows.Forms.Button()
        CType(Me.ImgFoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImgFoto
        '
        Me.ImgFoto.BackColor = System.Drawing.Color.White
        Me.ImgFoto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ImgFoto.Location = New System.Drawing.Point(15, 15)
        Me.ImgFoto.Name = "ImgFoto"
        Me.ImgFoto.Size = New System.Drawing.Size(180, 220)
        Me.ImgFoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImgFoto.TabIndex = 1
        Me.ImgFoto.TabStop = False
        '
        'LblNombre
        '
        Me.LblNombre.BackColor = System.Drawing.Color.Transparent
        Me.LblNombre.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNombre.Location = New System.Drawing.Point(210, 15)
        Me.LblNombre.Name = "LblNombre"
        Me.LblNombre.Size = New System.Drawing.Size(370, 50)
        Me.LblNombre.TabIndex = 2
        '
        'LblArea
        '
        Me.LblArea.BackColor = System.Drawing.Color.Transparent
        Me.LblArea.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblArea.Location = New System.Drawing.Point(210, 70)
        Me.LblArea.Name = "LblArea"
        Me.LblArea.Size = New System.Drawing.Size(370, 22)
        Me.LblArea.TabIndex = 3
        '
        'LblMovimiento
        '
        Me.LblMovimiento.BackColor = System.Drawing.Color.White
        Me.LblMovimiento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblMovimiento.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMovimiento.Location = New System.Drawing.Point(210, 110)
        Me.LblMovimiento.Name = "LblMovimiento"
        Me.LblMovimiento.Size = New System.Drawing.Size(370, 32)
        Me.LblMovimiento.TabIndex = 4
        Me.LblMovimiento.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblAviso
        '
        Me.LblAviso.BackColor = System.Drawing.Color.Red
        Me.LblAviso.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAviso.ForeColor = System.Drawing.Color.White
        Me.LblAviso.Location = New System.Drawing.Point(210, 155)
        Me.LblAviso.Name = "LblAviso"
        Me.LblAviso.Size = New System.Drawing.Size(370, 32)
        Me.LblAviso.TabIndex = 5
        Me.LblAviso.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblAviso.Visible = False
        '
        'BtnCerrar
        '
        Me.BtnCerrar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCerrar.Image = My.Resources.Resources.AbandonaProceso_T
        Me.BtnCerrar.Location = New System.Drawing.Point(526, 200)
        Me.BtnCerrar.Name = "BtnCerrar"
        Me.BtnCerrar.Size = New System.Drawing.Size(54, 54)
        Me.BtnCerrar.TabIndex = 0
        Me.ToolMsg.SetToolTip(Me.BtnCerrar, " Cerrar Ventana ")
        Me.BtnCerrar.UseVisualStyleBackColor = True
        '
        'SirevRegEmpl
        '
        Me.AcceptButton = Me.BtnCerrar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.CancelButton = Me.BtnCerrar
        Me.ClientSize = New System.Drawing.Size(596, 266)
        Me.Controls.Add(Me.ImgFoto)
        Me.Controls.Add(Me.LblNombre)
        Me.Controls.Add(Me.LblArea)
        Me.Controls.Add(Me.LblMovimiento)
        Me.Controls.Add(Me.LblAviso)
        Me.Controls.Add(Me.BtnCerrar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SirevRegEmpl"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ASISTENCIA DE EMPLEADOS"
        CType(Me.ImgFoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToolMsg As ToolTip
    Friend WithEvents ImgFoto As PictureBox
    Friend WithEvents LblNombre As Label
    Friend WithEvents LblArea As Label
    Friend WithEvents LblMovimiento As Label
    Friend WithEvents LblAviso As Label
    Friend WithEvents BtnCerrar As Button
End Class

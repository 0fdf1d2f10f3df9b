<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AmpliaCred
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
        Me.ImgCred = New System.Windows.Forms.PictureBox()
        Me.BtnCerrar = New System.Windows.Forms.Button()
        CType(Me.ImgCred, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImgCred
        '
        Me.ImgCred.BackColor = System.Drawing.Color.White
        Me.ImgCred.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ImgCred.Location = New System.Drawing.Point(12, 12)
        Me.ImgCred.Name = "ImgCred"
        Me.ImgCred.Size = New System.Drawing.Size(776, 480)
        Me.ImgCred.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImgCred.TabIndex = 1
        Me.ImgCred.TabStop = False
        '
        'BtnCerrar
        '
        Me.BtnCerrar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCerrar.Image = My.Resources.Resources.AbandonaProceso_T
        Me.BtnCerrar.Location = New System.Drawing.Point(373, 502)
        Me.BtnCerrar.Name = "BtnCerrar"
        Me.BtnCerrar.Size = New System.Drawing.Size(54, 54)
        Me.BtnCerrar.TabIndex = 0
        Me.ToolMsg.SetToolTip(Me.BtnCerrar, " Cerrar Ventana ")
        Me.BtnCerrar.UseVisualStyleBackColor = True
        '
        'AmpliaCred
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.CancelButton = Me.BtnCerrar
        Me.ClientSize = New System.Drawing.Size(800, 566)
        Me.Controls.Add(Me.ImgCred)
        Me.Controls.Add(Me.BtnCerrar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AmpliaCred"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "IDENTIFICACIÓN"
        CType(Me.ImgCred, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToolMsg As ToolTip
    Friend WithEvents ImgCred As PictureBox
    Friend WithEvents BtnCerrar As Button
End Class

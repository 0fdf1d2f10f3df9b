<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SirRutaImgs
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
        Me.FB_Carpeta = New System.Windows.Forms.FolderBrowserDialog()
        Me.ToolMsg = New System.Windows.Forms.ToolTip(Me.components)
        Me.LblTitulo = New System.Windows.Forms.Label()
        Me.LblCarpeta = New System.Windows.Forms.Label()
        Me.TxtCarpeta = New System.Windows.Forms.TextBox()
        Me.BtnCambia = New System.Windows.Forms.Button()
        Me.BtnAcepta = New System.Windows.Forms.Button()
        Me.BtnCancelar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LblTitulo
        '
        Me.LblTitulo.BackColor = System.Drawing.Color.Transparent
        Me.LblTitulo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitulo.ForeColor = System.Drawing.Color.White
        Me.LblTitulo.Location = New System.Drawing.Point(20, 18)
        Me.LblTitulo.Name = "LblTitulo"
        Me.LblTitulo.Size = New System.Drawing.Size(480, 19)
        Me.LblTitulo.TabIndex = 4
        Me.LblTitulo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblCarpeta
        '
        Me.LblCarpeta.AutoSize = True
        Me.LblCarpeta.BackColor = System.Drawing.Color.Transparent
        Me.LblCarpeta.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCarpeta.ForeColor = System.Drawing.Color.White
        Me.LblCarpeta.Location = New System.Drawing.Point(20, 62)
        Me.LblCarpeta.Name = "LblCarpeta"
        Me.LblCarpeta.Size = New System.Drawing.Size(53, 14)
        Me.LblCarpeta.TabIndex = 5
        Me.LblCarpeta.Text = "Carpeta:"
        '
        'TxtCarpeta
        '
        Me.TxtCarpeta.BackColor = System.Drawing.Color.White
        Me.TxtCarpeta.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCarpeta.Location = New System.Drawing.Point(80, 59)
        Me.TxtCarpeta.Name = "TxtCarpeta"
        Me.TxtCarpeta.ReadOnly = True
        Me.TxtCarpeta.Size = New System.Drawing.Size(390, 20)
        Me.TxtCarpeta.TabIndex = 3
        Me.TxtCarpeta.TabStop = False
        '
        'BtnCambia
        '
        Me.BtnCambia.AutoSize = True
        Me.BtnCambia.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCambia.Image = My.Resources.Resources.CambiaCarpeta_T
        Me.BtnCambia.Location = New System.Drawing.Point(476, 57)
        Me.BtnCambia.Name = "BtnCambia"
        Me.BtnCambia.Size = New System.Drawing.Size(24, 24)
        Me.BtnCambia.TabIndex = 0
        Me.ToolMsg.SetToolTip(Me.BtnCambia, " Seleccionar otra carpeta ")
        Me.BtnCambia.UseVisualStyleBackColor = True
        '
        'BtnAcepta
        '
        Me.BtnAcepta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAcepta.Image = My.Resources.Resources.AceptaProceso_T
        Me.BtnAcepta.Location = New System.Drawing.Point(140, 108)
        Me.BtnAcepta.Name = "BtnAcepta"
        Me.BtnAcepta.Size = New System.Drawing.Size(54, 54)
        Me.BtnAcepta.TabIndex = 1
        Me.ToolMsg.SetToolTip(Me.BtnAcepta, " Guardar la carpeta ")
        Me.BtnAcepta.UseVisualStyleBackColor = True
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCancelar.Image = My.Resources.Resources.AbandonaProceso_T
        Me.BtnCancelar.Location = New System.Drawing.Point(326, 108)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(54, 54)
        Me.BtnCancelar.TabIndex = 2
        Me.ToolMsg.SetToolTip(Me.BtnCancelar, " Salir sin cambiar la carpeta ")
        Me.BtnCancelar.UseVisualStyleBackColor = True
        '
        'SirRutaImgs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(520, 182)
        Me.Controls.Add(Me.LblTitulo)
        Me.Controls.Add(Me.LblCarpeta)
        Me.Controls.Add(Me.TxtCarpeta)
        Me.Controls.Add(Me.BtnCambia)
        Me.Controls.Add(Me.BtnAcepta)
        Me.Controls.Add(Me.BtnCancelar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SirRutaImgs"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CARPETA DE IMAGENES"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FB_Carpeta As FolderBrowserDialog
    Friend WithEvents ToolMsg As ToolTip
    Friend WithEvents LblTitulo As Label
    Friend WithEvents LblCarpeta As Label
    Friend WithEvents TxtCarpeta As TextBox
    Friend WithEvents BtnCambia As Button
    Friend WithEvents BtnAcepta As Button
    Friend WithEvents BtnCancelar As Button
End Class

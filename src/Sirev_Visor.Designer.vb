<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sirev_Visor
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.DGridV = New System.Windows.Forms.DataGridView()
        Me.ToolVisor = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnSalir = New System.Windows.Forms.Button()
        CType(Me.DGridV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGridV
        '
        Me.DGridV.AllowUserToAddRows = False
        Me.DGridV.AllowUserToDeleteRows = False
        Me.DGridV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGridV.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGridV.Location = New System.Drawing.Point(12, 12)
        Me.DGridV.Name = "DGridV"
        Me.DGridV.ReadOnly = True
        Me.DGridV.RowHeadersWidth = 25
        Me.DGridV.Size = New System.Drawing.Size(976, 474)
        Me.DGridV.TabIndex = 0
        '
        'BtnSalir
        '
        Me.BtnSalir.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.BtnSalir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSalir.Image = My.Resources.Resources.AbandonaProceso_T
        Me.BtnSalir.Location = New System.Drawing.Point(473, 496)
        Me.BtnSalir.Name = "BtnSalir"
        Me.BtnSalir.Size = New System.Drawing.Size(54, 54)
        Me.BtnSalir.TabIndex = 1
        Me.ToolVisor.SetToolTip(Me.BtnSalir, " Cerrar Ventana ")
        Me.BtnSalir.UseVisualStyleBackColor = True
        '
        'Sirev_Visor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 562)
        Me.Controls.Add(Me.BtnSalir)
        Me.Controls.Add(Me.DGridV)
        Me.MinimizeBox = False
        Me.Name = "Sirev_Visor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SIREV"
        CType(Me.DGridV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGridV As System.Windows.Forms.DataGridView
    Friend WithEvents ToolVisor As System.Windows.Forms.ToolTip
    Friend WithEvents BtnSalir As System.Windows.Forms.Button
End Class

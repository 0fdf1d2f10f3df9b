<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConComentarios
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
        Me.LblComenta = New System.Windows.Forms.Label()
        Me.TxtBuscar = New System.Windows.Forms.TextBox()
        Me.BtnBuscar = New System.Windows.Forms.Button()
        Me.DGridV = New System.Windows.Forms.DataGridView()
        Me.LblRegs = New System.Windows.Forms.Label()
        Me.BtnSalir = New System.Windows.Forms.Button()
        CType(Me.DGridV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblComenta
        '
        Me.LblComenta.AutoSize = True
        Me.LblComenta.BackColor = System.Drawing.Color.Transparent
        Me.LblComenta.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblComenta.Location = New System.Drawing.Point(12, 15)
        Me.LblComenta.Name = "LblComenta"
        Me.LblComenta.Size = New System.Drawing.Size(95, 16)
        Me.LblComenta.TabIndex = 4
        Me.LblComenta.Text = "Comentarios:"
        '
        'TxtBuscar
        '
        Me.TxtBuscar.BackColor = System.Drawing.Color.White
        Me.TxtBuscar.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtBuscar.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBuscar.Location = New System.Drawing.Point(12, 35)
        Me.TxtBuscar.MaxLength = 50
        Me.TxtBuscar.Name = "TxtBuscar"
        Me.TxtBuscar.Size = New System.Drawing.Size(390, 22)
        Me.TxtBuscar.TabIndex = 0
        '
        'BtnBuscar
        '
        Me.BtnBuscar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBuscar.Image = My.Resources.Resources.BuscaComentarios_T
        Me.BtnBuscar.Location = New System.Drawing.Point(420, 12)
        Me.BtnBuscar.Name = "BtnBuscar"
        Me.BtnBuscar.Size = New System.Drawing.Size(54, 54)
        Me.BtnBuscar.TabIndex = 1
        Me.ToolMsg.SetToolTip(Me.BtnBuscar, " Buscar en las Visitas ")
        Me.BtnBuscar.UseVisualStyleBackColor = True
        '
        'DGridV
        '
        Me.DGridV.AllowUserToAddRows = False
        Me.DGridV.AllowUserToDeleteRows = False
        Me.DGridV.AllowUserToResizeRows = False
        Me.DGridV.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGridV.ColumnHeadersHeight = 30
        Me.DGridV.EnableHeadersVisualStyles = False
        Me.DGridV.Location = New System.Drawing.Point(12, 78)
        Me.DGridV.MultiSelect = False
        Me.DGridV.Name = "DGridV"
        Me.DGridV.ReadOnly = True
        Me.DGridV.RowHeadersWidth = 25
        Me.DGridV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGridV.Size = New System.Drawing.Size(840, 300)
        Me.DGridV.TabIndex = 2
        '
        'LblRegs
        '
        Me.LblRegs.BackColor = System.Drawing.Color.Silver
        Me.LblRegs.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRegs.Location = New System.Drawing.Point(12, 395)
        Me.LblRegs.Name = "LblRegs"
        Me.LblRegs.Size = New System.Drawing.Size(220, 19)
        Me.LblRegs.TabIndex = 5
        Me.LblRegs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnSalir
        '
        Me.BtnSalir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSalir.Image = My.Resources.Resources.AbandonaProceso_T
        Me.BtnSalir.Location = New System.Drawing.Point(798, 388)
        Me.BtnSalir.Name = "BtnSalir"
        Me.BtnSalir.Size = New System.Drawing.Size(54, 54)
        Me.BtnSalir.TabIndex = 3
        Me.ToolMsg.SetToolTip(Me.BtnSalir, " Cerrar Ventana ")
        Me.BtnSalir.UseVisualStyleBackColor = True
        '
        'ConComentarios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.CancelButton = Me.BtnSalir
        Me.ClientSize = New System.Drawing.Size(864, 454)
        Me.Controls.Add(Me.LblComenta)
        Me.Controls.Add(Me.TxtBuscar)
        Me.Controls.Add(Me.BtnBuscar)
        Me.Controls.Add(Me.DGridV)
        Me.Controls.Add(Me.LblRegs)
        Me.Controls.Add(Me.BtnSalir)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ConComentarios"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BUSQUEDA EN LAS VISITAS"
        CType(Me.DGridV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolMsg As ToolTip
    Friend WithEvents LblComenta As Label
    Friend WithEvents TxtBuscar As TextBox
    Friend WithEvents BtnBuscar As Button
    Friend WithEvents DGridV As DataGridView
    Friend WithEvents LblRegs As Label
    Friend WithEvents BtnSalir As Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CatVisitados01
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
        Me.ToolAbc = New System.Windows.Forms.ToolTip(Me.components)
        Me.DGrdVisitados = New System.Windows.Forms.DataGridView()
        Me.BtnAgrega = New System.Windows.Forms.Button()
        Me.BtnModif = New System.Windows.Forms.Button()
        CType(Me.DGrdVisitados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGrdVisitados
        '
        Me.DGrdVisitados.AllowUserToAddRows = False
        Me.DGrdVisitados.AllowUserToDeleteRows = False
        Me.DGrdVisitados.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGrdVisitados.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGrdVisitados.Location = New System.Drawing.Point(20, 20)
        Me.DGrdVisitados.MultiSelect = False
        Me.DGrdVisitados.Name = "DGrdVisitados"
        Me.DGrdVisitados.ReadOnly = True
        Me.DGrdVisitados.RowHeadersWidth = 25
        Me.DGrdVisitados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGrdVisitados.Size = New System.Drawing.Size(820, 400)
        Me.DGrdVisitados.TabIndex = 0
        '
        'BtnAgrega
        '
        Me.BtnAgrega.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAgrega.Image = My.Resources.Resources.AgregaRegistro_T
        Me.BtnAgrega.Location = New System.Drawing.Point(20, 436)
        Me.BtnAgrega.Name = "BtnAgrega"
        Me.BtnAgrega.Size = New System.Drawing.Size(54, 54)
        Me.BtnAgrega.TabIndex = 1
        Me.ToolAbc.SetToolTip(Me.BtnAgrega, " Agregar visitado ")
        Me.BtnAgrega.UseVisualStyleBackColor = True
        '
        'BtnModif
        '
        Me.BtnModif.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnModif.Image = My.Resources.Resources.ModificaRegistro_T
        Me.BtnModif.Location = New System.Drawing.Point(90, 436)
        Me.BtnModif.Name = "BtnModif"
        Me.BtnModif.Size = New System.Drawing.Size(54, 54)
        Me.BtnModif.TabIndex = 2
        Me.ToolAbc.SetToolTip(Me.BtnModif, " Modificar el visitado seleccionado ")
        Me.BtnModif.UseVisualStyleBackColor = True
        '
        'CatVisitados01
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(860, 510)
        Me.Controls.Add(Me.DGrdVisitados)
        Me.Controls.Add(Me.BtnAgrega)
        Me.Controls.Add(Me.BtnModif)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CatVisitados01"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CATÁLOGO DE VISITADOS"
        CType(Me.DGrdVisitados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolAbc As ToolTip
    Friend WithEvents DGrdVisitados As DataGridView
    Friend WithEvents BtnAgrega As Button
    Friend WithEvents BtnModif As Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConFichaVisitante
    Inherits System.Windows.Forms.Form

    'Form esb reemplaza a Dispose para limpiar la lista de componentes.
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
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolAbc = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnCancelar = New System.Windows.Forms.Button()
        Me.BtnContinuar = New System.Windows.Forms.Button()
        Me.GpoVtes = New System.Windows.Forms.GroupBox()
        Me.TxtVisitante = New System.Windows.Forms.TextBox()
        Me.DGrdVtes = New System.Windows.Forms.DataGridView()
        Me.ChkCualquierParte = New System.Windows.Forms.CheckBox()
        Me.GpoVtes.SuspendLayout()
        CType(Me.DGrdVtes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCancelar.Image = My.Resources.AbandonaProceso_T
        Me.BtnCancelar.Location = New System.Drawing.Point(307, 334)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(54, 54)
        Me.BtnCancelar.TabIndex = 3
        Me.ToolAbc.SetToolTip(Me.BtnCancelar, " Salir sin efectuar cambios ")
        Me.BtnCancelar.UseVisualStyleBackColor = True
        '
        'BtnContinuar
        '
        Me.BtnContinuar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnContinuar.Image = My.Resources.VistaPreviaImpresion_T
        Me.BtnContinuar.Location = New System.Drawing.Point(28, 334)
        Me.BtnContinuar.Name = "BtnContinuar"
        Me.BtnContinuar.Size = New System.Drawing.Size(54, 54)
        Me.BtnContinuar.TabIndex = 2
        Me.ToolAbc.SetToolTip(Me.BtnContinuar, " Vista Previa de la Consulta ")
        Me.BtnContinuar.UseVisualStyleBackColor = True
        '
        'GpoVtes
        '
        Me.GpoVtes.BackColor = System.Drawing.Color.Silver
        Me.GpoVtes.Controls.Add(Me.ChkCualquierParte)
        Me.GpoVtes.Controls.Add(Me.TxtVisitante)
        Me.GpoVtes.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GpoVtes.ForeColor = System.Drawing.Color.Blue
        Me.GpoVtes.Location = New System.Drawing.Point(12, 12)
        Me.GpoVtes.Name = "GpoVtes"
        Me.GpoVtes.Size = New System.Drawing.Size(366, 312)
        Me.GpoVtes.TabIndex = 37
        Me.GpoVtes.TabStop = False
        Me.GpoVtes.Text = " Visitantes: "
        '
        'TxtVisitante
        '
        Me.TxtVisitante.BackColor = System.Drawing.Color.White
        Me.TxtVisitante.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtVisitante.Location = New System.Drawing.Point(16, 50)
        Me.TxtVisitante.MaxLength = 50
        Me.TxtVisitante.Name = "TxtVisitante"
        Me.TxtVisitante.Size = New System.Drawing.Size(333, 22)
        Me.TxtVisitante.TabIndex = 0
        '
        'DGrdVtes
        '
        Me.DGrdVtes.AllowUserToAddRows = False
        Me.DGrdVtes.AllowUserToDeleteRows = False
        Me.DGrdVtes.AllowUserToOrderColumns = True
        Me.DGrdVtes.AllowUserToResizeColumns = False
        Me.DGrdVtes.AllowUserToResizeRows = False
        Me.DGrdVtes.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGrdVtes.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGrdVtes.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        Me.DGrdVtes.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGrdVtes.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DGrdVtes.ColumnHeadersHeight = 30
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.DodgerBlue
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGrdVtes.DefaultCellStyle = DataGridViewCellStyle8
        Me.DGrdVtes.EnableHeadersVisualStyles = False
        Me.DGrdVtes.GridColor = System.Drawing.Color.White
        Me.DGrdVtes.Location = New System.Drawing.Point(28, 86)
        Me.DGrdVtes.MultiSelect = False
        Me.DGrdVtes.Name = "DGrdVtes"
        Me.DGrdVtes.ReadOnly = True
        Me.DGrdVtes.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.DodgerBlue
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGrdVtes.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DGrdVtes.RowHeadersWidth = 25
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGrdVtes.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.DGrdVtes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGrdVtes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGrdVtes.Size = New System.Drawing.Size(333, 23)
        Me.DGrdVtes.TabIndex = 1
        Me.DGrdVtes.TabStop = False
        '
        'ChkCualquierParte
        '
        Me.ChkCualquierParte.AutoSize = True
        Me.ChkCualquierParte.BackColor = System.Drawing.Color.Silver
        Me.ChkCualquierParte.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkCualquierParte.ForeColor = System.Drawing.Color.Black
        Me.ChkCualquierParte.Location = New System.Drawing.Point(64, 29)
        Me.ChkCualquierParte.Name = "ChkCualquierParte"
        Me.ChkCualquierParte.Size = New System.Drawing.Size(238, 20)
        Me.ChkCualquierParte.TabIndex = 43
        Me.ChkCualquierParte.TabStop = False
        Me.ChkCualquierParte.Text = "Buscar en cualquier parte del campo"
        Me.ChkCualquierParte.UseVisualStyleBackColor = False
        '
        'ConFichaVisitante
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(390, 400)
        Me.Controls.Add(Me.DGrdVtes)
        Me.Controls.Add(Me.GpoVtes)
        Me.Controls.Add(Me.BtnCancelar)
        Me.Controls.Add(Me.BtnContinuar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Location = New System.Drawing.Point(254, 114)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ConFichaVisitante"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "CONSULTA DE VISITAS SELECTIVO"
        Me.GpoVtes.ResumeLayout(False)
        Me.GpoVtes.PerformLayout()
        CType(Me.DGrdVtes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolAbc As ToolTip
    Friend WithEvents BtnContinuar As Button
    Friend WithEvents BtnCancelar As Button
    Friend WithEvents GpoVtes As GroupBox
    Friend WithEvents TxtVisitante As TextBox
    Friend WithEvents DGrdVtes As DataGridView
    Friend WithEvents ChkCualquierParte As CheckBox
End Class

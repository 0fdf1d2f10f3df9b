<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sirev_ListaCitas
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DGridV = New System.Windows.Forms.DataGridView()
        Me.ToolCitas = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnElimina = New System.Windows.Forms.Button()
        Me.BtnSelecciona = New System.Windows.Forms.Button()
        Me.BtnSalir = New System.Windows.Forms.Button()
        Me.LblRegs = New System.Windows.Forms.Label()
        Me.ImgHoy = New System.Windows.Forms.PictureBox()
        Me.BtnCitasTodas = New System.Windows.Forms.Button()
        Me.ImgTodas = New System.Windows.Forms.PictureBox()
        CType(Me.DGridV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgHoy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgTodas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGridV
        '
        Me.DGridV.AllowUserToAddRows = False
        Me.DGridV.AllowUserToDeleteRows = False
        Me.DGridV.AllowUserToOrderColumns = True
        Me.DGridV.AllowUserToResizeColumns = False
        Me.DGridV.AllowUserToResizeRows = False
        Me.DGridV.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGridV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGridV.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        Me.DGridV.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGridV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGridV.ColumnHeadersHeight = 30
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.DodgerBlue
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGridV.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGridV.EnableHeadersVisualStyles = False
        Me.DGridV.GridColor = System.Drawing.Color.White
        Me.DGridV.Location = New System.Drawing.Point(12, 27)
        Me.DGridV.MultiSelect = False
        Me.DGridV.Name = "DGridV"
        Me.DGridV.ReadOnly = True
        Me.DGridV.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.DodgerBlue
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGridV.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGridV.RowHeadersWidth = 25
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGridV.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGridV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGridV.Size = New System.Drawing.Size(840, 254)
        Me.DGridV.TabIndex = 0
        '
        'BtnElimina
        '
        Me.BtnElimina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnElimina.Image = My.Resources.Resources.EliminaRegistro_T
        Me.BtnElimina.Location = New System.Drawing.Point(496, 300)
        Me.BtnElimina.Name = "BtnElimina"
        Me.BtnElimina.Size = New System.Drawing.Size(54, 54)
        Me.BtnElimina.TabIndex = 3
        Me.ToolCitas.SetToolTip(Me.BtnElimina, " Eliminar Cita Seleccionada ")
        Me.BtnElimina.UseVisualStyleBackColor = True
        '
        'BtnSelecciona
        '
        Me.BtnSelecciona.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSelecciona.Image = My.Resources.Resources.AceptaProceso_T
        Me.BtnSelecciona.Location = New System.Drawing.Point(112, 300)
        Me.BtnSelecciona.Name = "BtnSelecciona"
        Me.BtnSelecciona.Size = New System.Drawing.Size(54, 54)
        Me.BtnSelecciona.TabIndex = 1
        Me.ToolCitas.SetToolTip(Me.BtnSelecciona, " Dar Entrada a la Cita Seleccionada ")
        Me.BtnSelecciona.UseVisualStyleBackColor = True
        '
        'BtnSalir
        '
        Me.BtnSalir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSalir.Image = My.Resources.Resources.AbandonaProceso_T
        Me.BtnSalir.Location = New System.Drawing.Point(698, 300)
        Me.BtnSalir.Name = "BtnSalir"
        Me.BtnSalir.Size = New System.Drawing.Size(54, 54)
        Me.BtnSalir.TabIndex = 4
        Me.ToolCitas.SetToolTip(Me.BtnSalir, " Cerrar Ventana ")
        Me.BtnSalir.UseVisualStyleBackColor = True
        '
        'LblRegs
        '
        Me.LblRegs.BackColor = System.Drawing.Color.Silver
        Me.LblRegs.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRegs.ForeColor = System.Drawing.Color.Black
        Me.LblRegs.Location = New System.Drawing.Point(675, 5)
        Me.LblRegs.Name = "LblRegs"
        Me.LblRegs.Size = New System.Drawing.Size(138, 19)
        Me.LblRegs.TabIndex = 13
        Me.LblRegs.Text = "Total de Citas: 555"
        Me.LblRegs.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ImgHoy
        '
        Me.ImgHoy.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ImgHoy.Image = My.Resources.Resources.CitasHoy_T
        Me.ImgHoy.Location = New System.Drawing.Point(12, 300)
        Me.ImgHoy.Name = "ImgHoy"
        Me.ImgHoy.Size = New System.Drawing.Size(48, 48)
        Me.ImgHoy.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImgHoy.TabIndex = 18
        Me.ImgHoy.TabStop = False
        Me.ImgHoy.Visible = False
        '
        'BtnCitasTodas
        '
        Me.BtnCitasTodas.BackColor = System.Drawing.Color.Transparent
        Me.BtnCitasTodas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCitasTodas.Image = My.Resources.Resources.CitasTodas_T
        Me.BtnCitasTodas.Location = New System.Drawing.Point(314, 300)
        Me.BtnCitasTodas.Name = "BtnCitasTodas"
        Me.BtnCitasTodas.Size = New System.Drawing.Size(54, 54)
        Me.BtnCitasTodas.TabIndex = 2
        Me.BtnCitasTodas.UseVisualStyleBackColor = False
        '
        'ImgTodas
        '
        Me.ImgTodas.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ImgTodas.Image = My.Resources.Resources.CitasTodas_T
        Me.ImgTodas.Location = New System.Drawing.Point(804, 300)
        Me.ImgTodas.Name = "ImgTodas"
        Me.ImgTodas.Size = New System.Drawing.Size(48, 48)
        Me.ImgTodas.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImgTodas.TabIndex = 19
        Me.ImgTodas.TabStop = False
        Me.ImgTodas.Visible = False
        '
        'Sirev_ListaCitas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(863, 377)
        Me.Controls.Add(Me.ImgTodas)
        Me.Controls.Add(Me.ImgHoy)
        Me.Controls.Add(Me.BtnCitasTodas)
        Me.Controls.Add(Me.BtnElimina)
        Me.Controls.Add(Me.BtnSelecciona)
        Me.Controls.Add(Me.BtnSalir)
        Me.Controls.Add(Me.LblRegs)
        Me.Controls.Add(Me.DGridV)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Location = New System.Drawing.Point(100, 136)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Sirev_ListaCitas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "LISTA DE VISITANTES CON CITA"
        CType(Me.DGridV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgHoy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgTodas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGridV As System.Windows.Forms.DataGridView
    Friend WithEvents ToolCitas As System.Windows.Forms.ToolTip
    Friend WithEvents LblRegs As System.Windows.Forms.Label
    Friend WithEvents BtnSalir As System.Windows.Forms.Button
    Friend WithEvents BtnSelecciona As System.Windows.Forms.Button
    Friend WithEvents BtnElimina As System.Windows.Forms.Button
    Friend WithEvents BtnCitasTodas As System.Windows.Forms.Button
    Friend WithEvents ImgHoy As System.Windows.Forms.PictureBox
    Friend WithEvents ImgTodas As System.Windows.Forms.PictureBox
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CatVisitantes02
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
        Me.ToolAbc = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtEmpresa = New System.Windows.Forms.TextBox()
        Me.LblMsgAlta = New System.Windows.Forms.Label()
        Me.GpoCateg = New System.Windows.Forms.GroupBox()
        Me.ComCateg = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DTP_Ini = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DTP_Fin = New System.Windows.Forms.DateTimePicker()
        Me.ChkExamen = New System.Windows.Forms.CheckBox()
        Me.DTP_Examen = New System.Windows.Forms.DateTimePicker()
        Me.ChkCapacitacion = New System.Windows.Forms.CheckBox()
        Me.DTP_Capacitacion = New System.Windows.Forms.DateTimePicker()
        Me.LblVieneDe = New System.Windows.Forms.Label()
        Me.BtnAceptar = New System.Windows.Forms.Button()
        Me.BtnCancelar = New System.Windows.Forms.Button()
        Me.GpoCateg.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(20, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 16)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Nombre del Visitante:"
        '
        'TxtNombre
        '
        Me.TxtNombre.BackColor = System.Drawing.Color.White
        Me.TxtNombre.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtNombre.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNombre.Location = New System.Drawing.Point(20, 35)
        Me.TxtNombre.MaxLength = 50
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(440, 22)
        Me.TxtNombre.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(20, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Empresa:"
        '
        'TxtEmpresa
        '
        Me.TxtEmpresa.BackColor = System.Drawing.Color.White
        Me.TxtEmpresa.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtEmpresa.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtEmpresa.Location = New System.Drawing.Point(20, 88)
        Me.TxtEmpresa.MaxLength = 50
        Me.TxtEmpresa.Name = "TxtEmpresa"
        Me.TxtEmpresa.Size = New System.Drawing.Size(440, 22)
        Me.TxtEmpresa.TabIndex = 1
        '
        'LblMsgAlta
        '
        Me.LblMsgAlta.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMsgAlta.ForeColor = System.Drawing.Color.Maroon
        Me.LblMsgAlta.Location = New System.Drawing.Point(20, 120)
        Me.LblMsgAlta.Name = "LblMsgAlta"
        Me.LblMsgAlta.Size = New System.Drawing.Size(584, 40)
        Me.LblMsgAlta.TabIndex = 7
        Me.LblMsgAlta.Visible = False
        '
        'GpoCateg
        '
        Me.GpoCateg.Controls.Add(Me.ComCateg)
        Me.GpoCateg.Controls.Add(Me.Label3)
        Me.GpoCateg.Controls.Add(Me.DTP_Ini)
        Me.GpoCateg.Controls.Add(Me.Label4)
        Me.GpoCateg.Controls.Add(Me.DTP_Fin)
        Me.GpoCateg.Controls.Add(Me.ChkExamen)
        Me.GpoCateg.Controls.Add(Me.DTP_Examen)
        Me.GpoCateg.Controls.Add(Me.ChkCapacitacion)
        Me.GpoCateg.Controls.Add(Me.DTP_Capacitacion)
        Me.GpoCateg.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GpoCateg.Location = New System.Drawing.Point(20, 165)
        Me.GpoCateg.Name = "GpoCateg"
        Me.GpoCateg.Size = New System.Drawing.Size(584, 135)
        Me.GpoCateg.TabIndex = 2
        Me.GpoCateg.TabStop = False
        Me.GpoCateg.Text = " Categoría "
        '
        'ComCateg
        '
        Me.ComCateg.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComCateg.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComCateg.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComCateg.FormattingEnabled = True
        Me.ComCateg.Location = New System.Drawing.Point(15, 25)
        Me.ComCateg.Name = "ComCateg"
        Me.ComCateg.Size = New System.Drawing.Size(180, 24)
        Me.ComCateg.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(215, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(91, 16)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Vigencia del:"
        '
        'DTP_Ini
        '
        Me.DTP_Ini.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTP_Ini.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTP_Ini.Location = New System.Drawing.Point(310, 25)
        Me.DTP_Ini.Name = "DTP_Ini"
        Me.DTP_Ini.Size = New System.Drawing.Size(115, 22)
        Me.DTP_Ini.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(432, 29)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(23, 16)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "al:"
        '
        'DTP_Fin
        '
        Me.DTP_Fin.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTP_Fin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTP_Fin.Location = New System.Drawing.Point(458, 25)
        Me.DTP_Fin.Name = "DTP_Fin"
        Me.DTP_Fin.Size = New System.Drawing.Size(115, 22)
        Me.DTP_Fin.TabIndex = 2
        '
        'ChkExamen
        '
        Me.ChkExamen.AutoSize = True
        Me.ChkExamen.Location = New System.Drawing.Point(15, 63)
        Me.ChkExamen.Name = "ChkExamen"
        Me.ChkExamen.Size = New System.Drawing.Size(150, 20)
        Me.ChkExamen.TabIndex = 3
        Me.ChkExamen.Text = "Examen Médico del:"
        Me.ChkExamen.UseVisualStyleBackColor = True
        '
        'DTP_Examen
        '
        Me.DTP_Examen.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTP_Examen.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTP_Examen.Location = New System.Drawing.Point(260, 61)
        Me.DTP_Examen.Name = "DTP_Examen"
        Me.DTP_Examen.Size = New System.Drawing.Size(115, 22)
        Me.DTP_Examen.TabIndex = 4
        '
        'ChkCapacitacion
        '
        Me.ChkCapacitacion.AutoSize = True
        Me.ChkCapacitacion.Location = New System.Drawing.Point(15, 98)
        Me.ChkCapacitacion.Name = "ChkCapacitacion"
        Me.ChkCapacitacion.Size = New System.Drawing.Size(230, 20)
        Me.ChkCapacitacion.TabIndex = 5
        Me.ChkCapacitacion.Text = "Capacitación de Seguridad del:"
        Me.ChkCapacitacion.UseVisualStyleBackColor = True
        '
        'DTP_Capacitacion
        '
        Me.DTP_Capacitacion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTP_Capacitacion.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTP_Capacitacion.Location = New System.Drawing.Point(260, 96)
        Me.DTP_Capacitacion.Name = "DTP_Capacitacion"
        Me.DTP_Capacitacion.Size = New System.Drawing.Size(115, 22)
        Me.DTP_Capacitacion.TabIndex = 6
        '
        'LblVieneDe
        '
        Me.LblVieneDe.AutoSize = True
        Me.LblVieneDe.Location = New System.Drawing.Point(600, 10)
        Me.LblVieneDe.Name = "LblVieneDe"
        Me.LblVieneDe.Size = New System.Drawing.Size(14, 13)
        Me.LblVieneDe.TabIndex = 8
        Me.LblVieneDe.Text = "C"
        Me.LblVieneDe.Visible = False
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAceptar.Image = My.Resources.Resources.GrabaRegistro_T
        Me.BtnAceptar.Location = New System.Drawing.Point(484, 25)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(54, 54)
        Me.BtnAceptar.TabIndex = 3
        Me.ToolAbc.SetToolTip(Me.BtnAceptar, " Agregar registro ")
        Me.BtnAceptar.UseVisualStyleBackColor = True
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCancelar.Image = My.Resources.Resources.AbandonaProceso_T
        Me.BtnCancelar.Location = New System.Drawing.Point(550, 25)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(54, 54)
        Me.BtnCancelar.TabIndex = 4
        Me.ToolAbc.SetToolTip(Me.BtnCancelar, " Salir sin efectuar cambios ")
        Me.BtnCancelar.UseVisualStyleBackColor = True
        '
        'CatVisitantes02
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.CancelButton = Me.BtnCancelar
        Me.ClientSize = New System.Drawing.Size(624, 315)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtEmpresa)
        Me.Controls.Add(Me.LblMsgAlta)
        Me.Controls.Add(Me.GpoCateg)
        Me.Controls.Add(Me.LblVieneDe)
        Me.Controls.Add(Me.BtnAceptar)
        Me.Controls.Add(Me.BtnCancelar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CatVisitantes02"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ALTA DE VISITANTE"
        Me.GpoCateg.ResumeLayout(False)
        Me.GpoCateg.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolAbc As ToolTip
    Friend WithEvents Label1 As Label
    Friend WithEvents TxtNombre As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TxtEmpresa As TextBox
    Friend WithEvents LblMsgAlta As Label
    Friend WithEvents GpoCateg As GroupBox
    Friend WithEvents ComCateg As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents DTP_Ini As DateTimePicker
    Friend WithEvents Label4 As Label
    Friend WithEvents DTP_Fin As DateTimePicker
    Friend WithEvents ChkExamen As CheckBox
    Friend WithEvents DTP_Examen As DateTimePicker
    Friend WithEvents ChkCapacitacion As CheckBox
    Friend WithEvents DTP_Capacitacion As DateTimePicker
    Friend WithEvents LblVieneDe As Label
    Friend WithEvents BtnAceptar As Button
    Friend WithEvents BtnCancelar As Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConEquipoVtes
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
        Me.BtnContinuar = New System.Windows.Forms.Button()
        Me.BtnCancelar = New System.Windows.Forms.Button()
        Me.GpoEquipos = New System.Windows.Forms.GroupBox()
        Me.OptEqposAdentro = New System.Windows.Forms.RadioButton()
        Me.GpoPeriodo = New System.Windows.Forms.GroupBox()
        Me.DTP_Fin = New System.Windows.Forms.DateTimePicker()
        Me.DTP_Ini = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LisEmpresaVtdos = New System.Windows.Forms.ListBox()
        Me.GpoEmprVtdos = New System.Windows.Forms.GroupBox()
        Me.TxtEmpresaVtdo = New System.Windows.Forms.TextBox()
        Me.OptVtdosEmprUna = New System.Windows.Forms.RadioButton()
        Me.OptVtdosEmprTodas = New System.Windows.Forms.RadioButton()
        Me.GpoEquipos.SuspendLayout()
        Me.GpoPeriodo.SuspendLayout()
        Me.GpoEmprVtdos.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnContinuar
        '
        Me.BtnContinuar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnContinuar.Image = My.Resources.Resources.VistaPreviaImpresion_T
        Me.BtnContinuar.Location = New System.Drawing.Point(92, 264)
        Me.BtnContinuar.Name = "BtnContinuar"
        Me.BtnContinuar.Size = New System.Drawing.Size(54, 54)
        Me.BtnContinuar.TabIndex = 7
        Me.ToolAbc.SetToolTip(Me.BtnContinuar, " Vista Previa de la Consulta ")
        Me.BtnContinuar.UseVisualStyleBackColor = True
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCancelar.Image = My.Resources.Resources.AbandonaProceso_T
        Me.BtnCancelar.Location = New System.Drawing.Point(462, 264)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(54, 54)
        Me.BtnCancelar.TabIndex = 8
        Me.ToolAbc.SetToolTip(Me.BtnCancelar, " Salir sin efectuar cambios ")
        Me.BtnCancelar.UseVisualStyleBackColor = True
        '
        'GpoEquipos
        '
        Me.GpoEquipos.BackColor = System.Drawing.Color.Silver
        Me.GpoEquipos.Controls.Add(Me.OptEqposAdentro)
        Me.GpoEquipos.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GpoEquipos.ForeColor = System.Drawing.Color.Blue
        Me.GpoEquipos.Location = New System.Drawing.Point(12, 12)
        Me.GpoEquipos.Name = "GpoEquipos"
        Me.GpoEquipos.Size = New System.Drawing.Size(570, 64)
        Me.GpoEquipos.TabIndex = 37
        Me.GpoEquipos.TabStop = False
        Me.GpoEquipos.Text = " Equipos: "
        '
        'OptEqposAdentro
        '
        Me.OptEqposAdentro.AutoSize = True
        Me.OptEqposAdentro.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptEqposAdentro.ForeColor = System.Drawing.Color.Black
        Me.OptEqposAdentro.Location = New System.Drawing.Point(20, 25)
        Me.OptEqposAdentro.Name = "OptEqposAdentro"
        Me.OptEqposAdentro.Size = New System.Drawing.Size(181, 20)
        Me.OptEqposAdentro.TabIndex = 0
        Me.OptEqposAdentro.Text = "Solo los que estan adentro"
        Me.OptEqposAdentro.UseVisualStyleBackColor = True
        '
        'GpoPeriodo
        '
        Me.GpoPeriodo.BackColor = System.Drawing.Color.Silver
        Me.GpoPeriodo.Controls.Add(Me.DTP_Fin)
        Me.GpoPeriodo.Controls.Add(Me.DTP_Ini)
        Me.GpoPeriodo.Controls.Add(Me.Label2)
        Me.GpoPeriodo.Controls.Add(Me.Label1)
        Me.GpoPeriodo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GpoPeriodo.ForeColor = System.Drawing.Color.Blue
        Me.GpoPeriodo.Location = New System.Drawing.Point(12, 152)
        Me.GpoPeriodo.Name = "GpoPeriodo"
        Me.GpoPeriodo.Size = New System.Drawing.Size(570, 94)
        Me.GpoPeriodo.TabIndex = 39
        Me.GpoPeriodo.TabStop = False
        Me.GpoPeriodo.Text = " Periodo que abarca la Consulta: "
        '
        'DTP_Fin
        '
        Me.DTP_Fin.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTP_Fin.Location = New System.Drawing.Point(309, 51)
        Me.DTP_Fin.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.DTP_Fin.Name = "DTP_Fin"
        Me.DTP_Fin.Size = New System.Drawing.Size(242, 22)
        Me.DTP_Fin.TabIndex = 6
        Me.DTP_Fin.Value = New Date(2021, 2, 2, 16, 57, 44, 0)
        '
        'DTP_Ini
        '
        Me.DTP_Ini.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTP_Ini.Location = New System.Drawing.Point(19, 51)
        Me.DTP_Ini.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.DTP_Ini.Name = "DTP_Ini"
        Me.DTP_Ini.Size = New System.Drawing.Size(242, 22)
        Me.DTP_Ini.TabIndex = 5
        Me.DTP_Ini.Value = New Date(2021, 2, 2, 16, 57, 44, 0)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(389, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 16)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Fecha Final:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(104, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 16)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Fecha Inicial:"
        '
        'LisEmpresaVtdos
        '
        Me.LisEmpresaVtdos.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LisEmpresaVtdos.FormattingEnabled = True
        Me.LisEmpresaVtdos.ItemHeight = 16
        Me.LisEmpresaVtdos.Location = New System.Drawing.Point(210, 127)
        Me.LisEmpresaVtdos.Name = "LisEmpresaVtdos"
        Me.LisEmpresaVtdos.Size = New System.Drawing.Size(353, 20)
        Me.LisEmpresaVtdos.TabIndex = 4
        Me.LisEmpresaVtdos.TabStop = False
        '
        'GpoEmprVtdos
        '
        Me.GpoEmprVtdos.BackColor = System.Drawing.Color.Silver
        Me.GpoEmprVtdos.Controls.Add(Me.TxtEmpresaVtdo)
        Me.GpoEmprVtdos.Controls.Add(Me.OptVtdosEmprUna)
        Me.GpoEmprVtdos.Controls.Add(Me.OptVtdosEmprTodas)
        Me.GpoEmprVtdos.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GpoEmprVtdos.ForeColor = System.Drawing.Color.Blue
        Me.GpoEmprVtdos.Location = New System.Drawing.Point(12, 82)
        Me.GpoEmprVtdos.Name = "GpoEmprVtdos"
        Me.GpoEmprVtdos.Size = New System.Drawing.Size(570, 64)
        Me.GpoEmprVtdos.TabIndex = 48
        Me.GpoEmprVtdos.TabStop = False
        Me.GpoEmprVtdos.Text = " Empresa del Visitado: "
        '
        'TxtEmpresaVtdo
        '
        Me.TxtEmpresaVtdo.BackColor = System.Drawing.Color.White
        Me.TxtEmpresaVtdo.Enabled = False
        Me.TxtEmpresaVtdo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtEmpresaVtdo.Location = New System.Drawing.Point(198, 23)
        Me.TxtEmpresaVtdo.MaxLength = 50
        Me.TxtEmpresaVtdo.Name = "TxtEmpresaVtdo"
        Me.TxtEmpresaVtdo.Size = New System.Drawing.Size(353, 22)
        Me.TxtEmpresaVtdo.TabIndex = 3
        '
        'OptVtdosEmprUna
        '
        Me.OptVtdosEmprUna.AutoSize = True
        Me.OptVtdosEmprUna.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptVtdosEmprUna.ForeColor = System.Drawing.Color.Black
        Me.OptVtdosEmprUna.Location = New System.Drawing.Point(115, 25)
        Me.OptVtdosEmprUna.Name = "OptVtdosEmprUna"
        Me.OptVtdosEmprUna.Size = New System.Drawing.Size(77, 20)
        Me.OptVtdosEmprUna.TabIndex = 2
        Me.OptVtdosEmprUna.Text = "Solo una"
        Me.OptVtdosEmprUna.UseVisualStyleBackColor = True
        '
        'OptVtdosEmprTodas
        '
        Me.OptVtdosEmprTodas.AutoSize = True
        Me.OptVtdosEmprTodas.Checked = True
        Me.OptVtdosEmprTodas.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptVtdosEmprTodas.ForeColor = System.Drawing.Color.Black
        Me.OptVtdosEmprTodas.Location = New System.Drawing.Point(20, 25)
        Me.OptVtdosEmprTodas.Name = "OptVtdosEmprTodas"
        Me.OptVtdosEmprTodas.Size = New System.Drawing.Size(60, 20)
        Me.OptVtdosEmprTodas.TabIndex = 1
        Me.OptVtdosEmprTodas.TabStop = True
        Me.OptVtdosEmprTodas.Text = "Todas"
        Me.OptVtdosEmprTodas.UseVisualStyleBackColor = True
        '
        'ConEquipoVtes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(596, 336)
        Me.Controls.Add(Me.LisEmpresaVtdos)
        Me.Controls.Add(Me.GpoEmprVtdos)
        Me.Controls.Add(Me.GpoPeriodo)
        Me.Controls.Add(Me.GpoEquipos)
        Me.Controls.Add(Me.BtnCancelar)
        Me.Controls.Add(Me.BtnContinuar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Location = New System.Drawing.Point(190, 150)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ConEquipoVtes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "CONSULTA DE EQUIPOS / HERRAMIENTAS INGRESADOS POR LOS VISITANTES"
        Me.GpoEquipos.ResumeLayout(False)
        Me.GpoEquipos.PerformLayout()
        Me.GpoPeriodo.ResumeLayout(False)
        Me.GpoPeriodo.PerformLayout()
        Me.GpoEmprVtdos.ResumeLayout(False)
        Me.GpoEmprVtdos.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToolAbc As ToolTip
    Friend WithEvents BtnContinuar As Button
    Friend WithEvents BtnCancelar As Button
    Friend WithEvents GpoEquipos As GroupBox
    Friend WithEvents GpoPeriodo As GroupBox
    Friend WithEvents OptEqposAdentro As RadioButton
    Friend WithEvents DTP_Ini As DateTimePicker
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents DTP_Fin As DateTimePicker
    Friend WithEvents LisEmpresaVtdos As ListBox
    Friend WithEvents GpoEmprVtdos As GroupBox
    Friend WithEvents TxtEmpresaVtdo As TextBox
    Friend WithEvents OptVtdosEmprUna As RadioButton
    Friend WithEvents OptVtdosEmprTodas As RadioButton
End Class

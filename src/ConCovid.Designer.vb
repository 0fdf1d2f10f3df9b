<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ConCovid
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolAbc = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnCancelar = New System.Windows.Forms.Button()
        Me.BtnContinuar = New System.Windows.Forms.Button()
        Me.GpoPeriodo = New System.Windows.Forms.GroupBox()
        Me.DTP_Fin = New System.Windows.Forms.DateTimePicker()
        Me.DTP_Ini = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GpoPeriodo.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCancelar.Image = My.Resources.Resources.AbandonaProceso_T
        Me.BtnCancelar.Location = New System.Drawing.Point(462, 113)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(54, 54)
        Me.BtnCancelar.TabIndex = 33
        Me.ToolAbc.SetToolTip(Me.BtnCancelar, " Salir sin efectuar cambios ")
        Me.BtnCancelar.UseVisualStyleBackColor = True
        '
        'BtnContinuar
        '
        Me.BtnContinuar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnContinuar.Image = My.Resources.Resources.VistaPreviaImpresion_T
        Me.BtnContinuar.Location = New System.Drawing.Point(92, 113)
        Me.BtnContinuar.Name = "BtnContinuar"
        Me.BtnContinuar.Size = New System.Drawing.Size(54, 54)
        Me.BtnContinuar.TabIndex = 31
        Me.ToolAbc.SetToolTip(Me.BtnContinuar, " Vista Previa de la Consulta ")
        Me.BtnContinuar.UseVisualStyleBackColor = True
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
        Me.GpoPeriodo.Location = New System.Drawing.Point(12, 12)
        Me.GpoPeriodo.Name = "GpoPeriodo"
        Me.GpoPeriodo.Size = New System.Drawing.Size(570, 79)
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
        Me.DTP_Fin.TabIndex = 22
        Me.DTP_Fin.Value = New Date(2021, 2, 2, 16, 57, 44, 0)
        '
        'DTP_Ini
        '
        Me.DTP_Ini.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTP_Ini.Location = New System.Drawing.Point(19, 51)
        Me.DTP_Ini.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.DTP_Ini.Name = "DTP_Ini"
        Me.DTP_Ini.Size = New System.Drawing.Size(242, 22)
        Me.DTP_Ini.TabIndex = 21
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
        'ConCovid
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(596, 189)
        Me.Controls.Add(Me.GpoPeriodo)
        Me.Controls.Add(Me.BtnCancelar)
        Me.Controls.Add(Me.BtnContinuar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Location = New System.Drawing.Point(134, 198)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ConCovid"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "CONSULTA INFORMACIÓN DE CUESTIONARIOS COVID-19"
        Me.GpoPeriodo.ResumeLayout(False)
        Me.GpoPeriodo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolAbc As ToolTip
    Friend WithEvents BtnContinuar As Button
    Friend WithEvents BtnCancelar As Button
    Friend WithEvents GpoPeriodo As GroupBox
    Friend WithEvents DTP_Ini As DateTimePicker
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents DTP_Fin As DateTimePicker
End Class

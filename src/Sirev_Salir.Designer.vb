<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sirev_Salir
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
        Me.LblCarpeta = New System.Windows.Forms.Label()
        Me.ToolMsg = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnCorte = New System.Windows.Forms.Button()
        Me.BtnRegresa = New System.Windows.Forms.Button()
        Me.BtnSalir = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LblCarpeta
        '
        Me.LblCarpeta.BackColor = System.Drawing.Color.Transparent
        Me.LblCarpeta.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCarpeta.ForeColor = System.Drawing.Color.White
        Me.LblCarpeta.Location = New System.Drawing.Point(53, 18)
        Me.LblCarpeta.Name = "LblCarpeta"
        Me.LblCarpeta.Size = New System.Drawing.Size(280, 19)
        Me.LblCarpeta.TabIndex = 47
        Me.LblCarpeta.Text = "¡¡¡ IMPORTANTE !!!"
        Me.LblCarpeta.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(54, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(279, 48)
        Me.Label1.TabIndex = 48
        Me.Label1.Text = "Hay visitantes que no han registrado su salida, seleccione lo que procede:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'BtnCorte
        '
        Me.BtnCorte.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCorte.Image = My.Resources.Resources.CorteTurno_T
        Me.BtnCorte.Location = New System.Drawing.Point(166, 132)
        Me.BtnCorte.Name = "BtnCorte"
        Me.BtnCorte.Size = New System.Drawing.Size(54, 54)
        Me.BtnCorte.TabIndex = 1
        Me.ToolMsg.SetToolTip(Me.BtnCorte, " Hacer Corte de turno dandole salida a los Visitantes que estan adentro y Salir d" &
                "el programa ")
        Me.BtnCorte.UseVisualStyleBackColor = True
        '
        'BtnRegresa
        '
        Me.BtnRegresa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnRegresa.Image = My.Resources.Resources.RegresaSirev_T
        Me.BtnRegresa.Location = New System.Drawing.Point(57, 132)
        Me.BtnRegresa.Name = "BtnRegresa"
        Me.BtnRegresa.Size = New System.Drawing.Size(54, 54)
        Me.BtnRegresa.TabIndex = 0
        Me.ToolMsg.SetToolTip(Me.BtnRegresa, " Regresar al programa ")
        Me.BtnRegresa.UseVisualStyleBackColor = True
        '
        'BtnSalir
        '
        Me.BtnSalir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSalir.Image = My.Resources.Resources.SalidaProvisional_T
        Me.BtnSalir.Location = New System.Drawing.Point(279, 132)
        Me.BtnSalir.Name = "BtnSalir"
        Me.BtnSalir.Size = New System.Drawing.Size(54, 54)
        Me.BtnSalir.TabIndex = 2
        Me.ToolMsg.SetToolTip(Me.BtnSalir, " Salida provisional sin hacer el corte ")
        Me.BtnSalir.UseVisualStyleBackColor = True
        '
        'Sirev_Salir
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(388, 214)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnCorte)
        Me.Controls.Add(Me.BtnRegresa)
        Me.Controls.Add(Me.BtnSalir)
        Me.Controls.Add(Me.LblCarpeta)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Location = New System.Drawing.Point(230, 220)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Sirev_Salir"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "SALIR DE SIREV"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FB_Carpeta As FolderBrowserDialog
    Friend WithEvents LblCarpeta As Label
    Friend WithEvents BtnSalir As Button
    Friend WithEvents BtnRegresa As Button
    Friend WithEvents ToolMsg As ToolTip
    Friend WithEvents BtnCorte As Button
    Friend WithEvents Label1 As Label
End Class

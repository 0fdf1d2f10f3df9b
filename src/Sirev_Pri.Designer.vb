<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sirev_Pri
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
        Me.PanBotones = New System.Windows.Forms.FlowLayoutPanel()
        Me.BtnCatVisitados = New System.Windows.Forms.Button()
        Me.BtnAcercaDe = New System.Windows.Forms.Button()
        Me.BtnSalir = New System.Windows.Forms.Button()
        Me.PanBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanBotones
        '
        Me.PanBotones.BackColor = System.Drawing.Color.Transparent
        Me.PanBotones.Controls.Add(Me.BtnCatVisitados)
        Me.PanBotones.Controls.Add(Me.BtnAcercaDe)
        Me.PanBotones.Controls.Add(Me.BtnSalir)
        Me.PanBotones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanBotones.Name = "PanBotones"
        Me.PanBotones.Padding = New System.Windows.Forms.Padding(12)
        Me.PanBotones.TabIndex = 0
        '
        'BtnCatVisitados
        '
        Me.BtnCatVisitados.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCatVisitados.Image = My.Resources.Resources.Empleado_T
        Me.BtnCatVisitados.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnCatVisitados.Name = "BtnCatVisitados"
        Me.BtnCatVisitados.Size = New System.Drawing.Size(150, 70)
        Me.BtnCatVisitados.Text = "Visitados"
        Me.BtnCatVisitados.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnCatVisitados.UseVisualStyleBackColor = True
        '
        'BtnAcercaDe
        '
        Me.BtnAcercaDe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAcercaDe.Image = My.Resources.Resources.AyudaSirev_T
        Me.BtnAcercaDe.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnAcercaDe.Name = "BtnAcercaDe"
        Me.BtnAcercaDe.Size = New System.Drawing.Size(150, 70)
        Me.BtnAcercaDe.Text = "Acerca de SIREV"
        Me.BtnAcercaDe.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnAcercaDe.UseVisualStyleBackColor = True
        '
        'BtnSalir
        '
        Me.BtnSalir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSalir.Image = My.Resources.Resources.CierraPrograma_T
        Me.BtnSalir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnSalir.Name = "BtnSalir"
        Me.BtnSalir.Size = New System.Drawing.Size(150, 70)
        Me.BtnSalir.Text = "Salir"
        Me.BtnSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnSalir.UseVisualStyleBackColor = True
        '
        'Sirev_Pri
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(680, 330)
        Me.Controls.Add(Me.PanBotones)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "Sirev_Pri"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SIREV"
        Me.PanBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanBotones As FlowLayoutPanel
    Friend WithEvents BtnCatVisitados As Button
    Friend WithEvents BtnAcercaDe As Button
    Friend WithEvents BtnSalir As Button
End Class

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
        Me.BtnRegVisitas = New System.Windows.Forms.Button()
        Me.BtnCatVisitados = New System.Windows.Forms.Button()
        Me.BtnConCitas = New System.Windows.Forms.Button()
        Me.BtnConCovid = New System.Windows.Forms.Button()
        Me.BtnConIngresos = New System.Windows.Forms.Button()
        Me.BtnConNotifica = New System.Windows.Forms.Button()
        Me.BtnConEquipos = New System.Windows.Forms.Button()
        Me.BtnConFicha = New System.Windows.Forms.Button()
        Me.BtnParametros = New System.Windows.Forms.Button()
        Me.BtnAcercaDe = New System.Windows.Forms.Button()
        Me.BtnSalir = New System.Windows.Forms.Button()
        Me.PanBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanBotones
        '
        Me.PanBotones.BackColor = System.Drawing.Color.Transparent
        Me.PanBotones.Controls.Add(Me.BtnRegVisitas)
        Me.PanBotones.Controls.Add(Me.BtnCatVisitados)
        Me.PanBotones.Controls.Add(Me.BtnConCitas)
        Me.PanBotones.Controls.Add(Me.BtnConCovid)
        Me.PanBotones.Controls.Add(Me.BtnConIngresos)
        Me.PanBotones.Controls.Add(Me.BtnConNotifica)
        Me.PanBotones.Controls.Add(Me.BtnConEquipos)
        Me.PanBotones.Controls.Add(Me.BtnConFicha)
        Me.PanBotones.Controls.Add(Me.BtnParametros)
        Me.PanBotones.Controls.Add(Me.BtnAcercaDe)
        Me.PanBotones.Controls.Add(Me.BtnSalir)
        Me.PanBotones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanBotones.Name = "PanBotones"
        Me.PanBotones.Padding = New System.Windows.Forms.Padding(12)
        Me.PanBotones.TabIndex = 0
        '
        'BtnRegVisitas
        '
        Me.BtnRegVisitas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnRegVisitas.Image = My.Resources.Resources.RegistroVisitas_T
        Me.BtnRegVisitas.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnRegVisitas.Name = "BtnRegVisitas"
        Me.BtnRegVisitas.Size = New System.Drawing.Size(150, 70)
        Me.BtnRegVisitas.Text = "Registro de Visitas"
        Me.BtnRegVisitas.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnRegVisitas.UseVisualStyleBackColor = True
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
        'BtnConCitas
        '
        Me.BtnConCitas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnConCitas.Image = My.Resources.Resources.CitasTodas_T
        Me.BtnConCitas.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnConCitas.Name = "BtnConCitas"
        Me.BtnConCitas.Size = New System.Drawing.Size(150, 70)
        Me.BtnConCitas.Text = "Citas por Periodo"
        Me.BtnConCitas.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnConCitas.UseVisualStyleBackColor = True
        '
        'BtnConCovid
        '
        Me.BtnConCovid.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnConCovid.Image = My.Resources.Resources.Visitantes_T
        Me.BtnConCovid.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnConCovid.Name = "BtnConCovid"
        Me.BtnConCovid.Size = New System.Drawing.Size(150, 70)
        Me.BtnConCovid.Text = "Cuestionarios COVID"
        Me.BtnConCovid.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnConCovid.UseVisualStyleBackColor = True
        '
        'BtnConIngresos
        '
        Me.BtnConIngresos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnConIngresos.Image = My.Resources.Resources.RegistroVisitas_T
        Me.BtnConIngresos.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnConIngresos.Name = "BtnConIngresos"
        Me.BtnConIngresos.Size = New System.Drawing.Size(150, 70)
        Me.BtnConIngresos.Text = "Ingresos por Empresa"
        Me.BtnConIngresos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnConIngresos.UseVisualStyleBackColor = True
        '
        'BtnConNotifica
        '
        Me.BtnConNotifica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnConNotifica.Image = My.Resources.Resources.VistaPreviaImpresion_T
        Me.BtnConNotifica.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnConNotifica.Name = "BtnConNotifica"
        Me.BtnConNotifica.Size = New System.Drawing.Size(150, 70)
        Me.BtnConNotifica.Text = "Notificación por Depto."
        Me.BtnConNotifica.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnConNotifica.UseVisualStyleBackColor = True
        '
        'BtnConEquipos
        '
        Me.BtnConEquipos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnConEquipos.Image = My.Resources.Resources.EntradaEquipo_T
        Me.BtnConEquipos.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnConEquipos.Name = "BtnConEquipos"
        Me.BtnConEquipos.Size = New System.Drawing.Size(150, 70)
        Me.BtnConEquipos.Text = "Equipos de Visitantes"
        Me.BtnConEquipos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnConEquipos.UseVisualStyleBackColor = True
        '
        'BtnConFicha
        '
        Me.BtnConFicha.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnConFicha.Image = My.Resources.Resources.Credencial_T
        Me.BtnConFicha.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnConFicha.Name = "BtnConFicha"
        Me.BtnConFicha.Size = New System.Drawing.Size(150, 70)
        Me.BtnConFicha.Text = "Ficha del Visitante"
        Me.BtnConFicha.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnConFicha.UseVisualStyleBackColor = True
        'BtnParametros
        '
        Me.BtnParametros.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnParametros.Image = My.Resources.Resources.Parametros_T
        Me.BtnParametros.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnParametros.Name = "BtnParametros"
        Me.BtnParametros.Size = New System.Drawing.Size(150, 70)
        Me.BtnParametros.Text = "Parámetros"
        Me.BtnParametros.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnParametros.UseVisualStyleBackColor = True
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
    Friend WithEvents BtnRegVisitas As Button
    Friend WithEvents BtnCatVisitados As Button
    Friend WithEvents BtnConCitas As Button
    Friend WithEvents BtnConCovid As Button
    Friend WithEvents BtnConIngresos As Button
    Friend WithEvents BtnConNotifica As Button
    Friend WithEvents BtnConEquipos As Button
    Friend WithEvents BtnConFicha As Button
    Friend WithEvents BtnParametros As Button
    Friend WithEvents BtnAcercaDe As Button
    Friend WithEvents BtnSalir As Button
End Class

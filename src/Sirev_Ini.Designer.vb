<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Sirev_Ini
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Sirev_Ini))
        Me.ImgSirev = New System.Windows.Forms.PictureBox()
        Me.ImgLogoPelleza = New System.Windows.Forms.PictureBox()
        Me.TxtUsuario = New System.Windows.Forms.TextBox()
        Me.TxtPass = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BtnAyuda = New System.Windows.Forms.Button()
        Me.PanHora = New System.Windows.Forms.Panel()
        Me.LblFecHora = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ImgLogInicial = New System.Windows.Forms.PictureBox()
        Me.PanActiva = New System.Windows.Forms.Panel()
        Me.TxtActiva = New System.Windows.Forms.TextBox()
        Me.LblAct = New System.Windows.Forms.Label()
        Me.LblAct2 = New System.Windows.Forms.Label()
        Me.ToolSirev = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.ImgSirev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgLogoPelleza, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.PanHora.SuspendLayout()
        CType(Me.ImgLogInicial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanActiva.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImgSirev
        '
        Me.ImgSirev.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ImgSirev.Image = My.Resources.QRPellezaSirev
        resources.ApplyResources(Me.ImgSirev, "ImgSirev")
        Me.ImgSirev.Name = "ImgSirev"
        Me.ImgSirev.TabStop = False
        '
        'ImgLogoPelleza
        '
        Me.ImgLogoPelleza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ImgLogoPelleza.Image = My.Resources.LogoPelleza
        resources.ApplyResources(Me.ImgLogoPelleza, "ImgLogoPelleza")
        Me.ImgLogoPelleza.Name = "ImgLogoPelleza"
        Me.ImgLogoPelleza.TabStop = False
        '
        'TxtUsuario
        '
        resources.ApplyResources(Me.TxtUsuario, "TxtUsuario")
        Me.TxtUsuario.Name = "TxtUsuario"
        '
        'TxtPass
        '
        resources.ApplyResources(Me.TxtPass, "TxtPass")
        Me.TxtPass.Name = "TxtPass"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.BtnAyuda)
        Me.Panel1.Controls.Add(Me.PanHora)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.TxtUsuario)
        Me.Panel1.Controls.Add(Me.TxtPass)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'BtnAyuda
        '
        resources.ApplyResources(Me.BtnAyuda, "BtnAyuda")
        Me.BtnAyuda.BackColor = System.Drawing.Color.White
        Me.BtnAyuda.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAyuda.Image = My.Resources.AyudaContextual_T
        Me.BtnAyuda.Name = "BtnAyuda"
        Me.BtnAyuda.TabStop = False
        Me.BtnAyuda.UseVisualStyleBackColor = False
        '
        'PanHora
        '
        Me.PanHora.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanHora.Controls.Add(Me.LblFecHora)
        resources.ApplyResources(Me.PanHora, "PanHora")
        Me.PanHora.Name = "PanHora"
        '
        'LblFecHora
        '
        resources.ApplyResources(Me.LblFecHora, "LblFecHora")
        Me.LblFecHora.ForeColor = System.Drawing.Color.Blue
        Me.LblFecHora.Name = "LblFecHora"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'ImgLogInicial
        '
        Me.ImgLogInicial.BackColor = System.Drawing.SystemColors.Control
        Me.ImgLogInicial.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ImgLogInicial.Image = My.Resources.Empr_Pri
        resources.ApplyResources(Me.ImgLogInicial, "ImgLogInicial")
        Me.ImgLogInicial.Name = "ImgLogInicial"
        Me.ImgLogInicial.TabStop = False
        '
        'PanActiva
        '
        Me.PanActiva.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanActiva.Controls.Add(Me.TxtActiva)
        Me.PanActiva.Controls.Add(Me.LblAct)
        Me.PanActiva.Controls.Add(Me.LblAct2)
        resources.ApplyResources(Me.PanActiva, "PanActiva")
        Me.PanActiva.Name = "PanActiva"
        '
        'TxtActiva
        '
        resources.ApplyResources(Me.TxtActiva, "TxtActiva")
        Me.TxtActiva.Name = "TxtActiva"
        '
        'LblAct
        '
        resources.ApplyResources(Me.LblAct, "LblAct")
        Me.LblAct.Name = "LblAct"
        '
        'LblAct2
        '
        resources.ApplyResources(Me.LblAct2, "LblAct2")
        Me.LblAct2.Name = "LblAct2"
        '
        'ToolSirev
        '
        Me.ToolSirev.ForeColor = System.Drawing.SystemColors.Desktop
        '
        'Sirev_Ini
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.FondoSirev
        Me.Controls.Add(Me.PanActiva)
        Me.Controls.Add(Me.ImgLogInicial)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ImgLogoPelleza)
        Me.Controls.Add(Me.ImgSirev)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Sirev_Ini"
        CType(Me.ImgSirev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgLogoPelleza, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanHora.ResumeLayout(False)
        Me.PanHora.PerformLayout()
        CType(Me.ImgLogInicial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanActiva.ResumeLayout(False)
        Me.PanActiva.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ImgSirev As PictureBox
    Friend WithEvents ImgLogoPelleza As PictureBox
    Friend WithEvents TxtUsuario As TextBox
    Friend WithEvents TxtPass As TextBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents PanHora As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents LblFecHora As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents ImgLogInicial As PictureBox
    Friend WithEvents PanActiva As Panel
    Friend WithEvents LblAct2 As Label
    Friend WithEvents LblAct As Label
    Friend WithEvents TxtActiva As TextBox
    Friend WithEvents ToolSirev As ToolTip
    Friend WithEvents BtnAyuda As Button
End Class

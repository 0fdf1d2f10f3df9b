' Partial part of a Windows Forms form: it declares the form's controls and the form-level fields
' that its event handlers share, and it releases the designer's component container on disposal.
' The constructor calls InitializeComponent, so the controls are built before the form is used.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class SirevRegVis
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the container throws.
        Try
            ' Managed components are released only on explicit disposal; components can be Nothing
            ' when no component was added to it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these controls' events, and reassigning a field
    ''' moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents ComNombre As ComboBox
    Friend WithEvents TxtCveSal As TextBox
    Friend WithEvents LblCveSal As Label
    Friend WithEvents LblSalVis As Label
    Friend WithEvents LblGafEtiq As Label
    Friend WithEvents LblNombre As Label
    Friend WithEvents BtnDetalle As Button
    Friend WithEvents ImgLogito As PictureBox
    Friend WithEvents ImgLogoPelleza As PictureBox
    Friend WithEvents ImgSirev As PictureBox
    Friend WithEvents GpoEquipos As GroupBox
    Friend WithEvents LblEquipos As Label
    Friend WithEvents BtnSalEq As Button
    Friend WithEvents LstEquipos As ListBox
    Friend WithEvents LblFecha As Label
    Friend WithEvents LblHora As Label
    Friend WithEvents ImgNuevaVis As PictureBox
    Friend WithEvents ImgCancelaVis As PictureBox
    Friend WithEvents ToolMsg As ToolTip
    Friend WithEvents LisVisitados As ListBox
    Friend WithEvents BtnSalir As Button
    Friend WithEvents BtnMultiple As Button
    Friend WithEvents TimCred As Timer
    Friend WithEvents GpoCred As GroupBox
    Friend WithEvents BtnAceptaCred As Button
    Friend WithEvents ImgCred As PictureBox
    Friend WithEvents BtnDesechaCred As Button
    Friend WithEvents ImgEscaner As PictureBox
    Friend WithEvents GpoUltEmpl As GroupBox
    Friend WithEvents ImgUltEmpl As PictureBox

    ''' <summary>
    ''' These fields keep state between event handlers for the life of one form instance; fields
    ''' without an initializer start at 0, False or Nothing.
    ''' </summary>
    Dim MN_Respuesta As Byte
    Dim MN_CveVisitado As Double
    Dim MB_VieneCveSal As Boolean
    Dim MN_MotivoDef As Byte
    Dim MN_Folio As Long
    ''' <summary>
    ''' Starts True, unlike the other Boolean fields, which start False.
    ''' </summary>
    Dim MB_NuevaVisita As Boolean = True
    Dim MB_AsigAuto As Boolean
    Dim MN_Color As Byte
    Dim MC_HoraEntrada As String
    Dim MN_Categ As Byte
    Dim MN_Citas As Integer
    Dim B_MultipleIngr As Boolean = False
    Dim MC_VdoAnt As String
    Dim MC_Exts As String
    Dim MB_ErrGafete As Boolean
    Dim MN_EmprVtdo As Integer
    Dim MN_StatFoto As Byte = 0
    Dim MN_StatCred As Byte = 0

    Public Sub New()
        InitializeComponent()
    End Sub
End Class

Option Strict Off

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports BarcodeStandard
Imports BarcodeStandard.Type
Imports SkiaSharp
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
Partial Public Class SirevRegVis
    Inherits System.Windows.Forms.Form

#Region "Declaración de Variables"
#End Region

#Region "Programación de Componentes"

    Private Sub BtnBuscar_MouseHover(sender As Object, e As EventArgs) Handles BtnBuscar.MouseHover
        Dim LC_AuxDato As String
        LC_AuxDato = Trim(GC_TitComentarios)
        ' Drops one trailing colon from the caption so the hint does not read "de X: en"; an empty
        ' caption passes through unchanged.
        If Strings.Right(LC_AuxDato, 1) = ":" Then
            LC_AuxDato = Strings.Left(LC_AuxDato, Len(LC_AuxDato) - 1)
        End If
        ToolMsg.SetToolTip(BtnBuscar, " Consulta de Dato(s) a buscar en la captura de " & LC_AuxDato & " en las Visitas ")
    End Sub

    Private Sub BtnMultiple_MouseHover(sender As Object, e As EventArgs) Handles BtnMultiple.MouseHover
        Dim LC_AuxDato As String
        LC_AuxDato = Trim(TxtVisitante.Text)

        ToolMsg.SetToolTip(BtnMultiple, " Registrar ingreso adicional a otro lugar para " & LC_AuxDato & " ")
    End Sub

    Private Sub ImgCred_DoubleClick(sender As Object, e As EventArgs) Handles ImgCred.DoubleClick
        ' Values above 1 mean an ID image exists: 2 loads it from the scanner folder, any higher
        ' value from the application's IDsDocum folder.
        If MN_StatCred > 1 Then
            Dim AmpCred As New AmpliaCred
            GB_VieneDeDetalleVisita = False  ' para saber desde donde se llamó
            If MN_StatCred = 2 Then
                GA_DatosGral(9) = GC_RutaEscaner & "\" & GC_ImagenCred
            Else
                GA_DatosGral(9) = GC_RutaAplica & "\Imagen\IDsDocum\" & GC_ImagenCred
            End If
            ' Val yields 0 for non-numeric text, so key "42" gives "000042  Name" and a blank key
            ' gives "000000  Name".
            GA_DatosGral(10) = Format(Val(TxtClave.Text), "000000") & "  " & TxtVisitante.Text
            AmpCred.ShowDialog()
            ' A form shown with ShowDialog is not disposed when it closes, so it is released here.
            AmpCred.Dispose()
        End If
    End Sub

    Private Sub ImgCred_MouseHover(sender As Object, e As EventArgs) Handles ImgCred.MouseHover
        If MN_StatCred > 1 Then
            ToolMsg.SetToolTip(ImgCred, " Doble clic para hacer zoom a la identificación ")
        ElseIf MN_StatCred = 1 Then
            ToolMsg.SetToolTip(ImgCred, " Visitante sin Identificación " & vbCrLf & " Use la aplicación del Escáner " & vbCrLf & " para tomarla ")
        Else
            ToolMsg.SetToolTip(ImgCred, "")
        End If
    End Sub
#End Region
End Class

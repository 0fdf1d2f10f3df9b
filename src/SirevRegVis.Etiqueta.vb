' Shows hover tooltips and a zoomed view of the visitor's identification, and prints the visitor's
' label or numbered ticket. The print button decides the folio in MN_Folio and then starts the
' PrintDocument. Etiqueta_PrintPage reads MN_Folio and the form's text boxes to draw the page, so
' the folio must be set before printing starts.
Option Strict Off

Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports System.Drawing.Printing
Partial Public Class SirevRegVis

#Region "Declaración de Variables"
#End Region

#Region "Programación de Componentes"

    ''' <summary>
    ''' The tooltip drops one trailing colon from the comments title, so "Comentarios:" shows as
    ''' "Comentarios".
    ''' </summary>
    Private Sub BtnBuscar_MouseHover(sender As Object, e As EventArgs) Handles BtnBuscar.MouseHover
        Dim LC_AuxDato As String
        LC_AuxDato = Trim(GC_TitComentarios)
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
        ' Only status 2 and above have an image to zoom. Status 2 builds the path from the scanner
        ' folder, and higher values use the application's IDs folder.
        If MN_StatCred > 1 Then
            Dim AmpCred As New AmpliaCred
            GB_VieneDeDetalleVisita = False  ' para saber desde donde se llamó
            If MN_StatCred = 2 Then
                GA_DatosGral(9) = GC_RutaEscaner & "\" & GC_ImagenCred
            Else
                GA_DatosGral(9) = GC_RutaAplica & "\Imagen\IDsDocum\" & GC_ImagenCred
            End If
            ' The caption pads the key to six digits, so key "42" becomes "000042  " followed by
            ' the visitor name.
            GA_DatosGral(10) = Format(Val(TxtClave.Text), "000000") & "  " & TxtVisitante.Text
            AmpCred.ShowDialog()
            AmpCred.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' The tooltip follows the same status as the double-click: above 1 gives the zoom hint, 1 asks
    ''' for a scan, and any other value clears the tooltip.
    ''' </summary>
    Private Sub ImgCred_MouseHover(sender As Object, e As EventArgs) Handles ImgCred.MouseHover
        If MN_StatCred > 1 Then
            ToolMsg.SetToolTip(ImgCred, " Doble clic para hacer zoom a la identificación ")
        ElseIf MN_StatCred = 1 Then
            ToolMsg.SetToolTip(ImgCred, " Visitante sin Identificación " & vbCrLf & " Use la aplicación del Escáner " & vbCrLf & " para tomarla ")
        Else
            ToolMsg.SetToolTip(ImgCred, "")
        End If
    End Sub

    Private Sub BtnImpEtiq_Click(sender As Object, e As EventArgs) Handles BtnImpEtiq.Click
        Dim Etiqueta As New PrintDocument

        MB_VieneCveSal = False
        ' The badge ticket is numbered with the next folio, saved back; the label has none.
        MN_Folio = 0
        If Not GB_ImpEtiq Then
            ' With no stored row, MN_Folio stays 0 and the first ticket gets 1. A stored 41 prints
            ' as 42 and saves 42.
            GL_LectorGral1 = Lee_Registros("SELECT Folio_Ticket FROM ParametrosGral", GC_ConexRecep)
            ' Appending "" turns a null field into an empty string, which Val reads as 0.
            If GL_LectorGral1.HasRows Then MN_Folio = Val(GL_LectorGral1(0) & "")
            GL_LectorGral1.Close()
            MN_Folio += 1
            ' If the UPDATE reports zero rows changed, the table is empty, so the folio is
            ' inserted as its first row.
            If Actualiza_Tabla("UPDATE ParametrosGral SET Folio_Ticket=?", GC_ConexRecep, MN_Folio) = 0 Then
                Actualiza_Tabla("INSERT INTO ParametrosGral (Folio_Ticket) VALUES (?)", GC_ConexRecep, MN_Folio)
            End If
        End If
        Etiqueta.PrinterSettings.PrinterName = GC_ImpresoraEsp
        ' Only orientation value 2 gives landscape, and any other value keeps portrait.
        Etiqueta.DefaultPageSettings.Landscape = GN_OrientaEsp = 2
        ' The handler must be attached before the preview, because the preview renders the page
        ' through the same event.
        AddHandler Etiqueta.PrintPage, AddressOf Etiqueta_PrintPage
        If GB_VistaPrev Then
            Dim VistaPrevia As New PrintPreviewDialog
            VistaPrevia.Document = Etiqueta
            VistaPrevia.ShowDialog()
            VistaPrevia.Dispose()
            ' Mono's preview leaves its own controller in the document, which would print nothing.
            Etiqueta.PrintController = New StandardPrintController
        End If
        ' After a preview the page is drawn a second time. The folio was already fixed above, so
        ' both renders show the same number.
        Etiqueta.Print()
        Etiqueta.Dispose()
    End Sub

    Private Sub Etiqueta_PrintPage(sender As Object, e As PrintPageEventArgs)
        Dim Letra As New Font("Arial", 10, FontStyle.Bold)
        ' The text starts at the left margin. When the photo is drawn 90 wide, the text moves 100
        ' right, which leaves a 10-unit gap.
        Dim N_Izq As Single = e.MarginBounds.Left
        Dim C_Texto As String

        ' The photo goes at the left only when it is on file (status 3).
        If GB_ImprimeFoto And MN_StatFoto = 3 Then
            e.Graphics.DrawImage(ImgFoto.Image, N_Izq, e.MarginBounds.Top, 90, 110)
            N_Izq += 100
        End If
        ' Optional lines: the ticket line appears only for a folio above 0, the extension only
        ' when enabled and not empty, and the last line only when the value in TxtGaf is numeric
        ' above 0.
        C_Texto = IIf(MN_Folio > 0, "TICKET: " & Format(MN_Folio, "000000") & vbCrLf, "") &
                  TxtVisitante.Text & vbCrLf & TxtEmpresa.Text & vbCrLf & vbCrLf &
                  "VISITA A: " & TxtVisitado.Text & IIf(GB_ImprNombreyExt And TxtExt.Text <> "", "  EXT. " & TxtExt.Text, "") & vbCrLf &
                  TxtArea.Text & vbCrLf & GC_TitUbic & " " & TxtPiso.Text & vbCrLf &
                  UCase(Format(Now, "dd/MMM/yyyy")) & "  " & MC_HoraEntrada & vbCrLf &
                  IIf(Val(TxtGaf.Text) > 0, LblGaf.Text & " " & TxtGaf.Text, "")
        e.Graphics.DrawString(C_Texto, Letra, Brushes.Black, N_Izq, e.MarginBounds.Top)
        Letra.Dispose()
    End Sub
#End Region
End Class

''' <summary>
''' Shows one help text in a label, chosen by GN_NumAyuda when the form loads, and the close button
''' only closes the form. The texts cover the installation key, licence activation, licence
''' validation, an expired licence and logging in, each a title line, a blank line and the steps to
''' follow. Any number other than 1, 2, 3, 4 or 6 matches no Case, so the label keeps whatever text
''' it had before loading.
''' </summary>
Public Class AyudaIndividual
    ' GN_NumAyuda, set by VerAyuda, chooses the text.
    Private Sub AyudaIndividual_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Select Case GN_NumAyuda
            Case 1
                ' Each text joins its title to the body with two vbCrLf, leaving one empty line
                ' between them in the label.
                LblAyuda.Text = "CLAVE DE INSTALACIÓN" & vbCrLf & vbCrLf &
                    "Este equipo aún no tiene su clave de instalación. Comunique a su proveedor el FOLIO que " &
                    "aparece en la ventana, escriba la clave que le proporcione en el recuadro " &
                    """Clave de Instalación"" y presione ENTER. Después cierre el programa y vuelva a cargarlo."
            Case 2
                LblAyuda.Text = "ACTIVAR LA LICENCIA" & vbCrLf & vbCrLf &
                    "La licencia de SIREV debe activarse. Comunique a su proveedor la Identificación de " &
                    "Producto que aparece en la ventana, escriba la clave de activación que le proporcione " &
                    "y presione ENTER."
            Case 3
                LblAyuda.Text = "VALIDAR LA LICENCIA" & vbCrLf & vbCrLf &
                    "Quedan pocos días para validar su licencia. Solicite a su proveedor la clave de " &
                    "validación con la Identificación de Producto que aparece en la ventana y escríbala, " &
                    "o presione ENTER para hacerlo en otro momento."
            Case 4
                LblAyuda.Text = "LICENCIA EXPIRADA" & vbCrLf & vbCrLf &
                    "El periodo de validación de su licencia terminó. Para continuar usando SIREV solicite " &
                    "a su proveedor la clave de validación, escríbala y presione ENTER."
            Case 6
                LblAyuda.Text = "ENTRAR A SIREV" & vbCrLf & vbCrLf &
                    "Escriba su identificación de usuario y presione ENTER; luego escriba su contraseña " &
                    "y presione ENTER. Si no tiene usuario, solicítelo al administrador del sistema."
        End Select
    End Sub

    Private Sub BtnCerrar_Click(sender As Object, e As EventArgs) Handles BtnCerrar.Click
        Close()
    End Sub
End Class

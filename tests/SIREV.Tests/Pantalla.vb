Imports System.Reflection
Imports System.Threading

<Assembly: Apartment(ApartmentState.STA)>

''' <summary>
''' What a user does at the screen, for the tests: answers each message box (keeping its text in
''' Mensajes), closes help windows, hands each dialog named in AlAbrir to its action, and presses
''' keys in controls.
''' </summary>
Public Module Pantalla
    Public ReadOnly Mensajes As New List(Of String)
    Public ReadOnly Respuestas As New Queue(Of DialogResult)
    Private ReadOnly Acciones As New Dictionary(Of String, Action(Of Form))
    Private WithEvents Reloj As New System.Windows.Forms.Timer With {.Interval = 50}

    Public Sub Vigila()
        Mensajes.Clear() : Respuestas.Clear() : Acciones.Clear()
        Reloj.Start()
    End Sub

    Public Sub AlAbrir(ByVal C_Ventana As String, ByVal A_Accion As Action(Of Form))
        Acciones(C_Ventana) = A_Accion
    End Sub

    Private Sub Reloj_Tick(sender As Object, e As EventArgs) Handles Reloj.Tick
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not F.Visible Then Continue For
            If F.GetType().Name = "MessageBoxForm" Then
                Mensajes.Add(CStr(F.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(F)))
                F.DialogResult = If(Respuestas.Count > 0, Respuestas.Dequeue(), DialogResult.OK)
            ElseIf F.Name = "AyudaIndividual" Then
                F.Close()
            ElseIf Acciones.ContainsKey(F.Name) Then
                Dim A_Accion As Action(Of Form) = Acciones(F.Name)
                Acciones.Remove(F.Name)
                A_Accion(F)
            End If
        Next
    End Sub

    ''' <summary>Presses a key in a control: its KeyDown handlers run as with the keyboard.</summary>
    Public Sub Tecla(ByVal C_Control As Control, ByVal K_Tecla As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(C_Control, {New KeyEventArgs(K_Tecla)})
    End Sub

    ''' <summary>Raises an event of a control through its On... method, as the mouse or keyboard would.</summary>
    Public Sub Evento(ByVal C_Control As Control, ByVal C_Metodo As String, ByVal E_Args As EventArgs)
        GetType(Control).GetMethod(C_Metodo, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(C_Control, {E_Args})
    End Sub

    ''' <summary>Lets the windows' timers and dialogs run until the condition holds (10 seconds at most).</summary>
    Public Sub Espera(ByVal F_Condicion As Func(Of Boolean))
        Dim D_Limite As Date = Now.AddSeconds(10)
        Do Until F_Condicion() OrElse Now > D_Limite
            Application.DoEvents()
            Thread.Sleep(50)
        Loop
    End Sub

    ''' <summary>Saves a blank JPEG at C_Archivo, full or within the program's folder, and returns its full path.</summary>
    Public Function Foto(ByVal C_Archivo As String) As String
        C_Archivo = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, C_Archivo)
        Using B_Imagen As New Bitmap(40, 30)
            B_Imagen.Save(C_Archivo, Imaging.ImageFormat.Jpeg)
        End Using
        Return C_Archivo
    End Function

    ''' <summary>Deletes the databases, so that each is made again from its .sql script.</summary>
    Public Sub BasesNuevas()
        For Each C_Base As String In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "BD"), "*.accdb")
            File.Delete(C_Base)
        Next
    End Sub
End Module

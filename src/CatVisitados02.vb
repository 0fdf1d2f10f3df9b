' Adds or edits one row of the Visitados table. On load the form checks that departments exist and
' fills the company, status and alert lists. In edit mode it also copies the record's fields from
' the shared GA_DatosGral array into the controls. Picking a company reloads the department list,
' and picking a department fills the floor box. A timer polls for a photo to show, and the
' delete-photo button restarts that polling. Accept validates the input, runs an INSERT or UPDATE,
' moves the camera photo into the ID folder and, unless the form was opened from the catalog,
' writes summary values back into GA_DatosGral.
Imports System.IO
Imports BarcodeLib

Public Class CatVisitados02

    ''' <summary>
    ''' In edit mode this holds the name the record had when the form opened. Accept compares the
    ''' typed name against it, so keeping the same name skips the duplicate-name lookup. In add mode
    ''' it keeps its initial value.
    ''' </summary>
    Dim MC_Nom As String = "ABC_XYZ_123_789_DEPTO"
    ''' <summary>
    ''' Set by Load when no department rows exist; the Activated handler closes the form when it is
    ''' True.
    ''' </summary>
    Dim MB_Salir As Boolean
    ''' <summary>
    ''' True when LblVieneDe holds "C". In that case the name box is editable and Accept does not
    ''' write results back into GA_DatosGral.
    ''' </summary>
    Dim MB_VieneCat As Boolean
    ''' <summary>
    ''' True once the no-photo placeholder has been drawn, so the timer does not reload it on every
    ''' tick. The delete-photo button clears it again.
    ''' </summary>
    Dim MB_ConFoto As Boolean
    ''' <summary>
    ''' In edit mode this becomes True when the stored ID photo is missing or was deleted. The timer
    ''' then polls the camera folder instead, and Accept copies the new camera photo.
    ''' </summary>
    Dim MB_FaltaFoto As Boolean

    Private Sub CatVisitados02_Load(sender As Object, e As EventArgs) Handles Me.Load

        Icon = Sirev_Ini.Icon

        MB_ConFoto = False
        MB_FaltaFoto = False

        ' TxtClave is filled only in edit mode, so barcode generation is offered only when
        ' GN_OpcABC is above 1.
        BtnGenCodBar.Enabled = GN_OpcABC > 1

        If Not GB_AsistEmpleados Then

            ' Without the assistance fields, the panel is hidden, the buttons move up and the form
            ' is shortened to fit.
            PanAsist.Visible = False
            LblAsist.Visible = False

            BtnAceptar.Top = 248
            BtnCancelar.Top = 248

            Height = 369

        End If

        ' This only checks whether any Area row exists; the values are not used. With no rows it
        ' sets MB_Salir and leaves, and Activated then closes the form.
        GL_LectorGral1 = Lee_Registros("SELECT NumEmpresa FROM Area ORDER BY NumEmpresa, NomArea", GC_ConexRecep)

        If GL_LectorGral1.HasRows = False Then
            GL_LectorGral1.Close()
            MsgBox("PRIMERO DEBE REGISTRAR LOS DEPARTAMENTOS, REVISE...", MsgBoxStyle.Critical, "A T E N C I Ó N")

            MB_Salir = True

            Exit Sub
        End If

        GL_LectorGral1.Close()

        ' Only companies whose Status is "A" are listed. Each item is the name, 120 spaces and the
        ' number padded to three digits: company 7 ends in "007". The spaces push the number out
        ' of view, and later code reads it back with Right(…, 3).
        GL_LectorGral1 = Lee_Registros("SELECT NumEmpresa, NomEmpresa, Status FROM Empresas_Visitados ORDER BY NumEmpresa", GC_ConexRecep)

        While GL_LectorGral1.Read

            If GL_LectorGral1.Item(2) = "A" Then

                ComEmpresa.Items.Add(Trim(GL_LectorGral1.Item(1)) + Space(120) + Format(Val(GL_LectorGral1.Item(0)), "000"))

            End If

        End While

        GL_LectorGral1.Close()


        LblUbic.Text = Trim(GC_TitUbic)

        ComStat.Items.Add("ACTIVO")
        ComStat.Items.Add("INACTIVO")

        ' With a single company, or when several companies are not allowed, the first item is
        ' selected. That fires ComEmpresa_SelectedIndexChanged, which loads the departments.
        ' Otherwise the user picks the company.
        If ComEmpresa.Items.Count = 1 Or Not GB_VariasEmpr Then
            ComEmpresa.SelectedIndex = 0
        Else
            ComEmpresa.Enabled = True
        End If

        If GB_AsistEmpleados Then

            ' Accept saves the selected index of this list as N_Accion, so the add order defines
            ' the stored codes 0 to 4.
            ComAviso.Items.Add("SIN AVISO")
            ComAviso.Items.Add("VETADO")
            ComAviso.Items.Add("REVISAR MOCHILA")
            ComAviso.Items.Add("PASAR A DIRECCION")
            ComAviso.Items.Add("IDENTIFICARLO")

        End If

        If GN_OpcABC = 1 Then

            Text = "ALTA DE VISITADO"
            ' A new visitor always starts as ACTIVO, and the status cannot be changed while
            ' adding.
            ComStat.SelectedIndex = 0
            ComStat.Enabled = False

            If GB_AsistEmpleados Then
                ComAviso.SelectedIndex = 0
            End If

        Else

            Text = "MODIFICACIÓN DE VISITADO"
            BtnAceptar.Image = CatVisitados01.BtnModif.Image
            ' As read here, GA_DatosGral holds: 0 key, 1 name, 2 status text, 3 company number, 4
            ' company name, 5 department key, 6 department name, 8 and 9 extensions, 10 payroll
            ' folio, 11 alert text.
            TxtClave.Text = GA_DatosGral(0)

            MC_Nom = GA_DatosGral(1)
            TxtNombre.Text = MC_Nom
            ' The company and department texts are rebuilt in the same name, 120 spaces and
            ' three-digit-number format as the list items.
            ComEmpresa.Text = GA_DatosGral(4) + Space(120) + Format(Val(GA_DatosGral(3)), "000")
            ComArea.Text = GA_DatosGral(6) + Space(120) + Format(Val(GA_DatosGral(5)), "000")
            TxtExtension.Text = GA_DatosGral(8)
            TxtExtAsist.Text = GA_DatosGral(9)
            ComStat.Text = GA_DatosGral(2)

            If GB_AsistEmpleados Then

                TxtFolEmp.Text = Trim(GA_DatosGral(10))

                ' The Case order must match the item order added in CatVisitados02_Load, because the
                ' index is what gets saved as N_Accion.
                Select Case GA_DatosGral(11)

                    Case "SIN AVISO"

                        ComAviso.SelectedIndex = 0

                    Case "VETADO"

                        ComAviso.SelectedIndex = 1

                    Case "REVISAR MOCHILA"

                        ComAviso.SelectedIndex = 2

                    Case "PASAR A DIRECCION"

                        ComAviso.SelectedIndex = 3

                    Case "IDENTIFICARLO"

                        ComAviso.SelectedIndex = 4

                End Select

            End If

        End If

    End Sub

    Private Sub BtnCancelar_MouseHover(sender As Object, e As EventArgs) Handles BtnCancelar.MouseHover
        ToolAbc.SetToolTip(BtnCancelar, " Salir sin efectuar cambios ")
    End Sub

    Private Sub BtnAceptar_MouseHover(sender As Object, e As EventArgs) Handles BtnAceptar.MouseHover
        If GN_OpcABC = 1 Then
            ToolAbc.SetToolTip(BtnAceptar, " Agregar registro ")
        Else
            ToolAbc.SetToolTip(BtnAceptar, " Modificar registro ")
        End If
    End Sub

    Private Sub BtnCancelar_Click(sender As Object, e As EventArgs) Handles BtnCancelar.Click

        ' Cancel resets GN_RegistroGral to 0. It deletes the first .Jpg that Dir$ finds in the
        ' camera folder, so a photo taken for this record is not left behind; any further files
        ' stay.
        GN_RegistroGral = 0

        GC_ImagenFoto = Dir$(GC_RutaCamara + "\*.Jpg")

        If GC_ImagenFoto <> "" Then

            Kill(GC_RutaCamara + "\" + GC_ImagenFoto)

        End If

        Close()

    End Sub

    Private Sub TxtNombre_Enter(sender As Object, e As EventArgs) Handles TxtNombre.Enter
        TxtNombre.BackColor = Color.Khaki
    End Sub

    Private Sub TxtNombre_Leave(sender As Object, e As EventArgs) Handles TxtNombre.Leave
        TxtNombre.BackColor = Color.White
    End Sub

    Private Sub ComArea_Enter(sender As Object, e As EventArgs) Handles ComArea.Enter
        ComArea.BackColor = Color.Khaki
    End Sub

    Private Sub ComArea_Leave(sender As Object, e As EventArgs) Handles ComArea.Leave
        ComArea.BackColor = Color.White
    End Sub

    Private Sub TxtNombre_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtNombre.KeyPress

        ' Lowercase a to z and Chr(241) are turned into capitals as they are typed, so names are
        ' entered in upper case.
        If (e.KeyChar >= "a"c And e.KeyChar <= "z"c) Or e.KeyChar = Chr(241) Then
            e.KeyChar = UCase(e.KeyChar)
        End If

    End Sub

    Private Sub TxtNombre_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtNombre.KeyDown

        If e.KeyValue = Keys.Enter Then

            ' Suppressing the key press keeps Enter out of the text box. Focus goes to the company
            ' list when it is enabled, otherwise to the department list.
            e.SuppressKeyPress = True

            If ComEmpresa.Enabled Then
                ComEmpresa.Focus()
            Else
                ComArea.Focus()
            End If

        End If

    End Sub

    Private Sub ComArea_KeyDown(sender As Object, e As KeyEventArgs) Handles ComArea.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            TxtExtension.Focus()
        End If

    End Sub

    Private Sub BtnAceptar_Click(sender As Object, e As EventArgs) Handles BtnAceptar.Click

        Dim LC_Nom, LC_ExteDir, LC_ExteAsi, LC_StatusV As String
        Dim LN_ClaveArea, LN_EmpreArea, LN_IndexStatus As Integer
        Dim LN_CveVisitado As Long, LC_SqlMasRec As String

        Dim LC_NomEmp As String = " "
        Dim LN_Categ As Byte = 0
        Dim LN_Turno As Byte = 0
        Dim LN_NumAccion As Byte = 0

        LC_Nom = Trim(TxtNombre.Text)

        ' A name made only of spaces is trimmed to empty and rejected.
        If LC_Nom = "" Then

            MsgBox("NO HA PROPORCIONE EL NOMBRE DEL VISITADO, REVISE...", MsgBoxStyle.Critical, "A T E N C I Ó N")
            TxtNombre.Focus()

            Exit Sub

        End If

        If LC_Nom <> MC_Nom Then

            ' The lookup runs only when the name differs from MC_Nom. Single quotes are doubled so
            ' the name stays inside the SQL literal.
            GL_LectorGral1 = Lee_Registros("SELECT NomVisitado FROM Visitados WHERE NomVisitado='" + Replace(LC_Nom, "'", "''") + "'", GC_ConexRecep)

            If GL_LectorGral1.HasRows Then

                GL_LectorGral1.Close()
                MsgBox("VISITADO YA REGISTRADO, REVISE...", MsgBoxStyle.Critical, "A T E N C I Ó N")
                TxtNombre.Focus()

                Exit Sub

            Else

                GL_LectorGral1.Close()

            End If

        End If

        ' SelectedIndex is -1 when nothing is chosen, so adding 1 gives 0 for "not selected". The
        ' department and status checks below use the same test.
        LN_EmpreArea = ComEmpresa.SelectedIndex + 1

        If LN_EmpreArea = 0 Then

            MsgBox("NO HA SELECCIONADO LA EMPRESA DEL VISITADO, REVISE...", MsgBoxStyle.Critical, "A T E N C I Ó N")
            ComEmpresa.Focus()

            Exit Sub

        End If

        LN_ClaveArea = ComArea.SelectedIndex + 1

        If LN_ClaveArea = 0 Then

            MsgBox("NO HA SELECCIONADO EL DEPARTAMENTO DEL VISITADO, REVISE...", MsgBoxStyle.Critical, "A T E N C I Ó N")
            ComArea.Focus()

            Exit Sub

        End If

        LN_IndexStatus = ComStat.SelectedIndex + 1

        If LN_IndexStatus = 0 Then

            MsgBox("NO HA SELECCIONADO EL ESTADO DEL VISITADO, REVISE...", MsgBoxStyle.Critical, "A T E N C I Ó N")
            ComStat.Focus()

            Exit Sub

        End If

        ' The list index is not the department key. The key is read from the last three characters
        ' of the chosen item, so an item ending in "012" gives 12.
        LN_ClaveArea = Val(Microsoft.VisualBasic.Right(ComArea.Items(LN_ClaveArea - 1).ToString, 3))
        ' Val of an empty box is 0, so the SQL always gets a number here: a blank extension is
        ' stored as 0.
        LC_ExteDir = Val(TxtExtension.Text)
        LC_ExteAsi = Val(TxtExtAsist.Text)

        ' Index 1 (ACTIVO) is stored as "A"; INACTIVO is stored as "B".
        LC_StatusV = IIf(LN_IndexStatus = 1, "A", "B")

        ' Without the assistance module, Nomina is a single space and Categoria, Turno and
        ' N_Accion are 0. With it, Categoria is 1, Turno is 5, N_Accion is the alert index, and a
        ' blank folio is stored as a space.
        If GB_AsistEmpleados Then

            LC_NomEmp = Trim(TxtFolEmp.Text)
            LC_NomEmp = IIf(LC_NomEmp = "", " ", LC_NomEmp)
            LN_Categ = 1
            LN_Turno = 5
            LN_NumAccion = ComAviso.SelectedIndex

        End If

        If GN_OpcABC = 1 Then

            ' When GN_RegistroGral is 0 the key is 1. Otherwise it is the table's current maximum
            ' plus one, so a maximum of 41 gives 42.
            If GN_RegistroGral = 0 Then

                LN_CveVisitado = 1

            Else

                GL_LectorGral1 = Lee_Registros("SELECT Max(CveVisitado) FROM Visitados", GC_ConexRecep)
                GL_LectorGral1.Read()

                LN_CveVisitado = GL_LectorGral1.Item(0) + 1

                GL_LectorGral1.Close()

            End If

            LC_SqlMasRec = "INSERT INTO Visitados ( CveVisitado, NomVisitado, CveArea, Extensión, Ext_Asistente, " &
                            "Status, Nomina, Categoria, Turno, N_Accion ) " &
                            " VALUES  ( " & LN_CveVisitado & ",'" & Replace(LC_Nom, "'", "''") & "'," & LN_ClaveArea & "," & LC_ExteDir & "," & LC_ExteAsi & ",'" &
                            LC_StatusV & "','" & Replace(LC_NomEmp, "'", "''") & "'," & LN_Categ & "," & LN_Turno & "," & LN_NumAccion & " )"

            Actualiza_Tabla(LC_SqlMasRec, GC_ConexRecep)

            ' Storing the new key makes any later add in this session take the Max(CveVisitado)
            ' path.
            GN_RegistroGral = LN_CveVisitado

            ' From here on, an error in this procedure does not stop the save; the record is
            ' already written. A failed photo copy is told and keeps the camera's photo.
            On Error Resume Next

            ' The photo is copied only when a camera photo is on screen, which is when the
            ' delete-photo button is visible. The file is named by the key in six digits: key 42
            ' becomes 000042.JPG, the name the timer looks for in edit mode.
            If GB_ManejaFoto And BtnEliminaFoto.Visible Then

                FileCopy(GC_RutaCamara + "\" + GC_ImagenFoto, GC_RutaAplica + "\Imagen\IDsEmp\" + Format(LN_CveVisitado, "000000") + ".JPG")
                If Err.Number <> 0 Then
                    MsgBox("NO SE PUDO GUARDAR LA FOTO DEL VISITADO, REVISE...", MsgBoxStyle.Critical, "A T E N C I Ó N")
                Else
                    Kill(GC_RutaCamara + "\" + GC_ImagenFoto)
                End If
                GC_ImagenFoto = ""

            End If

        Else

            ' In edit mode the key is never recomputed; it comes from the data the form was opened
            ' with.
            LN_CveVisitado = GA_DatosGral(0)

            LC_SqlMasRec = "UPDATE Visitados SET NomVisitado='" & Replace(LC_Nom, "'", "''") & "', " &
                            "Extensión=" & LC_ExteDir & ", Ext_Asistente=" & LC_ExteAsi & ", CveArea=" & LN_ClaveArea & ", " &
                            "Status='" & LC_StatusV & "', Nomina='" & Replace(LC_NomEmp, "'", "''") & "', Categoria=" & LN_Categ & ", " &
                            "Turno=" & LN_Turno & ", N_Accion=" & LN_NumAccion & " " &
                            "WHERE CveVisitado=" & LN_CveVisitado

            Actualiza_Tabla(LC_SqlMasRec, GC_ConexRecep)

            On Error Resume Next

            ' In edit mode a photo is copied only when the stored photo was missing or deleted
            ' (MB_FaltaFoto) and a new camera photo is shown. An existing ID photo is left
            ' untouched.
            If GB_ManejaFoto And MB_FaltaFoto And BtnEliminaFoto.Visible Then

                FileCopy(GC_RutaCamara + "\" + GC_ImagenFoto, GC_RutaAplica + "\Imagen\IDsEmp\" + Format(LN_CveVisitado, "000000") + ".JPG")
                If Err.Number <> 0 Then
                    MsgBox("NO SE PUDO GUARDAR LA FOTO DEL VISITADO, REVISE...", MsgBoxStyle.Critical, "A T E N C I Ó N")
                Else
                    Kill(GC_RutaCamara + "\" + GC_ImagenFoto)
                End If
                GC_ImagenFoto = ""

            End If

        End If

        ' GN_OpcABC is set only after a save; the Cancel path leaves it unchanged.
        GN_OpcABC = 99

        ' Outside the catalog, the results go back into GA_DatosGral: 1 company text, 2 floor, 3
        ' extensions, 4 department text, 5 company number, 6 key.
        If Not MB_VieneCat Then

            GA_DatosGral(1) = ComEmpresa.Text
            GA_DatosGral(2) = TxtPiso.Text

            ' The extensions are joined only when they are non-zero: 120 and 0 give "120", while
            ' 120 and 135 give "120, 135".
            GA_DatosGral(3) = IIf(LC_ExteDir > 0, Trim(Str(LC_ExteDir)), "")
            GA_DatosGral(3) += IIf(LC_ExteDir > 0 And LC_ExteAsi > 0, ", ", "")
            GA_DatosGral(3) += IIf(LC_ExteAsi > 0, Trim(Str(LC_ExteAsi)), "")

            GA_DatosGral(4) = ComArea.Text
            GA_DatosGral(5) = Microsoft.VisualBasic.Right(ComEmpresa.Text, 3)
            GA_DatosGral(6) = LN_CveVisitado

        End If

        Close()

    End Sub

    Private Sub CatVisitados02_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        ' This handler runs every time the form is activated, so the close request set by Load
        ' takes effect here.
        If MB_Salir Then
            Close()
        End If

        MB_VieneCat = (LblVieneDe.Text = "C")

        TxtNombre.Enabled = MB_VieneCat

        ' When the form is not opened from the catalog, the name comes from GA_DatosGral(0) on
        ' every activation and the name box stays disabled.
        If Not MB_VieneCat Then
            TxtNombre.Text = GA_DatosGral(0)
        End If

    End Sub

    Private Sub ComEmpresa_Enter(sender As Object, e As EventArgs) Handles ComEmpresa.Enter
        ComEmpresa.BackColor = Color.Khaki
    End Sub

    Private Sub ComEmpresa_Leave(sender As Object, e As EventArgs) Handles ComEmpresa.Leave
        ComEmpresa.BackColor = Color.White
    End Sub

    Private Sub ComEmpresa_KeyDown(sender As Object, e As KeyEventArgs) Handles ComEmpresa.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            ComArea.Focus()
        End If

    End Sub

    Private Sub TxtExtension_Enter(sender As Object, e As EventArgs) Handles TxtExtension.Enter
        TxtExtension.BackColor = Color.Khaki
    End Sub

    Private Sub TxtExtension_Leave(sender As Object, e As EventArgs) Handles TxtExtension.Leave
        TxtExtension.BackColor = Color.White
    End Sub

    Private Sub TxtExtAsist_Leave(sender As Object, e As EventArgs) Handles TxtExtAsist.Leave
        TxtExtAsist.BackColor = Color.White
    End Sub

    Private Sub TxtExtAsist_Enter(sender As Object, e As EventArgs) Handles TxtExtAsist.Enter
        TxtExtAsist.BackColor = Color.Khaki
    End Sub

    Private Sub TxtExtension_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtExtension.KeyDown

        ' Enter moves on to the assistant's extension.
        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            TxtExtAsist.Focus()
        Else
            ' Allows backspace, delete, top-row digits and keypad digits; every other key is
            ' suppressed.
            If e.KeyValue = Keys.Back Or e.KeyValue = Keys.Delete Or (e.KeyValue >= Keys.D0 And e.KeyValue <= Keys.D9) Or (e.KeyValue >= Keys.NumPad0 And e.KeyValue <= Keys.NumPad9) Then
            Else
                e.SuppressKeyPress = True
            End If
        End If

    End Sub

    Private Sub TxtExtAsist_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtExtAsist.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            ' Enter goes to the status list when it is enabled (edit mode), otherwise to the folio
            ' box when assistance is on, otherwise to Accept. The key filter is the same as for
            ' the direct extension.
            If ComStat.Enabled Then
                ComStat.Focus()
            ElseIf GB_AsistEmpleados Then
                TxtFolEmp.Focus()
            Else
                BtnAceptar.Focus()
            End If
        Else
            If e.KeyValue = Keys.Back Or e.KeyValue = Keys.Delete Or (e.KeyValue >= Keys.D0 And e.KeyValue <= Keys.D9) Or (e.KeyValue >= Keys.NumPad0 And e.KeyValue <= Keys.NumPad9) Then
            Else
                e.SuppressKeyPress = True
            End If
        End If

    End Sub

    Private Sub TimeFoto_Tick(sender As Object, e As EventArgs) Handles TimeFoto.Tick

        Dim LC_Imagen As String
        Dim SnImgFoto As FileStream

        On Error GoTo Errores

        ' Without photo handling, the timer shows a fixed image once and stops.
        If GB_ManejaFoto Then

            ' In add mode each tick looks for the first .Jpg in the camera folder. When one
            ' appears, the timer stops, the photo is shown and the delete-photo button appears.
            If GN_OpcABC = 1 Then

                GC_ImagenFoto = Dir$(GC_RutaCamara + "\*.Jpg")

                If GC_ImagenFoto <> "" Then

                    TimeFoto.Enabled = False
                    LC_Imagen = GC_RutaCamara + "\" + GC_ImagenFoto
                    ' The image is read through a FileStream and copied into a new Bitmap, so the
                    ' stream can be closed. The file is then not held open, and Accept or the
                    ' delete button can copy or Kill it.
                    SnImgFoto = New FileStream(LC_Imagen, FileMode.Open, FileAccess.Read)
                    ImgFoto.Image = New Bitmap(Image.FromStream(SnImgFoto))
                    SnImgFoto.Close()
                    BtnEliminaFoto.Visible = True

                Else

                    ' While no camera photo exists, the placeholder is drawn once; MB_ConFoto
                    ' stops it from reloading on each tick.
                    If Not MB_ConFoto Then
                        ImgFoto.Image = Image.FromFile(GC_RutaAplica + "\Imagen\Varias\RegEmpSinFoto.bmp")
                        MB_ConFoto = True
                    End If

                End If

            Else

                ' In edit mode the timer first looks for the stored photo named by the key in six
                ' digits, such as 000042.JPG for key 42. If that file is absent, MB_FaltaFoto is
                ' set and later ticks take the camera branch below.
                If Not MB_FaltaFoto Then

                    ' PONE LA FOTO DEL EMPLEADO EN LA PANTALLA *****************************************************

                    GC_ImagenFoto = Dir$(GC_RutaAplica + "\Imagen\IDsEmp\" + Format(Val(TxtClave.Text), "000000") + ".JPG")

                    If GC_ImagenFoto <> "" Then

                        TimeFoto.Enabled = False
                        LC_Imagen = GC_RutaAplica + "\Imagen\IDsEmp\" + GC_ImagenFoto
                        SnImgFoto = New FileStream(LC_Imagen, FileMode.Open, FileAccess.Read)
                        ImgFoto.Image = New Bitmap(Image.FromStream(SnImgFoto))
                        SnImgFoto.Close()
                        BtnEliminaFoto.Visible = True

                    Else

                        MB_FaltaFoto = True

                    End If

                Else

                    ' PONE LA FOTO DEL EMPLEADO QUE DEJA EL BOTON ELIMINA FOTO ******************************************

                    GC_ImagenFoto = Dir$(GC_RutaCamara + "\*.Jpg")

                    ' Here the timer keeps running until a camera photo appears. The placeholder
                    ' is drawn once, while MB_ConFoto is False.
                    If GC_ImagenFoto <> "" Then

                        TimeFoto.Enabled = False
                        LC_Imagen = GC_RutaCamara + "\" + GC_ImagenFoto
                        SnImgFoto = New FileStream(LC_Imagen, FileMode.Open, FileAccess.Read)
                        ImgFoto.Image = New Bitmap(Image.FromStream(SnImgFoto))
                        SnImgFoto.Close()
                        BtnEliminaFoto.Visible = True

                    End If

                    ' PONE LA IMAGEN DE SIN FOTO CUANDO EN EL RESPALDO NO EXISTE *******************************************

                    If GC_ImagenFoto = "" And Not MB_ConFoto Then
                        ImgFoto.Image = Image.FromFile(GC_RutaAplica + "\Imagen\Varias\RegEmpSinFoto.bmp")
                        MB_ConFoto = True
                    End If

                End If

            End If

        Else

            ' The fixed image is loaded the same way as the photos, through a closed stream copied
            ' into a Bitmap.
            TimeFoto.Enabled = False
            LC_Imagen = GC_RutaAplica + "\Imagen\Varias\Rio.jpg"
            SnImgFoto = New FileStream(LC_Imagen, FileMode.Open, FileAccess.Read)
            ImgFoto.Image = New Bitmap(Image.FromStream(SnImgFoto))
            SnImgFoto.Close()

        End If

        Exit Sub

' Any error ends this tick silently: the file is released and polling goes on, so a camera photo
' still being written is read again on a later tick.
Errores:

        If Err.Number = 70 Then

        End If
        If SnImgFoto IsNot Nothing Then SnImgFoto.Close()
        TimeFoto.Enabled = True

    End Sub

    Private Sub BtnEliminaFoto_Click(sender As Object, e As EventArgs) Handles BtnEliminaFoto.Click

        ' In edit mode with a stored photo, this deletes the stored ID file and sets MB_FaltaFoto,
        ' so the timer switches to the camera folder. In every other case it deletes the current
        ' camera file instead.
        If GN_OpcABC = 2 And Not MB_FaltaFoto Then

            Kill(GC_RutaAplica + "\Imagen\IDsEmp\" + GC_ImagenFoto)
            MB_FaltaFoto = True

        Else

            Kill(GC_RutaCamara + "\" + GC_ImagenFoto)
            GC_ImagenFoto = ""

        End If


        ' Clearing MB_ConFoto lets the placeholder be drawn again. Restarting the timer resumes
        ' polling for a new photo.
        MB_ConFoto = False
        TimeFoto.Enabled = True
        BtnEliminaFoto.Visible = False

    End Sub

    Private Sub ComStat_KeyDown(sender As Object, e As KeyEventArgs) Handles ComStat.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            ' Enter goes to the folio box when assistance is on, otherwise to Accept.
            If GB_AsistEmpleados Then
                TxtFolEmp.Focus()
            Else
                BtnAceptar.Focus()
            End If
        End If

    End Sub

    Private Sub ComEmpresa_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComEmpresa.SelectedIndexChanged

        Dim LN_Emp, LN_IndiceEmp As Integer

        LN_IndiceEmp = ComEmpresa.SelectedIndex

        ' The department list is cleared first, so a company change never leaves departments from
        ' the previous company. With no company selected, it stays empty.
        ComArea.Items.Clear()

        If LN_IndiceEmp < 0 Then
            Exit Sub
        End If

        LN_Emp = Val(Microsoft.VisualBasic.Right(ComEmpresa.Items(LN_IndiceEmp).ToString, 3))

        GL_LectorGral1 = Lee_Registros("SELECT CveArea, NomArea FROM Area WHERE NumEmpresa=" & LN_Emp & " ORDER BY NomArea", GC_ConexRecep)

        If GL_LectorGral1.HasRows Then

            While GL_LectorGral1.Read
                ' Items use the same layout as the company list: NomArea, 120 spaces and CveArea
                ' in three digits. Accept and ComArea_SelectedIndexChanged read the key back from
                ' the last three characters.
                ComArea.Items.Add(GL_LectorGral1.Item(1) + Space(120) + Format(GL_LectorGral1.Item(0), "000"))
            End While

        End If

        GL_LectorGral1.Close()

    End Sub

    Private Sub TxtFolEmp_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtFolEmp.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            ComAviso.Focus()
        Else
            ' The folio accepts digits, Backspace and Delete, plus Home, End and the left and
            ' right arrows for moving the cursor. Enter moves focus to the alert list.
            If e.KeyValue = Keys.Back Or e.KeyValue = Keys.End Or e.KeyValue = Keys.Home Or e.KeyValue = Keys.Left Or e.KeyValue = Keys.Right Or e.KeyValue = Keys.Delete Or (e.KeyValue >= Keys.D0 And e.KeyValue <= Keys.D9) Or (e.KeyValue >= Keys.NumPad0 And e.KeyValue <= Keys.NumPad9) Then
            Else
                e.SuppressKeyPress = True
            End If
        End If
    End Sub

    Private Sub TxtFolEmp_Enter(sender As Object, e As EventArgs) Handles TxtFolEmp.Enter
        TxtFolEmp.BackColor = Color.Khaki
        ' The whole folio is selected on entry, so typing replaces it.
        TxtFolEmp.SelectAll()
    End Sub

    Private Sub TxtFolEmp_Leave(sender As Object, e As EventArgs) Handles TxtFolEmp.Leave
        TxtFolEmp.BackColor = Color.White
    End Sub

    Private Sub ComAviso_KeyDown(sender As Object, e As KeyEventArgs) Handles ComAviso.KeyDown

        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            BtnAceptar.Focus()
        End If
    End Sub

    Private Sub ComAviso_Leave(sender As Object, e As EventArgs) Handles ComAviso.Leave
        ComAviso.BackColor = Color.White
    End Sub

    Private Sub BtnGenCodBar_Click(sender As Object, e As EventArgs) Handles BtnGenCodBar.Click


        Dim LN_Folio As Integer
        Dim LC_NomArchivo As String


        ' The key shown in TxtClave is the value encoded; a non-numeric key becomes 0 through Val.
        LN_Folio = Val(TxtClave.Text)

        Dim fnt As Font
        Dim CodBarras As BarcodeLib.Barcode
        CodBarras = New BarcodeLib.Barcode()

        ' The suggested file name is the key in four digits, so key 42 gives "0042.jpg".
        LC_NomArchivo = Format(LN_Folio, "0000") + ".jpg"

        SF_CodBar.Title = "Busque y seleccione la carpeta donde se guardara, el Codigo de Barras para este Empleado"
        SF_CodBar.FileName = LC_NomArchivo

        If SF_CodBar.ShowDialog() = Windows.Forms.DialogResult.OK Then


            LC_NomArchivo = SF_CodBar.FileName

            fnt = New Font("Arial", 24)

            CodBarras.IncludeLabel = True
            CodBarras.LabelFont = fnt
            ' The bar code is Code 39 of "$" followed by the four-digit key, drawn 400 by 100 in
            ' black on white with a 24-point Arial label underneath.
            CodBarras.Encode(TYPE.CODE39, "$" + Format(LN_Folio, "0000"), Color.Black, Color.White, 400, 100)

            CodBarras.SaveImage(LC_NomArchivo, CType(13, SaveTypes))
            MsgBox("SE GENERO CORRECTAMENTE EL CODIGO DE BARRAS", MsgBoxStyle.Information, "A T E N C I Ó N")

        Else

            ' Cancelling the save dialog writes no file and only shows this message.
            MsgBox("NO SE GENERO EL CODIGO DE BARRAS", MsgBoxStyle.Critical, "A T E N C I Ó N")

        End If

        SF_CodBar.Dispose()

    End Sub

    Private Sub ComArea_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComArea.SelectedIndexChanged

        Dim LN_Area, LN_IndiceArea As Integer

        LN_IndiceArea = ComArea.SelectedIndex

        ' A cleared list (index -1) leaves TxtPiso as it was.
        If LN_IndiceArea < 0 Then
            Exit Sub
        End If

        LN_Area = Val(Microsoft.VisualBasic.Right(ComArea.Items(LN_IndiceArea).ToString, 3))

        ' The floor of the chosen department goes into TxtPiso. If no row matches, the previous
        ' text stays, and Accept later writes TxtPiso into GA_DatosGral(2).
        GL_LectorGral1 = Lee_Registros("SELECT Piso FROM Area WHERE CveArea=" & LN_Area, GC_ConexRecep)

        If GL_LectorGral1.HasRows Then
            GL_LectorGral1.Read()
            TxtPiso.Text = Trim(GL_LectorGral1.Item(0))
        End If

        GL_LectorGral1.Close()
    End Sub

    Private Sub ComStat_Enter(sender As Object, e As EventArgs) Handles ComStat.Enter
        ComStat.BackColor = Color.Khaki
    End Sub

    Private Sub ComStat_Leave(sender As Object, e As EventArgs) Handles ComStat.Leave
        ComStat.BackColor = Color.White
    End Sub

    Private Sub ComAviso_Enter(sender As Object, e As EventArgs) Handles ComAviso.Enter
        ComAviso.BackColor = Color.Khaki
    End Sub
End Class

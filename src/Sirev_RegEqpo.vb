''' <summary>
''' Equipment or tools a visitor brings in. With GB_EntEq the visitor GN_CveVisitante leaves an
''' item; without it the item whose folio is GN_NumFolio goes out, and GN_OpcABC becomes 1.
''' </summary>
Public Class Sirev_RegEqpo
    ''' <summary>
    ''' The visitor's name comes from GN_CveVisitante, so the caller sets it first; in exit mode the
    ''' item is looked up by both folio and visitor key, so only an item this visitor brought in is
    ''' found.
    ''' </summary>
    Private Sub Sirev_RegEqpo_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = Sirev_Ini.Icon
        Me.BackgroundImage = Sirev_Ini.BackgroundImage

        GL_LectorGral1 = Lee_Registros("SELECT NomVisitante FROM Visitantes WHERE CveVisitante=?", GC_ConexRecep, GN_CveVisitante)
        If GL_LectorGral1.HasRows Then LblNomVte.Text = Trim(GL_LectorGral1(0))
        GL_LectorGral1.Close()

        If Not GB_EntEq Then
            Text = "SALIDA DE EQUIPO O HERRAMIENTAS"
            BtnAceptar.Image = My.Resources.Resources.SalidaEquipo_T
            TxtDescripcion.Enabled = False
            TxtNumSerie.Enabled = False
            Label5.Visible = True
            LblEntrada.Visible = True
            ' Folios are kept as 6-digit text, e.g. folio 7 is "000007".
            LblFolio.Text = Format(GN_NumFolio, "000000")
            GL_LectorGral1 = Lee_Registros("SELECT Descripción, NumSerie, FecEntrada, HoraEntrada FROM Equipos WHERE CveEquipo=? AND CveEntrada=?",
                                           GC_ConexRecep, LblFolio.Text, GN_CveVisitante)
            TxtDescripcion.Text = Trim(GL_LectorGral1(0))
            TxtNumSerie.Text = Trim(GL_LectorGral1(1))
            ' The entry is shown as the date in dd/MM/yyyy, two spaces, then the stored time text.
            LblEntrada.Text = Format(GL_LectorGral1(2), "dd/MM/yyyy") & "  " & GL_LectorGral1(3)
            GL_LectorGral1.Close()
        End If
    End Sub

    Private Sub BtnAceptar_Click(sender As Object, e As EventArgs) Handles BtnAceptar.Click
        ' LN_Folio stays 0 when Equipos is empty and Max returns NULL, so the first folio is
        ' "000001".
        Dim LN_Folio As Long

        If GB_EntEq Then
            If Trim(TxtDescripcion.Text) = "" Then
                MsgBox("NO HA PROPORCIONADO LA DESCRIPCIÓN DEL EQUIPO, REVISE...", MsgBoxStyle.Critical, "A T E N C I Ó N")
                TxtDescripcion.Focus()
                Exit Sub
            End If

            ' The new folio is one above the highest; as 6-digit text the highest also sorts last.
            GL_LectorGral1 = Lee_Registros("SELECT Max(CveEquipo) FROM Equipos", GC_ConexRecep)
            ' Val reads the leading digits, so "000041" gives 41 and the next folio is "000042".
            If Not IsDBNull(GL_LectorGral1(0)) Then LN_Folio = Val(GL_LectorGral1(0))
            GL_LectorGral1.Close()
            LblFolio.Text = Format(LN_Folio + 1, "000000")

            ' CveSalida starts at 0 and is set to the visitor's key only by the exit branch;
            ' NumEmpresa is Val of GA_DatosGral(5), which is 0 when that text has no leading
            ' number.
            Actualiza_Tabla("INSERT INTO Equipos ( CveEquipo, CveEntrada, CveSalida, Descripción, NumSerie, NumEmpresa, FecEntrada, HoraEntrada ) " &
                            "VALUES ( ?, ?, 0, ?, ?, ?, ?, ? )", GC_ConexRecep,
                            LblFolio.Text, GN_CveVisitante, Trim(TxtDescripcion.Text), Trim(TxtNumSerie.Text), Val(GA_DatosGral(5)),
                            Today, Format(Now, "Long Time"))
        Else
            ' The item goes out with the visitor who brought it in.
            Actualiza_Tabla("UPDATE Equipos SET CveSalida=?, FecSalida=?, HoraSalida=? WHERE CveEquipo=? AND CveEntrada=?", GC_ConexRecep,
                            GN_CveVisitante, Today, Format(Now, "Long Time"), LblFolio.Text, GN_CveVisitante)
            ' Only a recorded exit sets GN_OpcABC; Cancel closes without touching it, so the
            ' caller sees its earlier value.
            GN_OpcABC = 1
        End If

        Close()
    End Sub

    Private Sub BtnCancelar_Click(sender As Object, e As EventArgs) Handles BtnCancelar.Click
        Close()
    End Sub

    ''' <summary>
    ''' Enter moves to the serial number instead of being passed to the box.
    ''' </summary>
    Private Sub TxtDescripcion_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtDescripcion.KeyDown
        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            TxtNumSerie.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter here only moves focus to Accept; a second Enter is needed to press it.
    ''' </summary>
    Private Sub TxtNumSerie_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtNumSerie.KeyDown
        If e.KeyValue = Keys.Enter Then
            e.SuppressKeyPress = True
            BtnAceptar.Focus()
        End If
    End Sub
End Class

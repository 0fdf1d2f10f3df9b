' The reception desk (SirevRegVis) as Sirev_Pri opens it, on fresh databases with one visitor
' (1 JUAN PEREZ of ACME) and one visited person (1 ANA LOPEZ, extension 1234, area RECEPCION on PB).
<TestFixture>
Public Class RegistroVisitasTests
    ''' <summary>
    ''' The form under test: created by Abre, disposed in Cierra after each test so no window
    ''' outlives it.
    ''' </summary>
    Private F As SirevRegVis

    <SetUp>
    Public Sub Prepara()
        Vigila()
        BasesNuevas()
        ' Every feature flag starts off, so each test turns on only what it checks. These are
        ' module globals and would otherwise carry over from the previous test.
        GB_UsaGafetes = False : GB_UsaCasilleros = False : GB_AsigAutGafetes = False : GB_RegRapido = False
        GB_ManejaFoto = False : GB_ManejaCred = False : GB_ManejaEquipo = False : GB_Comentarios = False
        GB_Contratistas = False : GB_CuestionarioCovid = False : GB_CitasWeb = False : GB_ManejaCitas = False
        GB_AsistEmpleados = False : GB_ImpEtiq = False : GB_ImprimeTicket = False : GB_VistaPrev = False
        GC_Usuario = "ANA" : GN_PtoEntrada = 1 : GC_TitUbic = "Piso:" : GC_TitComentarios = "Comentarios:"
        ' The values are positional, in the table's column order. The visited person gets key 1.
        Actualiza_Tabla("INSERT INTO Visitados VALUES (1, 'ANA LOPEZ', 1, 1234, 0, 'A', ' ', 0, 0, 0)", GC_ConexRecep)
        Actualiza_Tabla("INSERT INTO Visitantes (CveVisitante, NomVisitante, Empresa, Status, CategVisitante) VALUES (1, 'JUAN PEREZ', 'ACME', 'NORMAL', 4)", GC_ConexRecep)
        For Each C_Carpeta As String In {"Camara", "Escaner", "Imagen/IDs", "Imagen/IDsDocum", "Imagen/IDsEmp"}
            ' Both case forms are listed because pattern matching can be case-sensitive here. A
            ' name listed twice is harmless, as File.Delete does nothing for a file already gone.
            For Each C_Foto As String In Directory.GetFiles(Carpeta(C_Carpeta), "*.?pg").Concat(Directory.GetFiles(Carpeta(C_Carpeta), "*.?PG"))
                File.Delete(C_Foto)
            Next
        Next
    End Sub

    <TearDown>
    Public Sub Cierra()
        If F IsNot Nothing Then F.Dispose()
        F = Nothing
    End Sub

    Private Sub Abre()
        F = New SirevRegVis
        F.Show()
    End Sub

    ' Types the visitor (name or key) and the visited person, each with Enter, as at the desk.
    Private Sub Captura(ByVal C_Visitante As String, Optional ByVal C_Visitado As String = "ANA")
        ' Focus first, as a clerk would. Then Enter through OnKeyDown runs the lookup the desk's
        ' handlers do.
        F.TxtVisitante.Focus()
        F.TxtVisitante.Text = C_Visitante
        Tecla(F.TxtVisitante, Keys.Enter)
        ' An empty visited name stops after the visitor. This is for tests where the visitor alone
        ' decides the outcome or the form fills in the visited person.
        If C_Visitado <> "" Then
            F.TxtVisitado.Text = C_Visitado
            Tecla(F.TxtVisitado, Keys.Enter)
        End If
    End Sub

    ' Visitor 1 to visited person 1 with the badge given, registered with the button.
    Private Sub Registra(ByVal C_Gafete As String)
        Captura("JUAN PEREZ")
        ' An empty badge leaves whatever the form put in the box, such as a locker it assigned.
        If C_Gafete <> "" Then F.TxtGaf.Text = C_Gafete
        F.BtnRegVisita.PerformClick()
    End Sub

    ' An open visit of visitor 1 to visited person 1, holding badge N_Gafete when above 0.
    Private Sub Dentro(Optional ByVal N_Gafete As Integer = 0)
        ' The two ? take Today and N_Gafete in that order. With no badge, the visit holds Gafete
        ' 0.
        Actualiza_Tabla("INSERT INTO Visita (CveVisitante, CveVisitado, Asunto, FechaEntrada, HoraEntrada, PtoEntrada, Gafete, Comentario) VALUES (1, 1, 'X', ?, '09:00', 1, ?, '')", GC_ConexRecep, Today, N_Gafete)
        ' Marks the badge as taken by visitor 1, as a registration would. For 0 it only matches a
        ' badge numbered 0.
        Actualiza_Tabla("UPDATE Gafetes SET Status='U', CveVisitante=1 WHERE NumGafete=?", GC_ConexRecep, N_Gafete)
    End Sub

    Private Function Carpeta(ByVal C_Nombre As String) As String
        Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, C_Nombre)
    End Function

    ''' <summary>
    ''' Returns the first column of the first row, or Nothing when the query finds no row.
    ''' </summary>
    Private Function Dato(ByVal C_Sql As String, ParamArray A_Valores() As Object) As Object
        Dim L_Lector As LectorRegistros = Lee_Registros(C_Sql, GC_ConexRecep, A_Valores)
        If L_Lector.HasRows Then Return L_Lector(0)
        Return Nothing
    End Function

    <Test>
    Public Sub Entrada_PorNombre_ConGafete_EscribeLaVisitaYLoListaDentro()
        GB_UsaGafetes = True
        Abre()
        ' A double-click on the grid before any search has no row to take.
        Evento(F.DGrdVtes, "OnDoubleClick", EventArgs.Empty)
        ' A lower-case partial name must resolve to the single stored visitor, in upper case, with
        ' its key and the visited person's area.
        Captura("juan p")
        Assert.AreEqual("JUAN PEREZ", F.TxtVisitante.Text)
        Assert.AreEqual("1", F.TxtClave.Text)
        Assert.AreEqual("RECEPCION", F.TxtArea.Text)
        F.TxtGaf.Text = "5"
        F.BtnRegVisita.PerformClick()
        ' An open visit is one with no FechaSalida.
        Dim L_Visita = Lee_Registros("SELECT CveVisitante, CveVisitado, Asunto, FechaEntrada, PtoEntrada, Gafete, Id_Usuario FROM Visita WHERE IsNull(FechaSalida)", GC_ConexRecep)
        CollectionAssert.AreEqual(New Object() {1, 1, "VISITA PERSONAL", Today, 1, 5, "ANA"}, Enumerable.Range(0, 7).Select(Function(N) L_Visita(N)))
        Assert.AreEqual("U", Dato("SELECT Status FROM Gafetes WHERE NumGafete=5 AND CveVisitante=1"))
        Assert.AreEqual(Today, Dato("SELECT FecUltVisita FROM Visitantes WHERE CveVisitado=1"))
        ' The list entry ends with the badge padded to four digits and the visitor key padded to
        ' six: 5 gives 0005 and 1 gives 000001.
        StringAssert.EndsWith(" 0005   000001", F.ComNombre.Items(0))
        ' After registering, the follow-up buttons are on, and registering again is off until a
        ' new visit.
        Assert.IsTrue(F.BtnImpEtiq.Enabled And F.BtnEntEq.Enabled And F.BtnMultiple.Enabled And Not F.BtnRegVisita.Enabled)
        Assert.AreEqual(1, GN_CveVisitante)
    End Sub

    <Test>
    Public Sub Entrada_PorClave_ConSuUltimoVisitado_YNuevaVisitaLimpia()
        ' Gives visitor 1 a last visited person, so typing only the key fills it in.
        Actualiza_Tabla("UPDATE Visitantes SET CveVisitado=1", GC_ConexRecep)
        Abre()
        Captura("1", "")
        Assert.AreEqual("ANA LOPEZ", F.TxtVisitado.Text)
        Tecla(F.TxtVisitado, Keys.Enter)
        F.BtnRegVisita.PerformClick()
        ' With badges off, the visit is stored with badge 0.
        Assert.AreEqual(0, Dato("SELECT Gafete FROM Visita WHERE CveVisitante=1 AND CveVisitado=1"))
        ' Eight spaces stand where the padded badge would be.
        StringAssert.EndsWith(Space(8) & "000001", F.ComNombre.Items(0))

        F.BtnCancelNew.PerformClick()
        Assert.AreEqual("", F.TxtClave.Text & F.TxtVisitante.Text & F.TxtEmpresa.Text & F.TxtVisitado.Text & F.TxtArea.Text & F.TxtExt.Text)
        ' A new visit restores the button's image and the default photo.
        Assert.AreSame(F.ImgNuevaVis.Image, F.BtnCancelNew.Image)
        Assert.AreSame(F.ImgLogito.Image, F.ImgFoto.Image)
        Assert.IsTrue(F.TxtVisitante.Focused And Not F.BtnRegVisita.Enabled)
        ' Keys typed in the visited box are upper-cased as they arrive, ñ included.
        Dim E_Tecla As New KeyPressEventArgs("ñ"c)
        Evento(F.TxtVisitado, "OnKeyPress", E_Tecla)
        Assert.AreEqual("Ñ"c, E_Tecla.KeyChar)
    End Sub

    <Test>
    Public Sub Entrada_VisitanteNuevo_AVisitadoNuevo_LosDaDeAlta()
        ' Each message box shown takes the next queued answer, so the first two are answered Yes.
        ' Any later one gets OK.
        Respuestas.Enqueue(DialogResult.Yes)
        Respuestas.Enqueue(DialogResult.Yes)
        AlAbrir("CatVisitantes02", Sub(D)
                                       CType(D, CatVisitantes02).TxtEmpresa.Text = "NUEVA SA"
                                       CType(D, CatVisitantes02).BtnAceptar.PerformClick()
                                   End Sub)
        ' The name comes in Activated, which Xvfb without a window manager never raises.
        AlAbrir("CatVisitados02", Sub(D)
                                      CType(D, CatVisitados02).TxtNombre.Text = GA_DatosGral(0)
                                      CType(D, CatVisitados02).ComArea.SelectedIndex = 0
                                      CType(D, CatVisitados02).BtnAceptar.PerformClick()
                                  End Sub)
        Abre()
        ' Neither name exists, so registering has to create both, each getting key 2 after the
        ' seeded key 1.
        Captura("LUIS NUEVO", "CARLOS RUIZ")
        F.BtnRegVisita.PerformClick()
        Assert.AreEqual("NUEVA SA", Dato("SELECT Empresa FROM Visitantes WHERE CveVisitante=2 AND NomVisitante='LUIS NUEVO'"))
        Assert.AreEqual("CARLOS RUIZ", Dato("SELECT NomVisitado FROM Visitados WHERE CveVisitado=2"))
        Assert.AreEqual(2, Dato("SELECT CveVisitado FROM Visita WHERE CveVisitante=2"))
    End Sub

    <Test>
    Public Sub Entrada_Vetado_AvisaConElMotivoYSigue()
        ' Every visitor is vetoed, which here means visitor 1.
        Actualiza_Tabla("UPDATE Visitantes SET Status='VETADO'", GC_ConexRecep)
        Actualiza_Tabla("INSERT INTO Vetados (CveVisitante, Desc_Motivo) VALUES (1, 'ROBO DE EQUIPO')", GC_ConexRecep)
        Abre()
        Captura("JUAN PEREZ")
        ' Exactly one message, carrying the motive from Vetados.
        StringAssert.Contains("ROBO DE EQUIPO", Mensajes.Single())
        Assert.AreEqual(Color.DarkOrange, F.TxtEstado.BackColor)
        ' A vetoed visitor is only warned about: registration stays possible.
        Assert.IsTrue(F.BtnRegVisita.Enabled)
    End Sub

    <Test>
    Public Sub Entrada_YaDentro_SeRechaza()
        ' An open visit without a badge.
        Dentro()
        Abre()
        Captura("JUAN PEREZ", "")
        CollectionAssert.AreEqual({"ESTE VISITANTE YA SE ENCUENTRA EN EL INTERIOR DE LAS INSTALACIONES"}, Mensajes)
        ' The refused visitor is cleared from the box.
        Assert.AreEqual("", F.TxtVisitante.Text)
    End Sub

    ' The quarantine lasts fourteen days from the last entry not approved.
    <TestCase(-10, True)>
    <TestCase(-20, False)>
    Public Sub Entrada_Cuarentena(ByVal N_Dias As Integer, ByVal B_Rechazo As Boolean)
        GB_CuestionarioCovid = True
        ' A not-approved entry 10 days ago falls inside the fourteen days and is refused. One 20
        ' days ago falls outside, and the visitor's key is filled in.
        Actualiza_Tabla("INSERT INTO Covid (CveVisitante, Aprobado, FchaUltIngreso) VALUES (1, False, ?)", GC_ConexRecep, Today.AddDays(N_Dias))
        Abre()
        Captura("JUAN PEREZ", "")
        Assert.AreEqual(B_Rechazo, Mensajes.Any(Function(M) M.StartsWith("ESTE VISITANTE SIGUE EN CUARENTENA")))
        Assert.AreEqual(Not B_Rechazo, F.TxtClave.Text = "1")
    End Sub

    ''' <summary>
    ''' First case: category 1 whose validity ended yesterday. Second case: category 3, still valid
    ''' today, with a medical exam 366 days old. Third case: the exam at 365 days passes, so the
    ''' check moves on to a training course 183 days old, which fails.
    ''' </summary>
    <TestCase(1, -1, False, 0, False, 0, "CONTRATISTA FUERA DE PERIODO PERMITIDO DE INGRESO")>
    <TestCase(3, 0, True, -366, False, 0, "LA VIGENCIA DE SU EXAMEN MEDICO, EXPIRO")>
    <TestCase(3, 0, True, -365, True, -183, "LA VIGENCIA DE LA CAPACITACION DE SEGURIDAD, EXPIRO")>
    Public Sub Entrada_Contratista_Vencido(ByVal N_Categ As Integer, ByVal N_FinVig As Integer, ByVal B_Examen As Boolean, ByVal N_Examen As Integer,
                                           ByVal B_Capac As Boolean, ByVal N_Capac As Integer, ByVal C_Mensaje As String)
        GB_Contratistas = True
        ' Every column is set on all visitors. The start of validity is always 30 days back.
        Actualiza_Tabla("UPDATE Visitantes SET CategVisitante=?, FchaIniVigencia=?, FchaFinVigencia=?, SwExamen=?, FecExamen=?, SwCapacitacion=?, FecCapacitacion=?", GC_ConexRecep,
                        N_Categ, Today.AddDays(-30), Today.AddDays(N_FinVig), B_Examen, Today.AddDays(N_Examen), B_Capac, Today.AddDays(N_Capac))
        Abre()
        Captura("JUAN PEREZ", "")
        StringAssert.Contains(C_Mensaje, Mensajes.Single())
        ' Each refusal clears the visitor box.
        Assert.AreEqual("", F.TxtVisitante.Text)
    End Sub

    <Test>
    Public Sub Entrada_AVisitadoDadoDeBaja_SeRechaza()
        ' Status B marks the visited person as removed.
        Actualiza_Tabla("UPDATE Visitados SET Status='B'", GC_ConexRecep)
        Abre()
        Captura("JUAN PEREZ", "ANA LOPEZ")
        CollectionAssert.AreEqual({"ESTE VISITADO FUE DADO DE BAJA, REVISE..."}, Mensajes)
        Assert.AreEqual("", F.TxtVisitado.Text)
    End Sub

    <Test>
    Public Sub Entrada_GafeteOcupado_SeRechaza_ElTemporal888888SePermite()
        GB_UsaGafetes = True
        ' Badge 5 is taken before the attempt.
        Actualiza_Tabla("UPDATE Gafetes SET Status='U' WHERE NumGafete=5", GC_ConexRecep)
        Abre()
        Registra("5")
        CollectionAssert.AreEqual({"EL GAFETE 5 NO ESTA DISPONIBLE, REVISE..."}, Mensajes)
        Assert.AreEqual(0, Dato("SELECT Count(*) FROM Visita"))

        ' 888888 passes even with badges on, and the list shows NO in place of a badge number.
        F.TxtGaf.Text = "888888"
        F.BtnRegVisita.PerformClick()
        Assert.AreEqual(888888, Dato("SELECT Gafete FROM Visita WHERE CveVisitante=1"))
        StringAssert.EndsWith(" NO     000001", F.ComNombre.Items(0))
    End Sub

    <Test>
    Public Sub Entrada_AsignacionAutomatica_SinGafetesLibres_Avisa()
        GB_UsaGafetes = True : GB_AsigAutGafetes = True
        ' With every badge taken, automatic assignment has nothing to give and leaves the box
        ' empty.
        Actualiza_Tabla("UPDATE Gafetes SET Status='U'", GC_ConexRecep)
        Abre()
        Captura("JUAN PEREZ")
        CollectionAssert.AreEqual({"NO SE ENCONTRARON GAFETES DISPONIBLE, REVISE..."}, Mensajes)
        Assert.AreEqual("", F.TxtGaf.Text)
    End Sub

    <Test>
    Public Sub Entrada_ConCasilleros_TomaElPrimeroLibre()
        GB_UsaCasilleros = True
        ' Locker 1 is taken, so the first free one is 2. It is written both to the visit and to
        ' Gafetes.
        Actualiza_Tabla("UPDATE Gafetes SET Status='U' WHERE NumGafete=1", GC_ConexRecep)
        Abre()
        Registra("")
        Assert.AreEqual("2", F.TxtGaf.Text)
        Assert.AreEqual(2, Dato("SELECT Gafete FROM Visita WHERE CveVisitante=1"))
        Assert.AreEqual(1, Dato("SELECT CveVisitante FROM Gafetes WHERE NumGafete=2 AND Status='U'"))
    End Sub

    <Test>
    Public Sub Salida_PorGafete_DesdeLaListaDeDentro()
        GB_UsaGafetes = True
        Dentro(5)
        Abre()
        ' Refreshing loads the open visits into the list and their count into the group title.
        F.BtnAct.PerformClick()
        Assert.AreEqual(" Visitantes que estan dentro: 1", F.GpoSalidas.Text)
        F.TxtCveSal.Text = "5"
        ' The first Enter on a badge only asks for confirmation; the button click then records the
        ' exit.
        Tecla(F.TxtCveSal, Keys.Enter)
        CollectionAssert.AreEqual({"CONFIRME SALIDA CON DOBLE ENTER"}, Mensajes)
        F.BtnSalida.PerformClick()
        Assert.AreEqual(Today, Dato("SELECT FechaSalida FROM Visita WHERE PtoSalida=1"))
        ' The badge goes back to D, and the visitor leaves the list.
        Assert.AreEqual("D", Dato("SELECT Status FROM Gafetes WHERE NumGafete=5"))
        Assert.AreEqual(0, F.ComNombre.Items.Count)
    End Sub

    <Test>
    Public Sub Salida_PorClave_SinGafetes()
        Dentro()
        Abre()
        F.TxtCveSal.Text = "1"
        Tecla(F.TxtCveSal, Keys.Enter)
        F.BtnSalida.PerformClick()
        ' Without badges, the key alone identifies the open visit.
        Assert.AreEqual(Today, Dato("SELECT FechaSalida FROM Visita WHERE CveVisitante=1"))
    End Sub

    ' VC and the key, or a symbol and the badge, read by the scanner in the visitor box.
    <TestCase("VC1", False)>
    <TestCase("+5", True)>
    Public Sub Salida_CodigoEscaneadoEnElVisitante(ByVal C_Codigo As String, ByVal B_Gafetes As Boolean)
        ' VC1 is tried with badges off and +5 with badges on; both must close the visit.
        GB_UsaGafetes = B_Gafetes
        Dentro(5)
        Abre()
        Captura(C_Codigo, "")
        Assert.AreEqual(Today, Dato("SELECT FechaSalida FROM Visita WHERE CveVisitante=1"))
        ' The badge is released only when badges are in use. With them off, its row keeps the U
        ' set by Dentro.
        Assert.AreEqual(IIf(B_Gafetes, "D", "U"), Dato("SELECT Status FROM Gafetes WHERE NumGafete=5"))
        Assert.AreEqual("", F.TxtVisitante.Text)
    End Sub

    <Test>
    Public Sub IngresoMultiple_CierraLaVisitaYRegistraOtraConElMismoGafete()
        GB_UsaGafetes = True
        ' A second visited person for the new visit.
        Actualiza_Tabla("INSERT INTO Visitados VALUES (2, 'CARLOS RUIZ', 1, 0, 0, 'A', ' ', 0, 0, 0)", GC_ConexRecep)
        Abre()
        Registra("5")
        ' The Yes confirms the multiple entry.
        Respuestas.Enqueue(DialogResult.Yes)
        F.BtnMultiple.PerformClick()
        ' The visitor and badge are kept for the next visit.
        Assert.AreEqual("JUAN PEREZ|5", F.TxtVisitante.Text & "|" & F.TxtGaf.Text)
        F.TxtVisitado.Text = "CARLOS"
        Tecla(F.TxtVisitado, Keys.Enter)
        F.BtnRegVisita.PerformClick()
        ' The first visit is closed, and the new one holds the same badge, which stays in use.
        Assert.AreEqual(Today, Dato("SELECT FechaSalida FROM Visita WHERE CveVisitado=1"))
        Assert.AreEqual(5, Dato("SELECT Gafete FROM Visita WHERE CveVisitado=2 AND IsNull(FechaSalida)"))
        Assert.AreEqual("U", Dato("SELECT Status FROM Gafetes WHERE NumGafete=5"))
    End Sub

    <Test>
    Public Sub DetalleDeLaVisita_YAcercamientoDeLaIdentificacion()
        GB_ManejaCred = True : GB_ManejaFoto = True
        Dentro()
        ' The photo and the ID under the names that accepting them from the camera and scanner gives.
        Foto("Imagen/IDs/000001.JPG")
        Foto("Imagen/IDsDocum/000001.JPG")
        ' Both actions append what their window showed, so the order of the windows is checked
        ' too.
        Dim C_Vistos As String = ""
        AlAbrir("Sirev_RegDet", Sub(D)
                                    C_Vistos &= CType(D, Sirev_RegDet).LblNomVte.Text & CType(D, Sirev_RegDet).ImgFoto.Visible & "|"
                                    D.Close()
                                End Sub)
        AlAbrir("AmpliaCred", Sub(D)
                                  C_Vistos &= D.Text
                                  D.Close()
                              End Sub)
        Abre()
        F.BtnAct.PerformClick()
        F.ComNombre.SelectedIndex = 0
        F.BtnDetalle.PerformClick()
        ' Closes the visit; otherwise typing the visitor again would be refused as already inside.
        Actualiza_Tabla("UPDATE Visita SET FechaSalida=?", GC_ConexRecep, Today)
        Captura("JUAN PEREZ", "")
        ' Double-clicking the ID image opens the enlarged view.
        Evento(F.ImgCred, "OnDoubleClick", EventArgs.Empty)
        ' The detail form gives the name, then True for the photo being shown, then a bar. The
        ' enlarged ID window's title gives key 000001, two spaces and the name.
        Assert.AreEqual("JUAN PEREZTrue|000001  JUAN PEREZ", C_Vistos)
    End Sub

    <Test>
    Public Sub FotoEIdentificacion_DeLaCamaraYElEscaner_DesechadaYAceptadas()
        GB_ManejaFoto = True : GB_ManejaCred = True
        ' Windows matches "*.Jpg" whatever the case of the name, as the program's Dir does here.
        Foto("Camara/a.Jpg")
        Foto("Escaner/scan0001.jpg")
        Abre()
        Captura("JUAN PEREZ")
        ' The form picks up both files while Espera pumps messages, so the test waits for both
        ' accept buttons.
        Espera(Function() F.BtnAceptaFoto.Enabled And F.BtnAceptaCred.Enabled)
        ' Yes confirms discarding the photo, which deletes the camera file.
        Respuestas.Enqueue(DialogResult.Yes)
        F.BtnDesechaFoto.PerformClick()
        Assert.IsFalse(File.Exists(Carpeta("Camara/a.Jpg")))
        Espera(Function() Not F.BtnAceptaFoto.Enabled)

        ' A new camera picture, under another name, is picked up the same way.
        Foto("Camara/IMG_0001.JPG")
        Espera(Function() F.BtnAceptaFoto.Enabled)
        F.BtnAceptaFoto.PerformClick()
        ' Accepting moves the picture out of the camera folder, under the visitor's six-digit key.
        Assert.IsTrue(File.Exists(Carpeta("Imagen/IDs/000001.JPG")))
        Assert.IsFalse(File.Exists(Carpeta("Camara/IMG_0001.JPG")))
        ' The ID still in the scanner folder is kept when the visit is registered.
        F.BtnRegVisita.PerformClick()
        Assert.IsTrue(File.Exists(Carpeta("Imagen/IDsDocum/000001.JPG")))
        Assert.IsFalse(File.Exists(Carpeta("Escaner/scan0001.jpg")))
    End Sub

    <Test>
    Public Sub FotoDeLaCamaraAunIncompleta_SeMuestraAlTerminarla()
        GB_ManejaFoto = True
        ' The camera has written only the first bytes of the picture.
        File.WriteAllBytes(Carpeta("Camara/a.Jpg"), {&HFF, &HD8, &HFF})
        Abre()
        Captura("JUAN PEREZ")
        ' Lets the form's timers see the incomplete file for a while first.
        Dim D_Ticks As Date = Now.AddSeconds(1.5)
        Espera(Function() Now > D_Ticks)
        ' Overwrites it with a complete picture.
        Foto("Camara/a.Jpg")
        Espera(Function() F.BtnAceptaFoto.Enabled)
        ' Espera gives up silently after ten seconds, so the state is asserted again.
        Assert.IsTrue(F.BtnAceptaFoto.Enabled)
    End Sub

    <Test>
    Public Sub FotoEIdentificacion_SinCarpetaDondeGuardarlas_SeQuedanEnLaCamaraYElEscaner()
        GB_ManejaFoto = True : GB_ManejaCred = True
        Foto("Camara/a.Jpg")
        Foto("Escaner/b.Jpg")
        Abre()
        Captura("JUAN PEREZ")
        Espera(Function() F.BtnAceptaFoto.Enabled And F.BtnAceptaCred.Enabled)
        ' The target folders vanish after the pictures were found.
        Directory.Delete(Carpeta("Imagen/IDs"), True)
        Directory.Delete(Carpeta("Imagen/IDsDocum"), True)
        ' Finally recreates them, so later tests, whose Prepara lists these folders, still find
        ' them.
        Try
            F.BtnRegVisita.PerformClick()
        Finally
            Directory.CreateDirectory(Carpeta("Imagen/IDs"))
            Directory.CreateDirectory(Carpeta("Imagen/IDsDocum"))
        End Try
        ' One message for each picture, photo first.
        CollectionAssert.AreEqual({"NO SE PUDO GUARDAR LA FOTO DEL VISITANTE, REVISE...", "NO SE PUDO GUARDAR LA IDENTIFICACION DEL VISITANTE, REVISE..."}, Mensajes)
        ' Neither source file is deleted when saving fails.
        Assert.IsTrue(File.Exists(Carpeta("Camara/a.Jpg")) And File.Exists(Carpeta("Escaner/b.Jpg")))
    End Sub

    <Test>
    Public Sub Equipo_EntraConLaVisita_YAlSalirElUltimoSaleElVisitante()
        GB_ManejaEquipo = True
        AlAbrir("Sirev_RegEqpo", Sub(D)
                                     CType(D, Sirev_RegEqpo).TxtDescripcion.Text = "LAPTOP"
                                     CType(D, Sirev_RegEqpo).BtnAceptar.PerformClick()
                                 End Sub)
        Abre()
        Registra("")
        F.BtnEntEq.PerformClick()
        ' The equipment key is the visitor's six-digit key; CveSalida 0 means the equipment has
        ' not left.
        Assert.AreEqual(1, Dato("SELECT CveEntrada FROM Equipos WHERE CveEquipo='000001' AND CveSalida=0"))
        ' Registering equipment clears the form.
        Assert.AreEqual("", F.TxtVisitante.Text)

        ' On exit, the dialog is just accepted.
        AlAbrir("Sirev_RegEqpo", Sub(D) CType(D, Sirev_RegEqpo).BtnAceptar.PerformClick())
        ' Selecting the visit shows its equipment.
        F.ComNombre.SelectedIndex = 0
        StringAssert.StartsWith("000001  LAPTOP", F.LstEquipos.Text)
        F.BtnSalEq.PerformClick()
        Assert.AreEqual(1, Dato("SELECT CveSalida FROM Equipos"))
        ' The visit closes when its last piece of equipment leaves.
        Assert.AreEqual(Today, Dato("SELECT FechaSalida FROM Visita"))
    End Sub

    ' What CUPS-PDF prints next, as text.
    Private Function Impreso(ByVal Boton As Button) As String
        ' CUPS-PDF writes to the PDF folder in the user's home.
        Dim C_Pdfs As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        ' No folder yet means no files.
        Dim F_Pdfs As Func(Of String()) = Function() If(Directory.Exists(C_Pdfs), Directory.GetFiles(C_Pdfs, "*.pdf"), {})
        ' Files already there are ignored, so only the new document is read.
        Dim A_Antes() As String = F_Pdfs()
        Dim C_Texto As String = ""
        Boton.PerformClick()
        Espera(Function()
                   Dim C_Nuevo As String = F_Pdfs().Except(A_Antes).FirstOrDefault()
                   ' An empty file is still being written, so keep waiting.
                   If C_Nuevo Is Nothing OrElse New FileInfo(C_Nuevo).Length = 0 Then Return False
                   ' With - as its output, pdftotext writes to standard output; -layout keeps the
                   ' lines.
                   Dim P_Texto As Process = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & C_Nuevo & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                   C_Texto = P_Texto.StandardOutput.ReadToEnd()
                   Return C_Texto <> ""
               End Function)
        ' Empty if nothing was printed within Espera's ten seconds.
        Return C_Texto
    End Function

    <Test>
    Public Sub Ticket_YEtiqueta_SeImprimenConLosDatosDeLaVisita()
        ' GC_ImpresoraEsp names the printer to use: PDF here.
        GB_UsaGafetes = True : GB_ImprimeTicket = True : GB_ImprNombreyExt = True : GC_ImpresoraEsp = "PDF"
        Abre()
        Registra("5")
        ' With GB_ImpEtiq off, the button prints the ticket.
        Dim C_Ticket As String = Impreso(F.BtnImpEtiq)
        ' The date is written as dd/MMM/yyyy in upper case.
        For Each C_Dato As String In {"TICKET: 000001", "JUAN PEREZ", "ACME", "VISITA A: ANA LOPEZ", "EXT. 1234", "RECEPCION", "Piso: PB", UCase(Format(Today, "dd/MMM/yyyy")), "Gafete: 5"}
            StringAssert.Contains(C_Dato, C_Ticket)
        Next
        ' The ticket used folio 1.
        Assert.AreEqual(1, Dato("SELECT Folio_Ticket FROM ParametrosGral"))

        GB_ImpEtiq = True
        ' With GB_ImpEtiq on, the same button prints the label, without ticket text.
        Dim C_Etiqueta As String = Impreso(F.BtnImpEtiq)
        StringAssert.Contains("JUAN PEREZ", C_Etiqueta)
        StringAssert.DoesNotContain("TICKET", C_Etiqueta)
        ' A new visit puts the button back as it was before the registration: no empty ticket, no folio used.
        F.BtnCancelNew.PerformClick()
        Assert.IsFalse(F.BtnImpEtiq.Enabled)
    End Sub

    Private Sub Cita(ByVal N_Dias As Integer, ByVal N_Minutos As Integer)
        GC_ClteWeb = "CLTE0001" : GN_LimiteCita = 1
        Actualiza_Tabla("INSERT INTO Motivos (Desc_Motivo, Cve_Motivo_Especial) VALUES ('CITA WEB', 0)", GC_ConexRecep)
        ' The waiting appointment is dated N_Dias away and timed N_Minutos from now, as HH:mm.
        Actualiza_Tabla("INSERT INTO Visita_Espera (CveVisitante, CveVisitado, NomVisitante, Asunto, FechaEntrada, HoraEspera, EsUnaCita) VALUES (1, 1, 'JUAN PEREZ', 'CITA WEB', ?, ?, True)",
                        GC_ConexRecep, Today.AddDays(N_Dias), Format(Now.AddMinutes(N_Minutos), "HH:mm"))
    End Sub

    <Test>
    Public Sub CitaWeb_ElTimerImportaElPreregistro()
        GB_CitasWeb = True : GC_ClteWeb = "CLTE0001"
        ' The values are positional: QR code, a name with a double space, visited person, date as
        ' dd/MM/yyyy text, 12-hour time, company, and N in SwBajada, which the import turns to S.
        Actualiza_Tabla("INSERT INTO Preregistro VALUES ('CLTE0001-QHG', 'PEDRO  WEB', 'ANA LOPEZ', ?, '03:15 pm', 'WEB SA', 'N')", GC_ConexRecepWeb, Format(Today, "dd/MM/yyyy"))
        ' Showing the form lets its timer import the row.
        Abre()
        Assert.AreEqual("S", Lee_Registros("SELECT SwBajada FROM Preregistro", GC_ConexRecepWeb)(0))
        ' The double space is collapsed, and the visitor gets key 2.
        Assert.AreEqual(2, Dato("SELECT CveVisitante FROM Visitantes WHERE NomVisitante='PEDRO WEB' AND Empresa='WEB SA'"))
        Dim L_Cita = Lee_Registros("SELECT CveVisitado, FechaEntrada, HoraEspera, EsUnaCita FROM Visita_Espera WHERE CveVisitante=2", GC_ConexRecep)
        ' The time alone is stored on the 30/12/1899 base date, so 03:15 pm reads back as 15:15 on
        ' that day.
        CollectionAssert.AreEqual(New Object() {1, Today, #12/30/1899 3:15:00 PM#, True}, Enumerable.Range(0, 4).Select(Function(N) L_Cita(N)))
    End Sub

    <Test>
    Public Sub CitaWeb_ElQRTraeLaCitaYSeRegistra()
        ' Downloaded from the web in this window session, onto a database without the reason CITA WEB.
        Dim D_Ahora As Date = Now
        GB_CitasWeb = True : GC_ClteWeb = "CLTE0001" : GN_LimiteCita = 1
        Actualiza_Tabla("INSERT INTO Preregistro VALUES ('CLTE0001-QHG', 'JUAN PEREZ', 'ANA LOPEZ', ?, ?, 'ACME', 'N')", GC_ConexRecepWeb,
                        Format(D_Ahora, "dd/MM/yyyy"), Format(D_Ahora, "hh:mm") & If(D_Ahora.Hour < 12, " am", " pm"))
        Abre()
        ' The QR text is a bar, then the code, then the date and time as yyyyMMddHH:mm, then the
        ' name.
        Captura("|CLTE0001-QHG" & Format(D_Ahora, "yyyyMMddHH:mm") & "JUAN PEREZ", "")
        Assert.AreEqual("ANA LOPEZ", F.TxtVisitado.Text)
        Assert.IsTrue(GB_EsUnaCita)
        F.BtnRegVisita.PerformClick()
        Assert.AreEqual("CITA WEB", Dato("SELECT Asunto FROM Visita WHERE CveVisitante=1"))
        ' Registering removes the waiting appointment and clears the flag.
        Assert.AreEqual(0, Dato("SELECT Count(*) FROM Visita_Espera"))
        Assert.IsFalse(GB_EsUnaCita)
    End Sub

    <TestCase(0, 5, "Faltan 5 Minutos para la Cita")>
    <TestCase(0, -5, "Su Cita era hace: 5 Minutos")>
    <TestCase(1, 0, "LA FECHA DE SU CITA ES PARA")>
    <TestCase(-1, 0, "LA FECHA DE SU CITA YA PASO")>
    Public Sub CitaWeb_TempranoOTarde_SeRechaza(ByVal N_Dias As Integer, ByVal N_Minutos As Integer, ByVal C_Aviso As String)
        Cita(N_Dias, N_Minutos)
        Abre()
        ' The QR carries the same offset as the appointment, so the form checks its date and
        ' minutes against the clock.
        Captura("|CLTE0001-QHG" & Format(Now.AddDays(N_Dias).AddMinutes(N_Minutos), "yyyyMMddHH:mm") & "JUAN PEREZ", "")
        ' The warning can come as a message box or in the label, so both are searched.
        StringAssert.Contains(C_Aviso, String.Join("|", Mensajes) & F.LblCitasWeb.Text)
        Assert.AreEqual("", F.TxtVisitante.Text & F.TxtVisitado.Text)
        Assert.IsFalse(GB_EsUnaCita)
    End Sub

    <Test>
    Public Sub CitaWeb_LaListaDeCitasSeleccionaUna()
        GB_ManejaCitas = True
        Cita(0, 0)
        ' The list's selection button takes the first appointment.
        AlAbrir("Sirev_ListaCitas", Sub(D) CType(D, Sirev_ListaCitas).BtnSelecciona.PerformClick())
        Abre()
        F.BtnListaCitas.PerformClick()
        Assert.AreEqual("JUAN PEREZ|ANA LOPEZ", F.TxtVisitante.Text & "|" & F.TxtVisitado.Text)
        F.BtnRegVisita.PerformClick()
        Assert.AreEqual(0, Dato("SELECT Count(*) FROM Visita_Espera"))
    End Sub

    <Test>
    Public Sub AsistenciaDeEmpleado_ConPesos()
        GB_AsistEmpleados = True
        Foto("Imagen/IDsEmp/000001.JPG")
        AlAbrir("SirevRegEmpl", Sub(D) D.Close())
        Abre()
        ' $ and a key register that employee's attendance instead of a visit.
        Captura("$1", "")
        Assert.AreEqual(True, Dato("SELECT Entrada FROM Registro_Visitados WHERE CveVisitado=1"))
        ' The panel for the last employee shows the name and ENTRADA.
        StringAssert.StartsWith("ANA LOPEZ  ENTRADA", F.GpoUltEmpl.Text)
        Assert.IsTrue(F.GpoUltEmpl.Visible)
    End Sub

    <Test>
    Public Sub Comentarios_SeGuardanConLaVisitaYSeBuscan()
        GB_Comentarios = True
        Dim N_Hallados As Integer
        AlAbrir("ConComentarios", Sub(D)
                                      ' The lower-case search still finds the upper-case comment.
                                      CType(D, ConComentarios).TxtBuscar.Text = "paquete"
                                      CType(D, ConComentarios).BtnBuscar.PerformClick()
                                      N_Hallados = CType(D, ConComentarios).DGridV.Rows.Count
                                      D.Close()
                                  End Sub)
        Abre()
        Captura("JUAN PEREZ")
        F.TxtComenta.Text = "TRAE PAQUETE"
        F.BtnRegVisita.PerformClick()
        ' The search button opens ConComentarios, where the action searches, counts the rows and
        ' closes the window.
        F.BtnBuscar.PerformClick()
        Assert.AreEqual("TRAE PAQUETE", Dato("SELECT Comentario FROM Visita"))
        Assert.AreEqual(1, N_Hallados)
    End Sub
End Class

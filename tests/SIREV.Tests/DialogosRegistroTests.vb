' The dialogs of the registration window, opened as SirevRegVis opens them: the globals it sets,
' ShowDialog with the user's steps in AlAbrir, and the rows and globals it reads afterwards.
<TestFixture>
Public Class DialogosRegistroTests
    <SetUp>
    Public Sub Prepara()
        Vigila()
        BasesNuevas()
        GN_PtoEntrada = 2
        Actualiza_Tabla("INSERT INTO Visitantes (CveVisitante, NomVisitante, Empresa) VALUES (5, 'LUIS DIAZ', 'ACME')", GC_ConexRecep)
        Actualiza_Tabla("INSERT INTO Visitados (CveVisitado, NomVisitado, CveArea, Extensión, Ext_Asistente, Status, N_Accion) VALUES (3, 'ROSA LUNA', 1, 120, 0, 'A', 2)", GC_ConexRecep)
    End Sub

    ' AlAbrir's action runs inside Pantalla's timer, which does not tick again until it returns, so
    ' the user's steps are posted to the dialog's loop: a message or dialog they open gets answered.
    Private Shared Sub Abre(Of T As {Form, New})(ByVal A_Accion As Action(Of T))
        AlAbrir(GetType(T).Name, Sub(F) F.BeginInvoke(Sub() A_Accion(CType(F, T))))
        ' The dialog is disposed as soon as ShowDialog returns. Tests therefore read results from
        ' globals, tables or values copied inside the action.
        Using F As New T
            F.ShowDialog()
        End Using
    End Sub

    Private Shared Function Renglon(ByVal C_Sql As String) As LectorRegistros
        Return Lee_Registros(C_Sql, GC_ConexRecep)
    End Function

    ' TxtVisitado_Enter for a name not on file: GN_OpcABC 1, LblVieneDe "R", the name, the count.
    Private Shared Sub Alta(ByVal N_Registros As Integer, ByVal A_Accion As Action(Of CatVisitantes02))
        GN_OpcABC = 1
        GN_RegistroGral = N_Registros
        GA_DatosGral(0) = "JUAN PEREZ"
        AlAbrir("CatVisitantes02", Sub(F) F.BeginInvoke(Sub() A_Accion(F)))
        Using F As New CatVisitantes02
            ' LblVieneDe is set before ShowDialog, so it is already in place when the dialog
            ' loads.
            F.LblVieneDe.Text = "R"
            F.ShowDialog()
        End Using
    End Sub

    <Test>
    Public Sub AltaDeVisitante_EscribeElRenglonYDevuelveClaveEstadoEmpresaYCategoria()
        ' With the table emptied, the new visitor is expected to take key 1.
        Actualiza_Tabla("DELETE FROM Visitantes", GC_ConexRecep)
        GB_Contratistas = False
        GC_MsgAltaVte = "PIDA UNA IDENTIFICACION"
        Dim B_NombreFijo As Boolean, C_Aviso As String = ""
        Alta(0, Sub(F)
                    ' The name passed in GA_DatosGral(0) is expected to be shown and disabled.
                    B_NombreFijo = Not F.TxtNombre.Enabled And F.TxtNombre.Text = "JUAN PEREZ"
                    C_Aviso = F.LblMsgAlta.Text
                    F.TxtEmpresa.Text = "ACME"
                    F.BtnAceptar.PerformClick()
                End Sub)
        Assert.IsTrue(B_NombreFijo)
        Assert.AreEqual("PIDA UNA IDENTIFICACION", C_Aviso)
        ' After Aceptar, GN_OpcABC is expected to be 99. Cancelar in the rejection test leaves it
        ' at 1 instead.
        Assert.AreEqual(99, GN_OpcABC)
        ' GA_DatosGral(1) to (4) come back as key, status, company and category. A non-contractor
        ' gets category 4.
        CollectionAssert.AreEqual({"1", "NORMAL", "ACME", "4"}, GA_DatosGral.Skip(1).Take(4))
        Dim L_Vte As LectorRegistros = Renglon("SELECT CveVisitante, NomVisitante, Empresa, Status, CategVisitante, FchaIniVigencia, SwExamen FROM Visitantes")
        ' An ordinary visitor gets a null validity start and SwExamen False.
        CollectionAssert.AreEqual(New Object() {1, "JUAN PEREZ", "ACME", "NORMAL", 4, DBNull.Value, False}, Enumerable.Range(0, 7).Select(Function(N) L_Vte(N)))
    End Sub

    <Test>
    Public Sub AltaDeContratista_ClaveSiguienteConVigenciaYExamen()
        GB_Contratistas = True
        ' Visitor 5 is already on file, so the contractor gets key 6. ComCateg index 0 comes back
        ' as category 1.
        Alta(1, Sub(F)
                    F.TxtEmpresa.Text = "OBRAS SA"
                    F.ComCateg.SelectedIndex = 0
                    F.DTP_Ini.Value = #12/1/2026#
                    F.DTP_Fin.Value = #12/31/2026#
                    F.ChkExamen.Checked = True
                    F.DTP_Examen.Value = #6/1/2026#
                    F.BtnAceptar.PerformClick()
                End Sub)
        CollectionAssert.AreEqual({"6", "NORMAL", "OBRAS SA", "1"}, GA_DatosGral.Skip(1).Take(4))
        Dim L_Vte As LectorRegistros = Renglon("SELECT CategVisitante, FchaIniVigencia, FchaFinVigencia, SwExamen, FecExamen, SwCapacitacion, FecCapacitacion FROM Visitantes WHERE CveVisitante=6")
        ' Only the exam was checked, so the training flag is False and its date null.
        CollectionAssert.AreEqual(New Object() {1, #12/1/2026#, #12/31/2026#, True, #6/1/2026#, False, DBNull.Value}, Enumerable.Range(0, 7).Select(Function(N) L_Vte(N)))
    End Sub

    <Test>
    Public Sub AltaSinEmpresa_SeRechaza_YCancelarDejaGN_OpcABC()
        GB_Contratistas = False
        Alta(1, Sub(F)
                    ' Aceptar with no company is refused with one message and leaves the dialog
                    ' open, so Cancelar closes it.
                    F.BtnAceptar.PerformClick()
                    F.BtnCancelar.PerformClick()
                End Sub)
        CollectionAssert.AreEqual({"NO HA PROPORCIONADO LA EMPRESA DEL VISITANTE, REVISE..."}, Mensajes)
        ' Cancelling leaves GN_OpcABC at the 1 Alta set, and the table keeps only visitor 5.
        Assert.AreEqual(1, GN_OpcABC)
        Assert.AreEqual(1, Renglon("SELECT Count(*) FROM Visitantes")(0))
    End Sub

    <Test>
    Public Sub Equipo_EntraConElVisitanteYSaleConSuFolio()
        ' This item, key 000009, belongs to another entry. It sets the last key and must be left
        ' untouched by the exit.
        Actualiza_Tabla("INSERT INTO Equipos (CveEquipo, CveEntrada, Descripción, NumSerie) VALUES ('000009', 4, 'TALADRO', 'T1')", GC_ConexRecep)
        ' BtnEntEq_Click, after the visit of visitor 5 to company 1.
        GN_CveVisitante = 5
        GB_EntEq = True
        ' GA_DatosGral(5) carries the company number, expected back as NumEmpresa 1.
        GA_DatosGral(5) = "1"
        Dim C_Visitante As String = ""
        Abre(Of Sirev_RegEqpo)(Sub(F)
                                   C_Visitante = F.LblNomVte.Text
                                   F.TxtDescripcion.Text = "LAPTOP DELL"
                                   F.TxtNumSerie.Text = "SN123"
                                   F.BtnAceptar.PerformClick()
                               End Sub)
        Assert.AreEqual("LUIS DIAZ", C_Visitante)
        Dim L_Eq As LectorRegistros = Renglon("SELECT CveEquipo, CveSalida, NumEmpresa, FecEntrada, Descripción, NumSerie FROM Equipos WHERE CveEntrada=5")
        ' The key goes on from 000009 to 000010, keeping six digits. CveEntrada is visitor 5,
        ' CveSalida stays 0 until the exit, and FecEntrada is today.
        CollectionAssert.AreEqual(New Object() {"000010", 0, 1, Today, "LAPTOP DELL", "SN123"}, Enumerable.Range(0, 6).Select(Function(N) L_Eq(N)))

        ' BtnSalEq_Click with the item chosen in LstEquipos.
        GB_EntEq = False
        GN_OpcABC = 0
        ' GN_NumFolio 10 picks item 000010 for the exit. The description read in the dialog
        ' confirms which item was loaded.
        GN_NumFolio = 10
        Dim C_Descripcion As String = ""
        Abre(Of Sirev_RegEqpo)(Sub(F)
                                   C_Descripcion = F.TxtDescripcion.Text
                                   F.BtnAceptar.PerformClick()
                               End Sub)
        Assert.AreEqual("LAPTOP DELL", C_Descripcion)
        Assert.Greater(GN_OpcABC, 0)
        L_Eq = Renglon("SELECT CveSalida, FecSalida, HoraSalida FROM Equipos WHERE CveEquipo='000010'")
        ' The exit writes visitor 5 into CveSalida with today's date and a time. Item 000009 keeps
        ' CveSalida 0.
        Assert.AreEqual(5, L_Eq(0))
        Assert.AreEqual(Today, L_Eq(1))
        Assert.IsFalse(IsDBNull(L_Eq(2)))
        Assert.AreEqual(0, Renglon("SELECT CveSalida FROM Equipos WHERE CveEquipo='000009'")(0))
    End Sub

    <Test>
    Public Sub Equipo_SinDescripcionNoEntra_YCancelarLaSalidaDejaGN_OpcABCEnCero()
        GN_CveVisitante = 5
        GB_EntEq = True
        Abre(Of Sirev_RegEqpo)(Sub(F)
                                   ' Without a description Aceptar is refused, with one message,
                                   ' and the dialog stays open for Cancelar.
                                   F.BtnAceptar.PerformClick()
                                   F.BtnCancelar.PerformClick()
                               End Sub)
        CollectionAssert.AreEqual({"NO HA PROPORCIONADO LA DESCRIPCIÓN DEL EQUIPO, REVISE..."}, Mensajes)
        Assert.IsFalse(Renglon("SELECT CveEquipo FROM Equipos").HasRows)

        ' Entered today by visitor 5, so the exit dialog has an item to load for folio 1.
        Actualiza_Tabla("INSERT INTO Equipos (CveEquipo, CveEntrada, Descripción, NumSerie, FecEntrada, HoraEntrada) VALUES ('000001', 5, 'TALADRO', 'T1', ?, '09:00')", GC_ConexRecep, Today)
        GB_EntEq = False
        GN_OpcABC = 0
        GN_NumFolio = 1
        Abre(Of Sirev_RegEqpo)(Sub(F) F.BtnCancelar.PerformClick())
        ' Cancelling the exit leaves GN_OpcABC at 0 and the item's CveSalida at 0.
        Assert.AreEqual(0, GN_OpcABC)
        Assert.AreEqual(0, Renglon("SELECT CveSalida FROM Equipos")(0))
    End Sub

    <Test>
    Public Sub Asistencia_EntradaYLuegoSalida_ConAvisoYFoto()
        ' The photo file is named after key 3 padded to six digits. The Finally block deletes it
        ' even when an assertion fails.
        Dim C_Foto As String = Foto(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Imagen", "IDsEmp", "000003.JPG"))
        Dim C_Aviso As String = "", C_Area As String = ""
        ' A "$0003" code read in TxtVisitante.
        GN_CveVisitado = 3
        Try
            Abre(Of SirevRegEmpl)(Sub(F)
                                      C_Aviso = F.LblAviso.Text
                                      C_Area = F.LblArea.Text
                                      F.BtnCerrar.PerformClick()
                                  End Sub)
            ' GA_DatosGral(1) holds the photo path built from GC_RutaAplica with backslashes.
            ' GA_DatosGral(2) starts with the name, two spaces and ENTRADA.
            Assert.AreEqual(GC_RutaAplica & "\Imagen\IDsEmp\000003.JPG", GA_DatosGral(1))
            StringAssert.StartsWith("ROSA LUNA  ENTRADA  ", GA_DatosGral(2))
            Assert.AreEqual("REVISAR MOCHILA", C_Aviso)
            Assert.AreEqual("RECEPCION", C_Area)
            ' A second opening for the same employee on the same day is expected to record the
            ' exit.
            Abre(Of SirevRegEmpl)(Sub(F) F.BtnCerrar.PerformClick())
            StringAssert.StartsWith("ROSA LUNA  SALIDA  ", GA_DatosGral(2))
        Finally
            File.Delete(C_Foto)
        End Try
        ' The entry row carries entry point 2, set in Prepara. The exit row is found by today's
        ' date, written in the #yyyy/MM/dd# literal the query uses.
        Assert.AreEqual(1, Renglon("SELECT Count(*) FROM Registro_Visitados WHERE Entrada AND PtoEntrada=2 AND CveVisitado=3").Item(0))
        Assert.AreEqual(1, Renglon("SELECT Count(*) FROM Registro_Visitados WHERE NOT Entrada AND Fecha=#" & Format(Today, "yyyy/MM/dd") & "#").Item(0))
    End Sub

    <Test>
    Public Sub Asistencia_ClaveDesconocida_SeAvisaYNoRegistraNada()
        ' No Visitados row has key 99.
        GN_CveVisitado = 99
        ' A value left in GA_DatosGral(1) from before is expected to be cleared to empty.
        GA_DatosGral(1) = "anterior"
        Using F As New SirevRegEmpl
            ' No steps are registered, so the test goes on only if the dialog closes itself after
            ' its message.
            F.ShowDialog()
        End Using
        CollectionAssert.AreEqual({"CLAVE DE EMPLEADO NO REGISTRADA, REVISE..."}, Mensajes)
        Assert.AreEqual("", GA_DatosGral(1))
        Assert.IsFalse(Renglon("SELECT CveVisitado FROM Registro_Visitados").HasRows)
    End Sub

    <Test>
    Public Sub Comentarios_ListaLasVisitasQueContienenElTexto()
        GC_TitComentarios = "Observaciones"
        ' Two visits are on file, and only the first comment contains MOCHILA.
        Actualiza_Tabla("INSERT INTO Visita (CveVisitante, CveVisitado, FechaEntrada, HoraEntrada, Comentario) VALUES (5, 3, #2026/12/14#, '09:00', 'TRAE MOCHILA AZUL')", GC_ConexRecep)
        Actualiza_Tabla("INSERT INTO Visita (CveVisitante, CveVisitado, FechaEntrada, HoraEntrada, Comentario) VALUES (5, 3, #2026/12/15#, '10:00', 'ENTREGA DOCUMENTOS')", GC_ConexRecep)
        Using F As New ConComentarios
            F.Show()
            F.TxtBuscar.Text = "MOCHILA"
            ' Enter in the search box runs the search.
            Tecla(F.TxtBuscar, Keys.Enter)
            Assert.AreEqual(1, F.DGridV.Rows.Count)
            ' The grid row holds date, time, visitor, visited person and comment. The last
            ' column's header is GC_TitComentarios in upper case.
            CollectionAssert.AreEqual(New Object() {#12/14/2026#, "09:00", "LUIS DIAZ", "ROSA LUNA", "TRAE MOCHILA AZUL"},
                                      F.DGridV.Rows(0).Cells.Cast(Of DataGridViewCell).Select(Function(C) C.Value))
            Assert.AreEqual("OBSERVACIONES", F.DGridV.Columns(4).HeaderText)
        End Using
    End Sub

    <Test>
    Public Sub ListaCitas_MuestraLaDeHoy_YLaElegidaVuelveEnGA_DatosGral()
        ' One appointment is for today and one for tomorrow, so only the first is expected in the
        ' list.
        Actualiza_Tabla("INSERT INTO Visita_Espera (CveVisitante, CveVisitado, NomVisitante, FechaEntrada, HoraEspera, EsUnaCita) VALUES (5, 3, 'LUIS DIAZ', ?, '10:30', True)", GC_ConexRecep, Today)
        Actualiza_Tabla("INSERT INTO Visita_Espera (CveVisitante, CveVisitado, NomVisitante, FechaEntrada, HoraEspera, EsUnaCita) VALUES (6, 3, 'OTRO', ?, '11:00', True)", GC_ConexRecep, Today.AddDays(1))
        Dim N_Filas As Integer, C_Visitado As String = ""
        ' BtnListaCitas_Click
        Abre(Of Sirev_ListaCitas)(Sub(F)
                                      N_Filas = F.DGridV.Rows.Count
                                      C_Visitado = F.DGridV.Rows(0).Cells(2).Value
                                      ' BtnSelecciona returns the appointment through globals:
                                      ' GA_DatosGral(1) the visitor's name, GA_DatosGral(2) the
                                      ' visited key, GN_CveVisitante 5, and GC_HoraCita its time.
                                      F.BtnSelecciona.PerformClick()
                                  End Sub)
        Assert.AreEqual(1, N_Filas)
        Assert.AreEqual("ROSA LUNA", C_Visitado)
        Assert.IsTrue(GB_EsUnaCita)
        Assert.AreEqual("LUIS DIAZ", GA_DatosGral(1))
        Assert.AreEqual("3", GA_DatosGral(2))
        Assert.AreEqual(5, GN_CveVisitante)
        Assert.AreEqual("10:30", GC_HoraCita)
    End Sub

    <Test>
    Public Sub Detalle_MuestraLaVisitaAbierta_YSuIdentificacionFaltanteSeDice()
        GB_ManejaCred = True
        GB_ManejaFoto = False
        ' An open visit today of visitor 5 to visited person 3. The dialog finds it through
        ' GN_CveVisitante.
        Actualiza_Tabla("INSERT INTO Visita (CveVisitante, CveVisitado, Asunto, FechaEntrada, HoraEntrada, PtoEntrada, Comentario) VALUES (5, 3, 'JUNTA', ?, '09:00', 2, ' ')", GC_ConexRecep, Today)
        ' BtnDetalle_Click for the visitor chosen in ComNombre.
        GN_CveVisitante = 5
        Dim A_Datos() As String = {}
        Abre(Of Sirev_RegDet)(Sub(F)
                                  A_Datos = {F.LblNomVte.Text, F.LblEmprVte.Text, F.LblNomVtdo.Text, F.LblDepVtdo.Text, F.LblExtVtdo.Text, F.LblMot.Text}
                                  ' GB_ManejaCred is on and visitor 5 has no saved ID, so exactly
                                  ' one message is expected.
                                  F.BtnVerCred.PerformClick()
                                  F.BtnCancelar.PerformClick()
                              End Sub)
        CollectionAssert.AreEqual({"LUIS DIAZ", "ACME", "ROSA LUNA", "RECEPCION", "120", "JUNTA"}, A_Datos)
        ' GA_DatosGral(10) takes the key padded to six digits, two spaces and the name. AmpliaCred
        ' shows this same text as its title.
        Assert.AreEqual("000005  LUIS DIAZ", GA_DatosGral(10))
        CollectionAssert.AreEqual({"ESTE VISITANTE NO TIENE IDENTIFICACIÓN GUARDADA"}, Mensajes)
    End Sub

    <Test>
    Public Sub AmpliaCred_DesdeRegistro_MuestraElArchivoConClaveYNombre()
        ' ImgCred_DoubleClick with a scanned ID.
        GB_VieneDeDetalleVisita = False
        ' The window is expected to load the file at this path. It is deleted once the dialog has
        ' closed.
        GA_DatosGral(9) = Foto(Path.Combine(Path.GetTempPath(), "SirevCred.jpg"))
        GA_DatosGral(10) = "000005  LUIS DIAZ"
        Dim B_Imagen As Boolean, C_Titulo As String = ""
        Abre(Of AmpliaCred)(Sub(F)
                                B_Imagen = F.ImgCred.Image IsNot Nothing
                                C_Titulo = F.Text
                                F.BtnCerrar.PerformClick()
                            End Sub)
        File.Delete(GA_DatosGral(9))
        Assert.IsTrue(B_Imagen)
        Assert.AreEqual("000005  LUIS DIAZ", C_Titulo)
    End Sub
End Class

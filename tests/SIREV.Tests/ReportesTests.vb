''' <summary>
''' Tests that each report screen, opened from a button on the main window, filters the seeded
''' reception data by period or option and fills the report table that the viewer shows. Prepara
''' resets the databases and globals before every test, seeds one visited person and one visitor,
''' and hooks the viewer so that its caption and row count land in MC_Visor and MN_Filas and it
''' closes at once. Consulta drives a screen through its Continuar button. Reporte then reads the
''' rows stored in the local VisitaRep table, so each test checks both the viewer and the stored
''' rows.
''' </summary>
<TestFixture>
Public Class ReportesTests
    ''' <summary>
    ''' Caption of the viewer last opened; it stays empty when no viewer opens, which the rejection
    ''' test relies on.
    ''' </summary>
    Private MC_Visor As String
    ''' <summary>
    ''' Set to -1 in Prepara so that "viewer never opened" differs from a viewer with zero rows.
    ''' </summary>
    Private MN_Filas As Integer
    ''' <summary>
    ''' Today as day-first text, the form the report rows and the period captions are expected to
    ''' carry.
    ''' </summary>
    Private ReadOnly MC_Hoy As String = Format(Today, "dd/MM/yyyy")

    <SetUp>
    Public Sub Prepara()
        Vigila()
        BasesNuevas()
        ' Access level 2 and the three flags off give every test the same baseline; a test that
        ' needs a flag turns it on itself.
        GN_NivelAcceso = 2 : GB_VariasEmpr = False : GB_ManejaFoto = False : GB_ManejaCred = False
        MC_Visor = "" : MN_Filas = -1
        ' The row count is read from the viewer's grid before Close, because the grid is gone once
        ' the viewer closes.
        AlAbrir("Sirev_Visor", Sub(V)
                                   MC_Visor = V.Text
                                   MN_Filas = CType(V, Sirev_Visor).DGridV.Rows.Count
                                   V.Close()
                               End Sub)
        Recep("INSERT INTO Visitados (CveVisitado, NomVisitado, CveArea, Status) VALUES (1, 'ANA RUIZ', 1, 'A')")
        ' Visitor 5 points to visited person 1 in area 1, and FecUltVisita is bound to today
        ' through the placeholder, which the visitor-record test expects back.
        Recep("INSERT INTO Visitantes (CveVisitante, NomVisitante, Empresa, Status, CategVisitante, CveVisitado, FecUltVisita) VALUES (5, 'JUAN PEREZ', 'ACME', 'A', 1, 1, ?)", Today)
    End Sub

    ''' <summary>
    ''' Runs a statement on the reception connection; A_Valores fill the ? placeholders in order.
    ''' </summary>
    Private Sub Recep(ByVal C_Sql As String, ParamArray A_Valores() As Object)
        Actualiza_Tabla(C_Sql, GC_ConexRecep, A_Valores)
    End Sub

    ''' <summary>
    ''' The search covers nested containers, and index 0 throws when no control has the name, so a
    ''' renamed control fails the test at once.
    ''' </summary>
    Private Shared Function Ctl(ByVal F As Form, ByVal C_Nombre As String) As Object
        Return F.Controls.Find(C_Nombre, True)(0)
    End Function

    ''' <summary>Clicks C_Boton of the main window; the screen T it opens gets A_Llena, then Continuar.</summary>
    Private Sub Consulta(Of T As Form)(ByVal C_Boton As String, Optional ByVal A_Llena As Action(Of T) = Nothing)
        ' Mono's timer does not tick while its Tick runs, so the screen is driven from its own
        ' message loop: the viewer and the message boxes it opens still get answered.
        AlAbrir(GetType(T).Name, Sub(P) P.BeginInvoke(Sub()
                                                          ' This runs only once the screen's own loop is up.
                                                          ' Filling comes before Continuar, which opens the
                                                          ' viewer the hook captures, and the screen is then
                                                          ' closed.
                                                          If A_Llena IsNot Nothing Then A_Llena(P)
                                                          Ctl(P, "BtnContinuar").PerformClick()
                                                          P.Close()
                                                      End Sub))
        Using F As New Sirev_Pri
            F.Show()
            ' Controls(name) yields Nothing for an unknown button, so a wrong C_Boton fails here
            ' on the click.
            CType(F.PanBotones.Controls(C_Boton), Button).PerformClick()
        End Using
    End Sub

    Private Function Reporte(ByVal C_Campos As String) As DataRowCollection
        ' C_Campos goes straight into the SQL, so every name must be a VisitaRep column; the rows
        ' come from the local connection, not the reception one.
        Return Registros_DGView("SELECT " & C_Campos & " FROM VisitaRep", "VisitaRep", GC_ConexLocal).Tables(0).Rows
    End Function

    <Test>
    Public Sub Citas_SoloLasDelPeriodoLleganAlVisor()
        ' Today's appointment at 10:30 falls in the default period; yesterday's at 09:00 must not
        ' reach the viewer.
        Recep("INSERT INTO Visita_Espera (CveVisitante, CveVisitado, FechaEntrada, HoraEspera, HoraCita) VALUES (5, 1, ?, ?, '10:30')", Today, Today)
        Recep("INSERT INTO Visita_Espera (CveVisitante, CveVisitado, FechaEntrada, HoraEspera, HoraCita) VALUES (5, 1, ?, ?, '09:00')", Today.AddDays(-1), Today.AddDays(-1))
        Consulta(Of ConCitas)("BtnConCitas")
        Assert.AreEqual("CITAS POR PERIODO", MC_Visor)
        Assert.AreEqual(1, MN_Filas)
        ' Report columns are reused: HoraEntrada carries the appointment time and Desc_Motivo the
        ' period caption, which runs from today to today.
        CollectionAssert.AreEqual({MC_Hoy, "10:30", "JUAN PEREZ", "ACME", "ANA RUIZ", "MI EMPRESA", "RECEPCION", "PERIODO DEL : " & MC_Hoy & "    AL : " & MC_Hoy},
                                  Reporte("FechaEntrada, HoraEntrada, NomVisitante, Empresa, NomVisitado, NomEmpresa, NomArea, Desc_Motivo")(0).ItemArray)
    End Sub

    <Test>
    Public Sub Covid_SoloLosCuestionariosDelPeriodoLleganAlVisor()
        Recep("INSERT INTO Covid (CveVisitante, CveVisitado, Aprobado, FchaUltIngreso, Sexo, Edad, Telefono, Temperatura, Check0, Observaciones) VALUES (5, 1, 1, ?, 'H', 30, '555', 36.5, 1, 'NINGUNA')", Today)
        ' Yesterday's rejected questionnaire lies outside the default period, leaving one row.
        Recep("INSERT INTO Covid (CveVisitante, CveVisitado, Aprobado, FchaUltIngreso, Sexo, Edad, Telefono, Temperatura, Check0, Observaciones) VALUES (5, 1, 0, ?, 'M', 30, '555', 38, 0, 'FIEBRE')", Today.AddDays(-1))
        Consulta(Of ConCovid)("BtnConCovid")
        Assert.AreEqual("CUESTIONARIOS COVID-19", MC_Visor)
        Assert.AreEqual(1, MN_Filas)
        ' Columns are reused: Gafete holds the visited key, HoraEntrada "Si" for Aprobado 1,
        ' HoraSalida "Hombre" for 'H', NumEmpresa the age, Ruta_Logo the temperature text with a
        ' leading space, NumPersonas Check0, Desc_Motivo the observations and Ruta_Foto the
        ' period.
        CollectionAssert.AreEqual({5, "JUAN PEREZ", 1, "ANA RUIZ", "Si", "Hombre", 30, " 36.5", 1, "NINGUNA", "PERIODO DEL : " & MC_Hoy & "    AL : " & MC_Hoy},
                                  Reporte("CveVisitante, NomVisitante, Gafete, NomVisitado, HoraEntrada, HoraSalida, NumEmpresa, Ruta_Logo, NumPersonas, Desc_Motivo, Ruta_Foto")(0).ItemArray)
    End Sub

    <Test>
    Public Sub IngresosPorEmpresa_FiltraPeriodoYCategoria()
        Recep("INSERT INTO Visitantes (CveVisitante, NomVisitante, Empresa, Status, CategVisitante) VALUES (6, 'PEDRO SOTO', 'FLETES', 'A', 3)")
        ' Visits today for visitors 5 and 6 and one a year back for 5. The period caption shows
        ' the default start at January 1 of this year, so the old visit drops out.
        Recep("INSERT INTO Visita (CveVisitante, CveVisitado, FechaEntrada, HoraEntrada) VALUES (5, 1, ?, '08:00'), (6, 1, ?, '08:10'), (5, 1, ?, '08:20')", Today, Today, Today.AddYears(-1))
        ' Category index 0 keeps visitor 5 (category 1) and drops visitor 6 (category 3), leaving
        ' one row.
        Consulta(Of ConContTranspProv)("BtnConIngresos", Sub(P) P.ComCateg.SelectedIndex = 0)
        Assert.AreEqual("INGRESOS POR PERIODO Y EMPRESA", MC_Visor)
        Assert.AreEqual(1, MN_Filas)
        CollectionAssert.AreEqual({MC_Hoy, "08:00", "JUAN PEREZ", "ACME", 1, "A", "ANA RUIZ", "RECEPCION", "Ingresos por Periodo y Empresa", "PERIODO DEL : 01/01/" & Year(Today) & "    AL : " & MC_Hoy},
                                  Reporte("FechaEntrada, HoraEntrada, NomVisitante, Empresa, CategVisitante, Id_Usuario, NomVisitado, NomArea, Desc_Motivo, NomEmpresa")(0).ItemArray)
    End Sub

    <Test>
    Public Sub NotificacionPorDepartamento_OrdenaPorArea()
        Recep("INSERT INTO Area (CveArea, NumEmpresa, NomArea, CveColorZona) VALUES (2, 1, 'COMPRAS', 0)")
        Recep("INSERT INTO Visitados (CveVisitado, NomVisitado, CveArea, Status) VALUES (2, 'EVA LARA', 2, 'A')")
        ' One visit for each area today, with the RECEPCION visit earlier in the day.
        Recep("INSERT INTO Visita (CveVisitante, CveVisitado, FechaEntrada, HoraEntrada) VALUES (5, 1, ?, '08:00'), (5, 2, ?, '09:00')", Today, Today)
        Consulta(Of ConContTranspProv)("BtnConNotifica")
        Assert.AreEqual("NOTIFICACIÓN DIARIA POR DEPARTAMENTO", MC_Visor)
        Dim R_Filas As DataRowCollection = Reporte("NomArea, Desc_Motivo")
        ' COMPRAS comes first although its visit was at 09:00, so the rows follow the area name,
        ' not the entry time.
        CollectionAssert.AreEqual({"COMPRAS", "Notificación Diaria por Departamento"}, R_Filas(0).ItemArray)
        Assert.AreEqual("RECEPCION", R_Filas(1)(0))
    End Sub

    <Test>
    Public Sub EquiposAdentro_SoloLosQueNoHanSalido()
        Recep("INSERT INTO Equipos (CveEquipo, CveEntrada, Descripción, NumSerie, NumEmpresa, FecEntrada, HoraEntrada) VALUES ('000001', 5, 'LAPTOP', 'SN1', 1, ?, '08:00')", Today.AddDays(-10))
        ' Both items entered ten days ago, and the second left a day later; only the one with no
        ' exit is expected.
        Recep("INSERT INTO Equipos (CveEquipo, CveEntrada, CveSalida, Descripción, NumSerie, NumEmpresa, FecEntrada, HoraEntrada, FecSalida, HoraSalida) VALUES ('000002', 5, 5, 'PROYECTOR', 'SN2', 1, ?, '08:00', ?, '10:00')", Today.AddDays(-10), Today.AddDays(-9))
        Consulta(Of ConEquipoVtes)("BtnConEquipos", Sub(P) P.OptEqposAdentro.Checked = True)
        Assert.AreEqual("EQUIPOS / HERRAMIENTAS INGRESADOS POR LOS VISITANTES", MC_Visor)
        Assert.AreEqual(1, MN_Filas)
        ' FechaSalida is DBNull because the remaining item has no exit.
        CollectionAssert.AreEqual({5, "08:00", "JUAN PEREZ", 1, "MI EMPRESA", "LAPTOP", "SN1", "000001", "SOLO LOS QUE ESTAN DENTRO", DBNull.Value},
                                  Reporte("CveVisitante, HoraEntrada, NomVisitante, NumEmpresa, NomEmpresa, Empresa, Asunto, NumSSocial, Desc_Motivo, FechaSalida")(0).ItemArray)
    End Sub

    <Test>
    Public Sub FichaDelVisitante_PorSuClave()
        GB_ManejaFoto = True
        ' The photo sits at the visitor key padded to six digits; the report gives it under
        ' GC_RutaAplica with backslashes.
        Foto("Imagen/IDs/000005.JPG")
        Consulta(Of ConFichaVisitante)("BtnConFicha", Sub(P)
                                                         ' Key 99 belongs to no visitor, which raises the
                                                         ' single message checked below; key 5 then loads the
                                                         ' record.
                                                         P.TxtVisitante.Text = "99"
                                                         Tecla(P.TxtVisitante, Keys.Enter)
                                                         P.TxtVisitante.Text = "5"
                                                         Tecla(P.TxtVisitante, Keys.Enter)
                                                     End Sub)
        CollectionAssert.AreEqual({"VISITANTE NO REGISTRADO, REVISE..."}, Mensajes)
        Assert.AreEqual("FICHA DEL VISITANTE", MC_Visor)
        CollectionAssert.AreEqual({5, "JUAN PEREZ", "ACME", "A", "ANA RUIZ", MC_Hoy, 1, GC_RutaAplica & "\Imagen\IDs\000005.JPG"},
                                  Reporte("CveVisitante, NomVisitante, Empresa, Id_Usuario, NomVisitado, FecUltVisita, NumPersonas, Ruta_Foto")(0).ItemArray)
    End Sub

    <Test>
    Public Sub FichaDelVisitante_ElegidoEnLaListaPorCualquierParteDelNombre()
        ' Both new names contain LOPEZ, and ADRIANA LOPEZ also contains ANA.
        Recep("INSERT INTO Visitantes (CveVisitante, NomVisitante, Empresa, Status, CveVisitado) VALUES (6, 'ADRIANA LOPEZ', 'ACME', 'A', 1), (7, 'ANA LOPEZ', 'ACME', 'A', 1)")
        Consulta(Of ConFichaVisitante)("BtnConFicha", Sub(P)
                                                         Evento(P.DGrdVtes, "OnDoubleClick", EventArgs.Empty)
                                                         ' With any-part matching, LOPEZ lists both visitors;
                                                         ' row 1 is ANA LOPEZ, key 7, as the assertion shows.
                                                         P.ChkCualquierParte.Checked = True
                                                         P.TxtVisitante.Text = "LOPEZ"
                                                         P.DGrdVtes.CurrentCell = P.DGrdVtes.Rows(1).Cells(0)
                                                         Evento(P.DGrdVtes, "OnDoubleClick", EventArgs.Empty)
                                                     End Sub)
        CollectionAssert.AreEqual({7, "ANA LOPEZ"}, Reporte("CveVisitante, NomVisitante")(0).ItemArray)
    End Sub

    ' Report 11 with a logo per company (C_Parametro3 1): a company without its .bmp gets the main logo.
    <Test>
    Public Sub LogoPorEmpresa_LaEmpresaSinLogoLlevaElPrincipal()
        GB_VariasEmpr = True
        Recep("INSERT INTO Empresas_Visitados (NumEmpresa, NomEmpresa, Status) VALUES (2, 'OTRA', 'A')")
        ' Company 2 is created without a logo file, and each company gets one item.
        Recep("INSERT INTO Equipos (CveEquipo, CveEntrada, Descripción, NumSerie, NumEmpresa, FecEntrada, HoraEntrada) VALUES ('000001', 5, 'LAPTOP', 'SN1', 1, ?, '08:00'), ('000002', 5, 'PROYECTOR', 'SN2', 2, ?, '09:00')", Today, Today)
        Dim C_Logo As String = Foto("1.bmp")
        GN_NumRep = 11
        Prepara_Datos_Y_Reporte("SELECT Equipos.CveEntrada,Equipos.FecEntrada,Equipos.HoraEntrada,Equipos.FecSalida,Equipos.HoraSalida,Visitantes.NomVisitante,Equipos.NumEmpresa," &
                                "Empresas_Visitados.NomEmpresa,Equipos.Descripción,Equipos.NumSerie,Equipos.CveEquipo FROM (Equipos INNER JOIN Visitantes ON Equipos.CveEntrada = Visitantes.CveVisitante) " &
                                "INNER JOIN Empresas_Visitados ON Equipos.NumEmpresa = Empresas_Visitados.NumEmpresa ORDER BY Equipos.NumEmpresa", "", "", "1")
        ' The logo file is removed after the report is built, so it does not linger into later
        ' tests.
        File.Delete(C_Logo)
        ' Rows follow NumEmpresa: company 1 keeps its own logo and company 2 falls back to
        ' Empr_Pri.bmp.
        CollectionAssert.AreEqual({GC_RutaAplica & "\1.bmp", GC_RutaAplica & "\Imagen\Varias\Empr_Pri.bmp"}, Reporte("Ruta_Logo").Cast(Of DataRow).Select(Function(R) R(0)))
    End Sub

    <Test>
    Public Sub PantallasDeReporte_ConFechasMesPrimero_AbrenEnHoy()
        ' The culture is switched to month-first and restored in Finally, even when an assertion
        ' fails.
        Dim C_Cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Try
            For Each F As Form In New Form() {New ConCovid, New ConContTranspProv, New ConEquipoVtes}
                F.Show()
                ' The end-date picker must open on today under a month-first culture; the form
                ' name labels any failure.
                Assert.AreEqual(Today, Ctl(F, "DTP_Fin").Value, F.Name)
                F.Dispose()
            Next
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = C_Cultura
        End Try
    End Sub

    <Test>
    Public Sub FechaFinalAnteriorALaInicial_SeRechazaSinAbrirElVisor()
        For Each F As Form In New Form() {New ConCitas, New ConCovid, New ConContTranspProv, New ConEquipoVtes}
            F.Show()
            Ctl(F, "DTP_Ini").Value = Today
            Ctl(F, "DTP_Fin").Value = Today.AddDays(-1)
            ' End date is one day before the start date.
            Ctl(F, "BtnContinuar").PerformClick()
            F.Dispose()
        Next
        ' One rejection message for each of the four screens.
        CollectionAssert.AreEqual(Enumerable.Repeat("FECHA FINAL DEL PERIODO NO PUEDE SER MENOR A LA INICIAL, REVISE...", 4), Mensajes)
        ' The viewer hook never ran, so no screen got past the date check.
        Assert.AreEqual("", MC_Visor)
    End Sub
End Class

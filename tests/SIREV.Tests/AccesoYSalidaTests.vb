''' <summary>
''' Drives the login window and the main window's exit through their controls, against fresh
''' databases, and checks the messages, open forms, globals and rows each path leaves. Before every
''' test Prepara seeds two users: ANA, level 1 with password CLAVE1, and BETO, level 2. Entra builds
''' the login state and Sale builds the exit state that each group of tests then inspects.
''' </summary>
<TestFixture>
Public Class AccesoYSalidaTests
    <SetUp>
    Public Sub Prepara()
        Vigila()
        BasesNuevas()
        Actualiza_Tabla("INSERT INTO Usuarios (Id_Usuario, Cve_PassWord, Nivel_Acceso) VALUES (?, ?, ?)", GC_ConexRecep, "ANA", "CLAVE1", 1)
        Actualiza_Tabla("INSERT INTO Usuarios (Id_Usuario, Cve_PassWord, Nivel_Acceso) VALUES (?, ?, ?)", GC_ConexRecep, "BETO", "X", 2)
    End Sub

    ' The login window is created but not shown: the user and password come behind the licence gate.
    Private Function Entra(ByVal C_Usuario As String, ByVal C_Pass As String) As Sirev_Ini
        Dim F_Ini As New Sirev_Ini
        F_Ini.TxtUsuario.Text = C_Usuario
        F_Ini.TxtPass.Text = C_Pass
        ' Enter in the password box is what submits the login. The form is returned undisposed, so
        ' the caller's Using block owns it.
        Tecla(F_Ini.TxtPass, Keys.Enter)
        Return F_Ini
    End Function

    ''' <summary>
    ''' Each case stops at a different check: empty user, unknown user, BETO's level 2, then ANA's
    ''' wrong password. Each expects exactly that one message and no main window.
    ''' </summary>
    <TestCase("", "X", "PROPORCIONE LA IDENTIFICACION DEL USUARIO")>
    <TestCase("NADIE", "X", "USUARIO NO REGISTRADO, REVISE...")>
    <TestCase("BETO", "X", "NO ESTA PERMITIDO EL ACCESO A ESTE USUARIO, REVISE...")>
    <TestCase("ANA", "MAL", "CONTRASEÑA INCORRECTA")>
    Public Sub Login_Rechazado(ByVal C_Usuario As String, ByVal C_Pass As String, ByVal C_Mensaje As String)
        Using F_Ini As Sirev_Ini = Entra(C_Usuario, C_Pass)
            CollectionAssert.AreEqual({C_Mensaje}, Mensajes)
            Assert.IsFalse(Application.OpenForms.OfType(Of Sirev_Pri).Any())
        End Using
    End Sub

    <Test>
    Public Sub Login_Correcto_AbreLaVentanaPrincipal()
        ' The stored password is CLAVE1, so this lowercase entry shows the login accepts the
        ' password whatever its case.
        Using F_Ini As Sirev_Ini = Entra("ANA", "clave1")
            Dim F_Pri As Sirev_Pri = Application.OpenForms.OfType(Of Sirev_Pri).Single()
            StringAssert.Contains("ANA", F_Pri.Text)
            Assert.AreEqual(1, GN_NivelAcceso)
            ' The logged-in user's name is expected in PassSuper of the local database's
            ' Parámetros row.
            Assert.AreEqual("ANA", Lee_Registros("SELECT PassSuper FROM Parámetros", GC_ConexLocal)(0))
            ' The login opened this main window, not the test, so the test disposes of it by hand.
            F_Pri.Dispose()
        End Using
    End Sub

    ' An open visit holding badge 5, then Exit from the main window with the given Sirev_Salir button.
    Private Function Sale(ByVal C_Boton As String) As Sirev_Pri
        Actualiza_Tabla("UPDATE Gafetes SET Status='U', CveVisitante=1 WHERE NumGafete=5", GC_ConexRecep)
        Actualiza_Tabla("INSERT INTO Visita (CveVisitante, CveVisitado, FechaEntrada, HoraEntrada, PtoEntrada, Gafete) VALUES (1, 1, ?, '09:00', 1, 5)", GC_ConexRecep, Today)
        GN_PtoEntrada = 3
        Dim F_Pri As New Sirev_Pri
        F_Pri.Show()
        ' The handler is registered before the click that opens Sirev_Salir, so it is waiting when
        ' that window appears.
        AlAbrir("Sirev_Salir", Sub(F) CType(F.Controls(C_Boton), Button).PerformClick())
        F_Pri.BtnSalir.PerformClick()
        Return F_Pri
    End Function

    <Test>
    Public Sub Salir_ConCorte_CierraLasVisitasYLiberaGafetes()
        Using F_Pri As Sirev_Pri = Sale("BtnCorte")
            Assert.IsFalse(F_Pri.Visible)
            Dim L_Visita = Lee_Registros("SELECT FechaSalida, PtoSalida FROM Visita", GC_ConexRecep)
            ' Corte stamps the open visit with today's date and exit point 3, set above. It also
            ' moves badge 5 from status U to D.
            Assert.AreEqual(Today, L_Visita(0))
            Assert.AreEqual(3, L_Visita(1))
            Assert.AreEqual("D", Lee_Registros("SELECT Status FROM Gafetes WHERE NumGafete=5", GC_ConexRecep)(0))
        End Using
    End Sub

    <Test>
    Public Sub Salir_Regresa_ONoCorte_DejanLaVisitaAbierta()
        ' Regresa keeps the main window visible, while the Sirev_Salir button hides it and leaves
        ' the visit's exit date null.
        Using F_Pri As Sirev_Pri = Sale("BtnRegresa")
            Assert.IsTrue(F_Pri.Visible)
        End Using
        Using F_Pri As Sirev_Pri = Sale("BtnSalir")
            Assert.IsFalse(F_Pri.Visible)
            Assert.IsTrue(IsDBNull(Lee_Registros("SELECT FechaSalida FROM Visita", GC_ConexRecep)(0)))
        End Using
    End Sub
End Class

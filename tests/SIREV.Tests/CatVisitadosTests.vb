''' <summary>
''' Drives the catalogue of visited people. The list window CatVisitados01 opens the edit window
''' CatVisitados02 on Agrega or Modif, and each test fills that window from an AlAbrir handler
''' registered before the click. Results are read back from the Visitados table and from the list's
''' grid. Prepara fixes the globals that shape the edit window and seeds ANA LOPEZ with key 7 in
''' area 2.
''' </summary>
<TestFixture>
Public Class CatVisitadosTests

    ' The seed has company 1 with area 1 RECEPCION; this adds area 2 SISTEMAS and ANA LOPEZ, key 7.
    <SetUp>
    Public Sub Prepara()
        Vigila()
        BasesNuevas()
        GB_AsistEmpleados = True
        GB_ManejaFoto = False
        GB_VariasEmpr = False
        GC_TitUbic = "Piso:"
        Actualiza_Tabla("INSERT INTO Area (CveArea, NumEmpresa, NomArea, Piso, CveColorZona) VALUES (?, ?, ?, ?, ?)", GC_ConexRecep, 2, 1, "SISTEMAS", "3", 0)
        Actualiza_Tabla("INSERT INTO Visitados (CveVisitado, NomVisitado, CveArea, Extensión, Ext_Asistente, Status, Nomina, Categoria, Turno, N_Accion) " &
                        "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", GC_ConexRecep, 7, "ANA LOPEZ", 2, 120, 0, "A", "555", 1, 5, 2)
    End Sub

    ''' <summary>
    ''' The row is looked up by name because the key a new row gets is itself under test. Item(0) to
    ''' Item(5) follow the column order of the SELECT.
    ''' </summary>
    Private Function Visitado(ByVal C_Nombre As String) As LectorRegistros
        Return Lee_Registros("SELECT CveVisitado, CveArea, Extensión, Status, Nomina, N_Accion FROM Visitados WHERE NomVisitado=?", GC_ConexRecep, C_Nombre)
    End Function

    <Test>
    Public Sub Alta_EscribeLaSiguienteClaveConElDepartamentoElegido()
        Using F As New CatVisitados01
            F.Show()
            AlAbrir("CatVisitados02", Sub(V As CatVisitados02)
                                          V.TxtNombre.Text = "JUAN PEREZ"
                                          ' Index 1 is written as CveArea 2 in the new row. In the
                                          ' modification test, index 0 is written as area 1.
                                          V.ComArea.SelectedIndex = 1
                                          V.TxtExtension.Text = "345"
                                          V.BtnAceptar.PerformClick()
                                      End Sub)
            F.BtnAgrega.PerformClick()

            Dim L_Fila As LectorRegistros = Visitado("JUAN PEREZ")
            ' The highest key on file is 7, so the new row is expected to get 8. Status A is
            ' expected even though the test picks none.
            Assert.AreEqual({8, 2, 345, "A"}, {L_Fila.Item(0), L_Fila.Item(1), L_Fila.Item(2), L_Fila.Item(3)})
            ' After the save the grid is expected to list both names, in this order.
            Assert.AreEqual({"ANA LOPEZ", "JUAN PEREZ"}, F.DGrdVisitados.Rows.Cast(Of DataGridViewRow).Select(Function(R) R.Cells("Nombre").Value).ToArray())
        End Using
    End Sub

    <Test>
    Public Sub Alta_NombreRepetido_SeRechazaSinEscribir()
        Using F As New CatVisitados01
            F.Show()
            AlAbrir("CatVisitados02", Sub(V As CatVisitados02)
                                          V.TxtNombre.Text = "ANA LOPEZ"
                                          V.ComArea.SelectedIndex = 0
                                          ' The clicks are posted to the window's own loop, so
                                          ' they run after the handler returns. Aceptar is refused
                                          ' for the repeated name and leaves the window open, so
                                          ' Cancelar is what closes it.
                                          V.BeginInvoke(Sub()
                                                            V.BtnAceptar.PerformClick()
                                                            V.BtnCancelar.PerformClick()
                                                        End Sub)
                                      End Sub)
            F.BtnAgrega.PerformClick()

            CollectionAssert.AreEqual({"VISITADO YA REGISTRADO, REVISE..."}, Mensajes)
            ' Only the seeded row remains, in the table and in the grid.
            Assert.AreEqual(1, Lee_Registros("SELECT COUNT(*) FROM Visitados", GC_ConexRecep).Item(0))
            Assert.AreEqual(1, F.DGrdVisitados.Rows.Count)
        End Using
    End Sub

    <Test>
    Public Sub Alta_FotoDeLaCamaraAunIncompleta_SeMuestraAlTerminarla()
        GB_ManejaFoto = True
        Dim C_Foto As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Camara", "IMG_0001.Jpg")
        ' The camera has written only the first bytes of the picture.
        File.WriteAllBytes(C_Foto, {&HFF, &HD8, &HFF})
        Dim B_Vista As Boolean
        Using F As New CatVisitados01
            F.Show()
            AlAbrir("CatVisitados02", Sub(V As CatVisitados02)
                                          ' Waits 1.5 seconds while only the truncated file
                                          ' exists, then calls Foto on the same path. The
                                          ' delete-photo button becoming visible is taken as the
                                          ' picture having been shown.
                                          Dim D_Ticks As Date = Now.AddSeconds(1.5)
                                          Espera(Function() Now > D_Ticks)
                                          Foto(C_Foto)
                                          Espera(Function() V.BtnEliminaFoto.Visible)
                                          B_Vista = V.BtnEliminaFoto.Visible
                                          V.BtnCancelar.PerformClick()
                                      End Sub)
            F.BtnAgrega.PerformClick()
        End Using
        ' The file is deleted before the assertion, so a failing check does not leave it behind
        ' for the next test.
        File.Delete(C_Foto)
        Assert.IsTrue(B_Vista)
    End Sub

    <Test>
    Public Sub Modificacion_MuestraLosDatosYConservaLaClave()
        Dim A_Leidos() As Object = Nothing
        Using F As New CatVisitados01
            F.Show()
            AlAbrir("CatVisitados02", Sub(V As CatVisitados02)
                                          ' These are read before any change: area index 1 for key
                                          ' 2, floor 3 taken from that area, status A shown as
                                          ' ACTIVO, and N_Accion 2 shown as REVISAR MOCHILA.
                                          A_Leidos = {V.TxtClave.Text, V.ComArea.SelectedIndex, V.TxtPiso.Text, V.TxtExtension.Text, V.ComStat.Text, V.TxtFolEmp.Text, V.ComAviso.Text}
                                          V.TxtNombre.Text = "ANA LOPEZ RUIZ"
                                          V.ComArea.SelectedIndex = 0
                                          V.ComStat.SelectedIndex = 1
                                          V.ComAviso.SelectedIndex = 1
                                          V.BtnAceptar.PerformClick()
                                      End Sub)
            F.BtnModif.PerformClick()

            Assert.AreEqual({"7", 1, "3", "120", "ACTIVO", "555", "REVISAR MOCHILA"}, A_Leidos)
            Dim L_Fila As LectorRegistros = Visitado("ANA LOPEZ RUIZ")
            ' Key 7 is kept. ComStat index 1 writes status B, ComAviso index 1 writes N_Accion 1,
            ' and area index 0 writes area 1.
            Assert.AreEqual({7, 1, 120, "B", "555", 1}, {L_Fila.Item(0), L_Fila.Item(1), L_Fila.Item(2), L_Fila.Item(3), L_Fila.Item(4), L_Fila.Item(5)})
            ' Status B is listed in the grid as INACTIVO.
            Assert.AreEqual({"ANA LOPEZ RUIZ", "INACTIVO"}, {F.DGrdVisitados.Rows(0).Cells("Nombre").Value, F.DGrdVisitados.Rows(0).Cells("Estado").Value})
        End Using
    End Sub
End Class

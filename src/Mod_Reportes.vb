''' <summary>
''' Fills the local VisitaRep table with the rows of one report and then opens the Sirev_Visor form
''' modally. Prepara_Datos_Y_Reporte empties VisitaRep and reads C_SqlSeleccion from GC_ConexRecep
''' through the shared reader GL_LectorGral1. For each row it builds an INSERT whose columns depend
''' on the global GN_NumRep, and runs it on GC_ConexLocal. The caller must set GN_NumRep first, and
''' must write C_SqlSeleccion so that its column order matches the indexes that report's branch
''' reads. Texto_Sql prepares every text value that is placed inside a quoted SQL literal.
''' </summary>
Module Mod_Reportes

    ''' <summary>
    ''' C_Parametro1 goes to Desc_Motivo in reports 8, 11, 12, 13, 14, 15, 17 and 20, to RazonSocial
    ''' in 13 and 14, and to Ruta_Foto in 16. C_Parametro2 picks the photo and document mode and
    ''' fills NumPersonas in 8 and 15, fills NomEmpresa in 13 and 14, and fills Empresa in 17. A
    ''' C_Parametro3 value of 1 turns on per-company logos in 8, 11 and 15.
    ''' </summary>
    Public Sub Prepara_Datos_Y_Reporte(ByVal C_SqlSeleccion As String, ByVal C_Parametro1 As String, ByVal C_Parametro2 As String, ByVal C_Parametro3 As String)

        Dim C_SqlInsert As String = ""
        ' Reports 8, 15 and 11 may replace this path with a company logo, row by row; a row whose
        ' company has no .bmp gets this one.
        Dim C_RutaLogo As String = GC_RutaAplica & "\Imagen\Varias\Empr_Pri.bmp"
        ' Stays a single space in report 1 unless the web-key conditions hold.
        Dim C_Titulo As String = " "
        Dim C_Asunto As String = " "
        ' The photo and document paths keep this single space in reports 8 and 15 when
        ' C_Parametro2 is not 1 to 3, and in 9 and 10 when both GB_ManejaFoto and GB_ManejaCred
        ' are off.
        Dim C_ArchivoFoto As String = " "
        Dim C_ArchivoDocumento As String = " "
        ' Sentinel for report 5. It differs from any real one-letter status, so the first row
        ' always counts as a change of status.
        Dim C_CasilleroAnt As String = "ZZZ"
        ' Report 5 treats 0 as "no run open yet". This is why the first row writes nothing when it
        ' changes status.
        Dim N_GafeteAnt As Integer = 0
        Dim N_CasilleroIni As Integer = 0
        Dim N_GafetesSeguidos As Integer = 0
        ' Gates the INSERT at the end of each row. Only report 5 turns it off, so every other
        ' report writes one row per row read, while report 5 writes only when a run closes.
        Dim B_Pasalo As Boolean = True
        Dim N_Fotos As Byte
        ' Each C_CamposN / C_ValoresN pair either adds an optional column name and its value to an
        ' INSERT, or adds nothing when the source column is DBNull.
        Dim C_Campos1, C_Valores1, C_Campos2, C_Valores2, C_Campos3, C_Valores3 As String
        ' Stays 0 unless GB_Contratistas is on, and is written to CategVisitante in reports 8 and
        ' 15.
        Dim N_TipoDedo As Byte = 0

        ' Clears the previous run's rows. It must come before the loop, or old report rows would
        ' mix with the new ones.
        Actualiza_Tabla("DELETE FROM VisitaRep", GC_ConexLocal)

        ' Reads on the reception connection and writes on the local one, so the reader can stay
        ' open while each INSERT runs.
        GL_LectorGral1 = Lee_Registros(C_SqlSeleccion, GC_ConexRecep)
        Dim C_Comentario, C_TitComentario As String
        If GL_LectorGral1.HasRows Then
            Do While GL_LectorGral1.Read
                ' GN_NumRep does not change during the loop, so every row takes the same branch.
                ' Column names in VisitaRep are used as generic slots, and their content often
                ' does not match their name.
                Select Case GN_NumRep
                    Case 1
                        ' All three conditions are global and the same on every row. When they
                        ' hold, the title and subject are rebuilt for each row; otherwise both
                        ' stay a single space.
                        If GN_NivelAcceso > 1 And GB_ManejaCitas And GC_ClteWeb <> "" Then
                            C_Titulo = "CLAVE WEB"
                            ' Column 0 is padded to three digits before the lookup, for example 7
                            ' becomes "007".
                            C_Asunto = GC_ClteWeb & "-" & Empresa_Web(Format(GL_LectorGral1(0), "000"), True)
                        End If
                        C_SqlInsert = "INSERT INTO VisitaRep ( CveVisitante, NomEmpresa, Asunto, NomArea, Ruta_Logo ) VALUES( " _
                            & GL_LectorGral1(0) & ", '" & Texto_Sql(GL_LectorGral1(1)) & "', '" & C_Titulo & "', '" & Texto_Sql(C_Asunto) & "','" & Texto_Sql(C_RutaLogo) & "' )"
                    Case 2
                        ' The uppercased GC_TitUbic is stored in the HoraEntrada slot. Reports 2
                        ' and 3 do the same.
                        C_SqlInsert = "INSERT INTO VisitaRep ( CveVisitante, NomEmpresa, NomArea, Id_Usuario, HoraEntrada, Ruta_Logo ) VALUES( " _
                            & GL_LectorGral1(0) & ", '" & Texto_Sql(GL_LectorGral1(1)) & "', '" & Texto_Sql(GL_LectorGral1(2)) & "', '" & Texto_Sql(GL_LectorGral1(3)) & "', '" _
                            & Texto_Sql(UCase(GC_TitUbic)) & "','" & Texto_Sql(C_RutaLogo) & "' )"
                    Case 3
                        C_SqlInsert = "INSERT INTO VisitaRep ( CveVisitante, NomVisitado, NomEmpresa, NomArea, Id_Usuario, NumSSocial, Ruta_Logo, HoraEntrada ) VALUES( " _
                            & GL_LectorGral1(0) & ", '" & Texto_Sql(GL_LectorGral1(1)) & "', '" & Texto_Sql(GL_LectorGral1(2)) & "', '" & Texto_Sql(GL_LectorGral1(3)) & "', '" _
                            & Texto_Sql(GL_LectorGral1(4)) & "','" & Texto_Sql(GL_LectorGral1(5)) & "','" & Texto_Sql(C_RutaLogo) & "','" & Texto_Sql(UCase(GC_TitUbic)) & "' )"
                    Case 4
                        C_SqlInsert = "INSERT INTO VisitaRep ( CveVisitante, NomVisitante, Empresa, Id_Usuario, Ruta_Logo ) VALUES( " _
                            & GL_LectorGral1(0) & ", '" & Texto_Sql(GL_LectorGral1(1)) & "', '" & Texto_Sql(GL_LectorGral1(2)) & "', '" & Texto_Sql(GL_LectorGral1(3)) & "', '" _
                            & Texto_Sql(C_RutaLogo) & "' )"
                    Case 5
                        ' Report 5 compresses consecutive numbers that share a status into one row
                        ' each. Example: rows (1,D),(2,D),(3,D),(5,D),(6,U). The gap at 5 writes a
                        ' run D from 1 to 3 with count 3. The change to U writes a run D from 5 to
                        ' 5 with count 1. The flush after the loop writes a run U from 6 to 6.
                        B_Pasalo = False

                        ' Column 1 is the status, where "D" labels the run DISPONIBLES and
                        ' anything else EN USO. Column 0 is the number, and the rows must arrive
                        ' sorted by status and then number for runs to form.
                        If GL_LectorGral1(1) <> C_CasilleroAnt Then
                            If N_GafeteAnt > 0 Then
                                ' Run rows use Asunto for the status label, CveVisitante for the
                                ' first number, NumEmpresa for the last number and Gafete for the
                                ' count.
                                C_SqlInsert = "INSERT INTO VisitaRep (Asunto,CveVisitante,NumEmpresa,Gafete,Id_Usuario,Ruta_Logo) VALUES ('" _
                                    & IIf(C_CasilleroAnt = "D", "DISPONIBLES", "EN USO") & "'," & N_CasilleroIni & "," & N_GafeteAnt & "," & N_GafetesSeguidos _
                                    & ",'" & IIf(GB_UsaGafetes, "Gafetes", "Casilleros") & "', '" & Texto_Sql(C_RutaLogo) & "')"
                                B_Pasalo = True
                            End If
                            ' Opens a new run at the current number, with a count of 1.
                            N_GafetesSeguidos = 1
                            N_CasilleroIni = GL_LectorGral1(0)
                        Else
                            ' Same status, but a gap in numbering closes the current run and opens
                            ' a new one here.
                            If GL_LectorGral1(0) <> N_GafeteAnt + 1 Then
                                C_SqlInsert = "INSERT INTO VisitaRep (Asunto,CveVisitante,NumEmpresa,Gafete,Id_Usuario,Ruta_Logo) VALUES ('" _
                                    & IIf(C_CasilleroAnt = "D", "DISPONIBLES", "EN USO") & "'," & N_CasilleroIni & "," & N_GafeteAnt & "," & N_GafetesSeguidos _
                                    & ",'" & IIf(GB_UsaGafetes, "Gafetes", "Casilleros") & "', '" & Texto_Sql(C_RutaLogo) & "')"
                                B_Pasalo = True
                                N_GafetesSeguidos = 1
                                N_CasilleroIni = GL_LectorGral1(0)
                            Else
                                N_GafetesSeguidos = N_GafetesSeguidos + 1
                            End If
                        End If
                        ' Both values must be saved after the comparisons above, because the next
                        ' row compares against them.
                        C_CasilleroAnt = GL_LectorGral1(1)
                        N_GafeteAnt = GL_LectorGral1(0)
                    Case 6
                        ' CveVisitante is fixed at 1, and the logo is always the default image,
                        ' even when C_RutaLogo holds something else.
                        C_SqlInsert = "INSERT INTO VisitaRep ( CveVisitante, Asunto, NomArea, Ruta_Logo ) VALUES( 1, '" _
                            & Texto_Sql(GL_LectorGral1(0)) & "', '" & Texto_Sql(GL_LectorGral1(1)) & "', '" & Texto_Sql(GC_RutaAplica) & "\Imagen\Varias\Empr_Pri.bmp' )"
                    Case 7
                        C_SqlInsert = "INSERT INTO VisitaRep ( CveVisitante, Id_Usuario, NomArea, Asunto, Ruta_Logo ) VALUES( 1, '" _
                            & Texto_Sql(GL_LectorGral1(0)) & "', '" & Texto_Sql(GL_LectorGral1(1)) & "', '" & Texto_Sql(GL_LectorGral1(2)) & "', '" & Texto_Sql(C_RutaLogo) & "' )"
                    Case 8, 15
                        ' Once this branch runs, C_RutaLogo keeps the last row's choice. The
                        ' branch runs again on every row, so each row gets its own company's logo.
                        If GB_VariasEmpr And Val(C_Parametro3) = 1 Then
                            ' Column 18 is the company number, and the logo file is looked up as
                            ' that number plus ".bmp" in the application folder.
                            If Trim(Dir(GC_RutaAplica & "\" & Trim(Str(GL_LectorGral1(18))) & ".bmp")) <> "" Then
                                C_RutaLogo = GC_RutaAplica & "\" & Trim(Str(GL_LectorGral1(18))) & ".bmp"
                            Else
                                C_RutaLogo = GC_RutaAplica & "\Imagen\Varias\Empr_Pri.bmp"
                            End If
                        End If

                        ' C_Parametro2 modes: 1 means photo only, so the document is blank. 2
                        ' means document only, so the photo is blank. 3 means both.
                        If Val(C_Parametro2) = 1 Or Val(C_Parametro2) = 3 Then
                            ' Example: visitor 42 is looked up as 000042.JPG. Dir returns "" when
                            ' the file is missing, and then the placeholder image is used.
                            C_ArchivoFoto = GC_RutaAplica & "\Imagen\IDs\" & Format(GL_LectorGral1(0), "000000") & ".JPG"
                            If Trim(Dir(C_ArchivoFoto)) = "" Then
                                C_ArchivoFoto = GC_RutaAplica & "\Imagen\Varias\SinFoto.bmp"
                            End If
                        Else
                            If Val(C_Parametro2) = 2 Then
                                C_ArchivoFoto = GC_RutaAplica & "\Imagen\Varias\Blanco.jpg"
                            End If
                        End If

                        ' Values 2 and 3 both need the scanned ID document, and a missing file
                        ' falls back to the SinID image.
                        If Val(C_Parametro2) > 1 Then
                            C_ArchivoDocumento = GC_RutaAplica & "\Imagen\IDsDocum\" & Format(GL_LectorGral1(0), "000000") & ".JPG"
                            If Trim(Dir(C_ArchivoDocumento)) = "" Then
                                C_ArchivoDocumento = GC_RutaAplica & "\Imagen\Varias\SinID.bmp"
                            End If
                        Else
                            If Val(C_Parametro2) = 1 Then
                                C_ArchivoDocumento = GC_RutaAplica & "\Imagen\Varias\Blanco.jpg"
                            End If
                        End If
                        If GB_Contratistas Then
                            N_TipoDedo = GL_LectorGral1(12)
                        End If

                        ' With GB_Comentarios off, both title and comment are empty. Column 20 is
                        ' read only when the flag is on.
                        C_TitComentario = IIf(GB_Comentarios, Trim(GC_TitComentarios), "")
                        C_Comentario = IIf(GB_Comentarios, Trim(GL_LectorGral1(20)), "")
                        ' Only report 8 merges the title into the comment. Example: title "Nota"
                        ' and comment "x" become "NOTA: x". A title that already ends in ":" gets
                        ' no second colon.
                        If GB_Comentarios And GN_NumRep = 8 And Len(C_Comentario) > 0 Then
                            C_TitComentario = C_TitComentario + IIf(Right(C_TitComentario, 1) = ":", "", ":")
                            C_Comentario = UCase(C_TitComentario) + " " + C_Comentario
                        End If

                        ' Stored in NumAux1 as 1 or 0.
                        Dim N_EsGafete As Byte = IIf(GB_UsaGafetes, 1, 0)
                        Dim C_Tiempo As String = "0"
                        Dim C_Hora_Ent As String = Trim(GL_LectorGral1(3))
                        ' The stored time ends in "a. m" without the closing period. Example:
                        ' "08:15:30 a. m" keeps its first 9 characters and becomes "08:15:30 am".
                        If Right(C_Hora_Ent, 4) = "a. m" Then
                            C_Hora_Ent = Left(C_Hora_Ent, 9) & "am"
                        Else
                            If Right(C_Hora_Ent, 4) = "p. m" Then
                                C_Hora_Ent = Left(C_Hora_Ent, 9) & "pm"
                            End If
                        End If
                        Dim C_Hora_Sal As String = " "
                        ' A DBNull exit date means the visit is still open. The duration stays
                        ' "0", the exit time stays a single space, and FechaSalida is written as
                        ' Null.
                        If Not IsDBNull(GL_LectorGral1(4)) Then
                            Dim D_FecHor_Ent, D_FecHor_Sal As Date
                            ' The "." is appended so the time reads "a. m." before
                            ' Convert.ToDateTime parses it together with the date.
                            D_FecHor_Ent = Convert.ToDateTime(GL_LectorGral1(2) & " " & GL_LectorGral1(3) & ".")
                            D_FecHor_Sal = Convert.ToDateTime(GL_LectorGral1(4) & " " & GL_LectorGral1(5) & ".")
                            ' DateDiff by hour counts hour boundaries crossed, and the minute
                            ' DateDiff is the total number of minutes.
                            Dim N_Horas As Integer = DateDiff(DateInterval.Hour, D_FecHor_Ent, D_FecHor_Sal)
                            C_Tiempo = Trim(Str(N_Horas)) & "."
                            Dim N_Minutos As Integer = DateDiff(DateInterval.Minute, D_FecHor_Ent, D_FecHor_Sal)
                            ' The duration is written as hours, a dot, then the leftover minutes,
                            ' with no zero padding. Example: 08:15 to 10:40 gives 2 and 145, so
                            ' "2.25". 08:00 to 09:05 gives "1.5". A zero-minute visit gives "0.1".
                            ' A visit within one hour, such as 08:10 to 08:40, gives "0.30".
                            C_Tiempo = C_Tiempo + IIf(N_Minutos = 0, "1", IIf(N_Horas = 0, Trim(Str(N_Minutos)), Trim(Str(N_Minutos - (N_Horas * 60)))))
                            C_Hora_Sal = Trim(GL_LectorGral1(5))
                            If Right(C_Hora_Sal, 4) = "a. m" Then
                                C_Hora_Sal = Left(C_Hora_Sal, 9) & "am"
                            Else
                                If Right(C_Hora_Sal, 4) = "p. m" Then
                                    C_Hora_Sal = Left(C_Hora_Sal, 9) & "pm"
                                End If
                            End If
                        End If
                        ' Column order and value order must stay aligned: 31 names and 31 values.
                        ' Nullable columns 4, 21 and 22 become an unquoted Null instead of a
                        ' quoted empty string.
                        C_SqlInsert = "INSERT INTO VisitaRep ( CveVisitante, Asunto, FechaEntrada, HoraEntrada, FechaSalida, HoraSalida," _
                            & " PtoEntrada, PtoSalida, Id_Usuario, Gafete, NomVisitante, Empresa, CategVisitante, NumSSocial, Puesto," _
                            & " RazonSocial, NomVisitado, NomArea, NumEmpresa, NomEmpresa, NumAux1, TexAux1, TexAux2, Desc_Motivo, NumPersonas, Ruta_Logo," _
                            & " Ruta_Foto, Ruta_Cred, TexAux3, FecUltVisita, Fec_Veto ) VALUES ( " _
                            & GL_LectorGral1(0) & ", '" & Texto_Sql(GL_LectorGral1(1)) & "','" & Texto_Sql(GL_LectorGral1(2)) & "','" & Texto_Sql(C_Hora_Ent) & "'," _
                            & IIf(IsDBNull(GL_LectorGral1(4)), "Null", "'" & Texto_Sql(GL_LectorGral1(4)) & "'") & ",'" & Texto_Sql(C_Hora_Sal) & "'," _
                            & GL_LectorGral1(6) & "," & GL_LectorGral1(7) & ",'" & Texto_Sql(GL_LectorGral1(8)) & "'," & GL_LectorGral1(9) & ",'" _
                            & Texto_Sql(GL_LectorGral1(10)) & "','" & Texto_Sql(GL_LectorGral1(11)) & "'," & N_TipoDedo & ",'" & Texto_Sql(GL_LectorGral1(13)) & "','" & Texto_Sql(GL_LectorGral1(14)) & "','" _
                            & Texto_Sql(GL_LectorGral1(15)) & "','" & Texto_Sql(GL_LectorGral1(16)) & "','" & Texto_Sql(GL_LectorGral1(17)) & "'," & GL_LectorGral1(18) & ",'" _
                            & Texto_Sql(GL_LectorGral1(19)) & "'," & N_EsGafete & ",'" & Texto_Sql(C_TitComentario) & "','" & Texto_Sql(C_Comentario) & "','" & Texto_Sql(C_Parametro1) _
                            & "'," & Val(C_Parametro2) & ",'" & Texto_Sql(C_RutaLogo) & "','" & Texto_Sql(C_ArchivoFoto) & "','" & Texto_Sql(C_ArchivoDocumento) _
                            & "','" & C_Tiempo & "', " _
                            & IIf(IsDBNull(GL_LectorGral1(21)), "Null", "'" & Texto_Sql(GL_LectorGral1(21)) & "'") _
                            & ", " & IIf(IsDBNull(GL_LectorGral1(22)), "Null", "'" & Texto_Sql(GL_LectorGral1(22)) & "'") & " )"
                    Case 9
                        If GB_ManejaFoto Then
                            C_ArchivoFoto = GC_RutaAplica & "\Imagen\IDs\" & Format(GL_LectorGral1(0), "000000") & ".JPG"
                            If Trim(Dir(C_ArchivoFoto)) = "" Then
                                C_ArchivoFoto = GC_RutaAplica & "\Imagen\Varias\SinFoto.bmp"
                            End If
                        Else
                            If GB_ManejaCred Then
                                C_ArchivoFoto = GC_RutaAplica & "\Imagen\Varias\Blanco.jpg"
                            End If
                        End If
                        If GB_ManejaCred Then
                            C_ArchivoDocumento = GC_RutaAplica & "\Imagen\IDsDocum\" & Format(GL_LectorGral1(0), "000000") & ".JPG"
                            If Trim(Dir(C_ArchivoDocumento)) = "" Then
                                C_ArchivoDocumento = GC_RutaAplica & "\Imagen\Varias\SinID.bmp"
                            End If
                        Else
                            If GB_ManejaFoto Then
                                C_ArchivoDocumento = GC_RutaAplica & "\Imagen\Varias\Blanco.jpg"
                            End If
                        End If
                        ' Encodes the same modes as C_Parametro2 in reports 8 and 15: 1 is photo,
                        ' 2 is document, 3 is both and 0 is neither. The value is written to
                        ' NumPersonas.
                        N_Fotos = IIf(GB_ManejaFoto And GB_ManejaCred, 3, IIf(GB_ManejaFoto, 1, IIf(GB_ManejaCred, 2, 0)))
                        ' A DBNull column 5 means the last-visit date is left out of the INSERT
                        ' altogether, so two full statements are kept.
                        If IsDBNull(GL_LectorGral1(5)) Then
                            C_SqlInsert = "INSERT INTO VisitaRep ( CveVisitante, NomVisitante, Empresa, Id_Usuario, NomVisitado, NumPersonas, Ruta_Logo, Ruta_Foto, Ruta_Cred ) VALUES ( " _
                                & GL_LectorGral1(0) & ", '" & Texto_Sql(GL_LectorGral1(1)) & "','" & Texto_Sql(GL_LectorGral1(2)) & "','" & Texto_Sql(GL_LectorGral1(3)) & "','" & Texto_Sql(GL_LectorGral1(4)) & "'," _
                                & N_Fotos & ",'" & Texto_Sql(C_RutaLogo) & "','" & Texto_Sql(C_ArchivoFoto) & "','" & Texto_Sql(C_ArchivoDocumento) & "' )"
                        Else
                            C_SqlInsert = "INSERT INTO VisitaRep ( CveVisitante, NomVisitante, Empresa, Id_Usuario, NomVisitado, FecUltVisita, NumPersonas, Ruta_Logo, Ruta_Foto, Ruta_Cred ) VALUES ( " _
                                & GL_LectorGral1(0) & ", '" & Texto_Sql(GL_LectorGral1(1)) & "','" & Texto_Sql(GL_LectorGral1(2)) & "','" & Texto_Sql(GL_LectorGral1(3)) & "','" & Texto_Sql(GL_LectorGral1(4)) & "','" & Texto_Sql(GL_LectorGral1(5)) & "'," _
                                & N_Fotos & ",'" & Texto_Sql(C_RutaLogo) & "','" & Texto_Sql(C_ArchivoFoto) & "','" & Texto_Sql(C_ArchivoDocumento) & "' )"
                        End If
                    Case 10
                        If GB_ManejaFoto Then
                            C_ArchivoFoto = GC_RutaAplica & "\Imagen\IDs\" & Format(GL_LectorGral1(0), "000000") & ".JPG"
                            If Trim(Dir(C_ArchivoFoto)) = "" Then
                                C_ArchivoFoto = GC_RutaAplica & "\Imagen\Varias\SinFoto.bmp"
                            End If
                        Else
                            If GB_ManejaCred Then
                                C_ArchivoFoto = GC_RutaAplica & "\Imagen\Varias\Blanco.jpg"
                            End If
                        End If
                        If GB_ManejaCred Then
                            C_ArchivoDocumento = GC_RutaAplica & "\Imagen\IDsDocum\" & Format(GL_LectorGral1(0), "000000") & ".JPG"
                            If Trim(Dir(C_ArchivoDocumento)) = "" Then
                                C_ArchivoDocumento = GC_RutaAplica & "\Imagen\Varias\SinID.bmp"
                            End If
                        Else
                            If GB_ManejaFoto Then
                                C_ArchivoDocumento = GC_RutaAplica & "\Imagen\Varias\Blanco.jpg"
                            End If
                        End If
                        N_Fotos = IIf(GB_ManejaFoto And GB_ManejaCred, 3, IIf(GB_ManejaFoto, 1, IIf(GB_ManejaCred, 2, 0)))
                        ' Report 10 uses splice fragments instead of separate statements.
                        ' C_Campos1 adds FecUltVisita, and C_Valores1 carries its own leading
                        ' comma and quotes.
                        If IsDBNull(GL_LectorGral1(5)) Then
                            C_Campos1 = ""
                            C_Valores1 = ""
                        Else
                            C_Campos1 = "FecUltVisita, "
                            C_Valores1 = ",'" & Texto_Sql(GL_LectorGral1(5)) & "'"
                        End If
                        If IsDBNull(GL_LectorGral1(6)) Then
                            C_Campos2 = ""
                            C_Valores2 = ""
                        Else
                            C_Campos2 = "Fec_Veto, Desc_Motivo, "
                            ' The fragment starts and ends inside quotes. It is placed right after
                            ' the quote that opens Ruta_Logo, so "veto','motivo','" followed by
                            ' the logo path closes correctly. When it is empty, only the logo
                            ' literal remains.
                            C_Valores2 = Texto_Sql(GL_LectorGral1(6)) & "','" & Texto_Sql(GL_LectorGral1(7)) & "','"
                        End If
                        C_SqlInsert = "INSERT INTO VisitaRep ( CveVisitante, NomVisitante, Empresa, Id_Usuario, NomVisitado, " & C_Campos1 & "NumPersonas, " & C_Campos2 & "Ruta_Logo, Ruta_Foto, Ruta_Cred ) VALUES ( " _
                            & GL_LectorGral1(0) & ", '" & Texto_Sql(GL_LectorGral1(1)) & "','" & Texto_Sql(GL_LectorGral1(2)) & "','" & Texto_Sql(GL_LectorGral1(3)) & "','" & Texto_Sql(GL_LectorGral1(4)) & "'" & C_Valores1 & "," _
                            & N_Fotos & ",'" & C_Valores2 & Texto_Sql(C_RutaLogo) & "','" & Texto_Sql(C_ArchivoFoto) & "','" & Texto_Sql(C_ArchivoDocumento) & "' )"
                    Case 11
                        ' Same per-company logo rule as reports 8 and 15, but the company number
                        ' comes from column 6.
                        If GB_VariasEmpr And Val(C_Parametro3) = 1 Then
                            If Trim(Dir(GC_RutaAplica & "\" & Trim(Str(GL_LectorGral1(6))) & ".bmp")) <> "" Then
                                C_RutaLogo = GC_RutaAplica & "\" & Trim(Str(GL_LectorGral1(6))) & ".bmp"
                            Else
                                C_RutaLogo = GC_RutaAplica & "\Imagen\Varias\Empr_Pri.bmp"
                            End If
                        End If
                        If IsDBNull(GL_LectorGral1(3)) Then
                            C_Campos1 = ""
                            C_Valores1 = ""
                        Else
                            C_Campos1 = "FechaSalida, "
                            ' Ends with "','" so it can sit between the quote that opens the
                            ' HoraSalida literal and that literal's content.
                            C_Valores1 = Texto_Sql(GL_LectorGral1(3)) & "','"
                        End If
                        C_SqlInsert = "INSERT INTO VisitaRep ( CveVisitante, FechaEntrada, HoraEntrada, " & C_Campos1 & "HoraSalida, NomVisitante, NumEmpresa, NomEmpresa, Empresa, Asunto, NumSSocial, Desc_Motivo, Ruta_Logo ) VALUES ( " _
                            & GL_LectorGral1(0) & ", '" & Texto_Sql(GL_LectorGral1(1)) & "','" & Texto_Sql(GL_LectorGral1(2)) & "','" & C_Valores1 & Texto_Sql(GL_LectorGral1(4)) & "','" _
                            & Texto_Sql(GL_LectorGral1(5)) & "'," & GL_LectorGral1(6) & ",'" & Texto_Sql(GL_LectorGral1(7)) & "','" & Texto_Sql(GL_LectorGral1(8)) & "','" & Texto_Sql(GL_LectorGral1(9)) _
                            & "','" & Texto_Sql(GL_LectorGral1(10)) & "','" & Texto_Sql(C_Parametro1) & "','" & Texto_Sql(C_RutaLogo) & "' )"
                    Case 12
                        C_SqlInsert = "INSERT INTO VisitaRep ( FechaEntrada, HoraEntrada, NomVisitante, Empresa, NomVisitado, NomEmpresa, NomArea," _
                            & " Desc_Motivo, Ruta_Logo ) VALUES ( '" & Texto_Sql(GL_LectorGral1(0)) & "','" & Texto_Sql(GL_LectorGral1(1)) & "','" & Texto_Sql(GL_LectorGral1(2)) _
                            & "','" & Texto_Sql(GL_LectorGral1(3)) & "','" & Texto_Sql(GL_LectorGral1(4)) & "','" & Texto_Sql(GL_LectorGral1(5)) & "','" & Texto_Sql(GL_LectorGral1(6)) _
                            & "','" & Texto_Sql(C_Parametro1) & "','" & Texto_Sql(C_RutaLogo) & "' )"
                    Case 13, 14
                        ' Three optional columns are spliced in: exit date (2), last visit (8) and
                        ' veto date (9). C_Campos2 and C_Campos3 must stay in the same order as
                        ' C_Valores2 and C_Valores3.
                        If IsDBNull(GL_LectorGral1(2)) Then
                            C_Campos1 = ""
                            C_Valores1 = ""
                        Else
                            C_Campos1 = "FechaSalida, "
                            C_Valores1 = Texto_Sql(GL_LectorGral1(2)) & "','"
                        End If
                        If IsDBNull(GL_LectorGral1(8)) Then
                            C_Campos2 = ""
                            C_Valores2 = ""
                        Else
                            C_Campos2 = "FecUltVisita, "
                            C_Valores2 = Texto_Sql(GL_LectorGral1(8)) & "','"
                        End If
                        If IsDBNull(GL_LectorGral1(9)) Then
                            C_Campos3 = ""
                            C_Valores3 = ""
                        Else
                            C_Campos3 = "Fec_Veto, "
                            C_Valores3 = Texto_Sql(GL_LectorGral1(9)) & "','"
                        End If
                        ' C_Parametro1 fills both Desc_Motivo and RazonSocial, and C_Parametro2
                        ' fills NomEmpresa. Columns 6 and 12 are written unquoted as numbers.
                        C_SqlInsert = "INSERT INTO VisitaRep ( FechaEntrada, HoraEntrada, " & C_Campos1 & "HoraSalida, NomVisitante, Empresa, CategVisitante, Id_Usuario, " _
                            & C_Campos2 & C_Campos3 _
                            & "NomVisitado, NomArea, PtoEntrada, Desc_Motivo, Ruta_Logo, RazonSocial, NomEmpresa ) VALUES ( '" _
                            & Texto_Sql(GL_LectorGral1(0)) & "','" & Texto_Sql(GL_LectorGral1(1)) & "','" & C_Valores1 & Texto_Sql(GL_LectorGral1(3)) & "','" _
                            & Texto_Sql(GL_LectorGral1(4)) & "','" & Texto_Sql(GL_LectorGral1(5)) & "'," & GL_LectorGral1(6) & ",'" & Texto_Sql(GL_LectorGral1(7)) & "','" _
                            & C_Valores2 & C_Valores3 & Texto_Sql(GL_LectorGral1(10)) & "','" & Texto_Sql(GL_LectorGral1(11)) & "'," & GL_LectorGral1(12) _
                            & ",'" & Texto_Sql(C_Parametro1) & "','" & Texto_Sql(C_RutaLogo) & "','" & Texto_Sql(C_Parametro1) & "','" & Texto_Sql(C_Parametro2) & "' )"
                    Case 16
                        ' Booleans become "Si"/"No" text or 1/0 numbers according to their slot.
                        ' Column 6 becomes "Hombre" for "H", stays a space for " ", and becomes
                        ' "Mujer" for anything else. Str keeps a leading space on non-negative
                        ' numbers in the Ruta_Logo slot.
                        C_SqlInsert = "INSERT INTO VisitaRep ( CveVisitante, NomVisitante, Gafete, NomVisitado, HoraEntrada, FechaEntrada," _
                            & " HoraSalida, NumEmpresa, Asunto, Ruta_Logo, NumPersonas, PtoEntrada, PtoSalida, Id_Usuario, Empresa," _
                            & " NomArea, NomEmpresa, NumSSocial, Puesto, RazonSocial, CategVisitante, Desc_Motivo, Ruta_Foto ) VALUES ( " _
                            & GL_LectorGral1(0) & ", '" & Texto_Sql(GL_LectorGral1(1)) & "', " & GL_LectorGral1(2) & ", '" _
                            & Texto_Sql(GL_LectorGral1(3)) & "', '" & IIf(GL_LectorGral1(4), "Si", "No") & "', '" _
                            & Texto_Sql(GL_LectorGral1(5)) & "', '" & IIf(GL_LectorGral1(6) = " ", " ", IIf(GL_LectorGral1(6) = "H", "Hombre", "Mujer")) & "', " & GL_LectorGral1(7) & ", '" _
                            & Texto_Sql(GL_LectorGral1(8)) & "', '" & Str(GL_LectorGral1(9)) & "', " & IIf(GL_LectorGral1(10), 1, 0) & ", " _
                            & IIf(GL_LectorGral1(11), 1, 0) & ", " & IIf(GL_LectorGral1(12), 1, 0) & ", " _
                            & "'" & IIf(GL_LectorGral1(13), "Si", "No") & "', '" & IIf(GL_LectorGral1(14), "Si", "No") & "', '" _
                            & IIf(GL_LectorGral1(15), "Si", "No") & "', '" & IIf(GL_LectorGral1(16), "Si", "No") & "', '" _
                            & IIf(GL_LectorGral1(17), "Si", "No") & "', '" & IIf(GL_LectorGral1(18), "Si", "No") & "', '" _
                            & IIf(GL_LectorGral1(19), "Si", "No") & "', " & IIf(GL_LectorGral1(20), 1, 0) & ", '" _
                            & Texto_Sql(GL_LectorGral1(21)) & "', '" & Texto_Sql(C_Parametro1) & "' )"
                    Case 17
                        ' Builds a count text from columns 3 and 4, leaving out zeros. Example: 2
                        ' and 1 give "2 Y 1", 0 and 4 give "4", and 0 and 0 give an empty string.
                        Dim C_NumRegsDia As String = IIf(GL_LectorGral1(3) > 0, Trim(Str(GL_LectorGral1(3))), "")
                        C_NumRegsDia = C_NumRegsDia & IIf(GL_LectorGral1(3) > 0 And GL_LectorGral1(4) > 0, " Y ", "")
                        C_NumRegsDia = C_NumRegsDia & IIf(GL_LectorGral1(4) > 0, Trim(Str(GL_LectorGral1(4))), "")
                        C_SqlInsert = "INSERT INTO VisitaRep ( FechaEntrada, NomVisitante, NomVisitado, Asunto, NomArea," _
                            & " Empresa, Desc_Motivo, Ruta_Logo ) VALUES ( '" _
                            & Texto_Sql(GL_LectorGral1(0)) & "', '" & Texto_Sql(GL_LectorGral1(1)) & "','" & Texto_Sql(GL_LectorGral1(2)) & "','" & C_NumRegsDia & "','" _
                            & Texto_Sql(GL_LectorGral1(5)) & "','" & Texto_Sql(C_Parametro2) & "','" & Texto_Sql(C_Parametro1) & "','" & Texto_Sql(C_RutaLogo) & "' )"
                        ' Written on every row with the same value, so the global array holds the
                        ' uppercased C_Parametro2 once any row has been read.
                        GA_DatosGral(1) = UCase(C_Parametro2)
                    Case 18, 19
                        C_SqlInsert = "INSERT INTO VisitaRep (TexAux1, NomVisitado, NomArea, Asunto, Empresa, Ruta_Logo ) VALUES( '" _
                            & Texto_Sql(GL_LectorGral1(0)) & "', '" & Texto_Sql(GL_LectorGral1(1)) & "', '" & Texto_Sql(GL_LectorGral1(2)) & "', '" & Texto_Sql(GL_LectorGral1(3)) & "', '" _
                            & Texto_Sql(GL_LectorGral1(4)) & "', '" & Texto_Sql(C_RutaLogo) & "' )"
                    Case 20
                        ' Column 0 is written unquoted into PtoEntrada, and column 5 becomes
                        ' ENTRADA when true and SALIDA when false.
                        C_SqlInsert = "INSERT INTO VisitaRep ( PtoEntrada, NomArea, TexAux1, NomVisitado, FechaEntrada, TexAux3, Desc_Motivo, Ruta_Logo ) VALUES( " _
                            & GL_LectorGral1(0) & ", '" & Texto_Sql(GL_LectorGral1(1)) & "', '" & Texto_Sql(GL_LectorGral1(2)) & "','" & Texto_Sql(GL_LectorGral1(3)) & "','" _
                            & Texto_Sql(GL_LectorGral1(4)) & "','" & IIf(GL_LectorGral1(5), "ENTRADA", "SALIDA") & "', '" & Texto_Sql(C_Parametro1) & "','" & Texto_Sql(C_RutaLogo) & "' )"
                End Select
                ' For report 5 this is true only on rows that closed a run. On all other reports
                ' it stays true from its initial value.
                If B_Pasalo Then
                    Actualiza_Tabla(C_SqlInsert, GC_ConexLocal)
                End If
            Loop
            ' The last open run is never closed inside the loop, so it is written here. Because
            ' HasRows was true, at least one run exists.
            If GN_NumRep = 5 Then
                C_SqlInsert = "INSERT INTO VisitaRep (Asunto,CveVisitante,NumEmpresa,Gafete,Id_Usuario,Ruta_Logo) VALUES ('" _
                    & IIf(C_CasilleroAnt = "D", "DISPONIBLES", "EN USO") & "'," & N_CasilleroIni & "," & N_GafeteAnt & "," & N_GafetesSeguidos _
                    & ",'" & IIf(GB_UsaGafetes, "Gafetes", "Casilleros") & "', '" & Texto_Sql(C_RutaLogo) & "')"
                Actualiza_Tabla(C_SqlInsert, GC_ConexLocal)
            End If
        End If
        ' Closed whether or not rows were read, which releases the shared reader for other
        ' callers.
        GL_LectorGral1.Close()

        ' Shown only after VisitaRep is complete. ShowDialog blocks until the form closes, and
        ' then the form is disposed.
        Dim F_SirevVisor As New Sirev_Visor
        F_SirevVisor.ShowDialog()
        F_SirevVisor.Dispose()
    End Sub

    ''' <summary>
    ''' Concatenating with "" turns Nothing into an empty string. Doubling each single quote lets
    ''' the value sit inside a quoted SQL literal, so "O'Neil" becomes "O''Neil".
    ''' </summary>
    Private Function Texto_Sql(ByVal O_Valor As Object) As String
        Return (O_Valor & "").Replace("'", "''")
    End Function

End Module

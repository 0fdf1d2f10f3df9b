Imports System.Configuration
Imports System.Data.Common

Module Mod_VariablesGlobales
#Region "Variables globales"
    Public GC_Versión As String = "17.0"
    ' The program's folder, without the trailing separator; Sirev_Ini_Load swaps GC_RutaAplica for
    ' GC_RutaLocal when it ends in \Debug.
    Public GC_RutaLocal As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("\"c, "/"c)
    Public GC_RutaAplica As String = GC_RutaLocal
    Public GC_RutaConexiones As String = GC_RutaLocal & "\Conecciones"
    ' Default folders where the camera and the scanner leave their pictures; login reads the
    ' chosen ones from Conecciones\Ruta_CamaraVS.txt and Ruta_ScanerVS.txt.
    Public GC_RutaCamara As String = GC_RutaLocal & "\Camara"
    Public GC_RutaEscaner As String = GC_RutaLocal & "\Escaner"
    Public GN_AltoVentanaWin As Integer = Screen.PrimaryScreen.WorkingArea.Height

    Public GC_ConexLocal As String = ConfigurationManager.ConnectionStrings("SirevLocal").ConnectionString
    Public GC_ConexRecep As String = ConfigurationManager.ConnectionStrings("SirevRecep").ConnectionString
    Public GC_ConexRecepWeb As String = ConfigurationManager.ConnectionStrings("SirevWeb").ConnectionString

    Public GL_LectorGral1, GL_LectorGral2 As LectorRegistros
    Public GA_DatosGral(11) As String

    Public GC_ArchConect, GC_ClteWeb, GC_Empresa, GC_FecLic, GC_FechaCita, GC_HoraCita As String
    Public GC_ImagenCred, GC_ImagenFoto, GC_ImpresoraEsp, GC_ImpresoraRep, GC_MsgAltaVte As String
    Public GC_TipoUsuario, GC_TitComentarios, GC_TitUbic, GC_Usuario, GC_UsuarioSirev As String

    Public GN_ColorCateg, GN_Conección, GN_CveVisitado, GN_CveVisitante, GN_DiasRestan As Integer
    Public GN_Edificio, GN_LimiteCita, GN_NivelAcceso, GN_NumAyuda, GN_NumFolio, GN_NumRep As Integer
    Public GN_NumeroImpresora, GN_OpcABC, GN_OrientaEsp, GN_PtoEntrada, GN_RegistroGral As Integer

    Public GB_AsigAutGafetes, GB_AsistEmpleados, GB_CitasWeb, GB_Comentarios, GB_ContrAdicionales As Boolean
    Public GB_Contratistas, GB_CuestionarioCovid, GB_EntEq, GB_EsUnaCita, GB_ImpEtiq As Boolean
    Public GB_ImprNombreyExt, GB_ImpresoraInyeccion, GB_ImprimeFoto, GB_ImprimeTicket As Boolean
    Public GB_ManejaCitas, GB_ManejaCred, GB_ManejaEquipo, GB_ManejaFoto, GB_RegRapido As Boolean
    Public GB_UsaCasilleros, GB_UsaGafetes, GB_VariasEmpr, GB_VerDemo, GB_VieneDeDetalleVisita As Boolean
    Public GB_VistaPrev As Boolean
#End Region

#Region "Acceso a datos"
    ''' <summary>
    ''' Rows of a SELECT, read into memory. The callers either read columns right after HasRows
    ''' or call Read first, so before the first Read the columns give the first row too.
    ''' </summary>
    Public Function Lee_Registros(ByVal C_Sql As String, ByVal C_Conexion As String, ParamArray A_Valores() As Object) As LectorRegistros
        Return New LectorRegistros(Llena_Tabla(C_Sql, C_Conexion, "Tabla", A_Valores))
    End Function

    ''' <summary>Runs an INSERT, UPDATE or DELETE and returns the rows affected.</summary>
    Public Function Actualiza_Tabla(ByVal C_Sql As String, ByVal C_Conexion As String, ParamArray A_Valores() As Object) As Integer
        Using Cmd As DbCommand = Prepara_Comando(C_Sql, C_Conexion, A_Valores)
            Actualiza_Tabla = Cmd.ExecuteNonQuery()
            Cmd.Connection.Close()
        End Using
    End Function

    ''' <summary>Rows of a SELECT in a DataSet whose table is named C_Tabla, for a DataGridView.</summary>
    Public Function Registros_DGView(ByVal C_Sql As String, ByVal C_Tabla As String, ByVal C_Conexion As String, ParamArray A_Valores() As Object) As DataSet
        Dim D_Datos As New DataSet
        D_Datos.Tables.Add(Llena_Tabla(C_Sql, C_Conexion, C_Tabla, A_Valores))
        Return D_Datos
    End Function

    Private Function Llena_Tabla(ByVal C_Sql As String, ByVal C_Conexion As String, ByVal C_Tabla As String, ByVal A_Valores() As Object) As DataTable
        Dim T_Tabla As New DataTable(C_Tabla)
        Using Cmd As DbCommand = Prepara_Comando(C_Sql, C_Conexion, A_Valores)
            Using Lector As DbDataReader = Cmd.ExecuteReader()
                Dim N_Col As Integer
                For N_Col = 0 To Lector.FieldCount - 1
                    Dim C_Nombre As String = Lector.GetName(N_Col)
                    If C_Nombre = "" Or T_Tabla.Columns.Contains(C_Nombre) Then C_Nombre = "Expr" & (1000 + N_Col)
                    T_Tabla.Columns.Add(C_Nombre, GetType(Object))
                Next
                Dim A_Fila(Lector.FieldCount - 1) As Object
                While Lector.Read()
                    Lector.GetValues(A_Fila)
                    T_Tabla.Rows.Add(A_Fila)
                End While
            End Using
            Cmd.Connection.Close()
        End Using
        Return T_Tabla
    End Function

    ''' <summary>
    ''' Opens the connection with the provider that App.config names for this connection string
    ''' and prepares the command, with A_Valores for its ? parameters in order.
    ''' </summary>
    Private Function Prepara_Comando(ByVal C_Sql As String, ByVal C_Conexion As String, ByVal A_Valores() As Object) As DbCommand
        Dim C_Proveedor As String = ""
        For Each C_Cadena As ConnectionStringSettings In ConfigurationManager.ConnectionStrings
            If C_Cadena.ConnectionString = C_Conexion Then C_Proveedor = C_Cadena.ProviderName
        Next
        Dim Cnx As DbConnection = DbProviderFactories.GetFactory(C_Proveedor).CreateConnection()
        Cnx.ConnectionString = C_Conexion
        Cnx.Open()
        Dim Cmd As DbCommand = Cnx.CreateCommand()
        Cmd.CommandText = C_Sql
        For Each V_Valor As Object In A_Valores
            Dim P_Param As DbParameter = Cmd.CreateParameter()
            P_Param.Value = V_Valor
            Cmd.Parameters.Add(P_Param)
        Next
        Return Cmd
    End Function
#End Region
End Module

''' <summary>The reader that Lee_Registros returns: Read moves to the next row, Item reads a column.</summary>
Public Class LectorRegistros
    Private ReadOnly MT_Tabla As DataTable
    Private MN_Fila As Integer = -1

    Public Sub New(ByVal T_Tabla As DataTable)
        MT_Tabla = T_Tabla
    End Sub

    Public ReadOnly Property HasRows As Boolean
        Get
            Return MT_Tabla.Rows.Count > 0
        End Get
    End Property

    Public Function Read() As Boolean
        MN_Fila += 1
        Return MN_Fila < MT_Tabla.Rows.Count
    End Function

    Default Public ReadOnly Property Item(ByVal N_Columna As Integer) As Object
        Get
            Return MT_Tabla.Rows(Math.Max(MN_Fila, 0))(N_Columna)
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal C_Columna As String) As Object
        Get
            Return MT_Tabla.Rows(Math.Max(MN_Fila, 0))(C_Columna)
        End Get
    End Property

    Public Sub Close()
    End Sub
End Class

' Stands in for the Microsoft Access database engine (the ACE/Jet OLE DB provider), which does not
' run here: each statement's Access SQL is rewritten to SQLite's and run through Mono.Data.Sqlite,
' where the data is kept.
Public Class AccessCommand
    Inherits DbCommand

    Private ReadOnly M_Sqlite As New SqliteCommand

    Public Overrides Property CommandText As String
    Public Overrides Property CommandTimeout As Integer
    Public Overrides Property CommandType As CommandType
    Public Overrides Property DesignTimeVisible As Boolean
    Public Overrides Property UpdatedRowSource As UpdateRowSource
    Protected Overrides Property DbConnection As DbConnection
    Protected Overrides Property DbTransaction As DbTransaction

    ''' <summary>Values for the ? placeholders, in order.</summary>
    Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
        Get
            Return M_Sqlite.Parameters
        End Get
    End Property

    Protected Overrides Function CreateDbParameter() As DbParameter
        Return New SqliteParameter
    End Function

    Public Overrides Function ExecuteNonQuery() As Integer
        Return Prepara().ExecuteNonQuery()
    End Function

    Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
        Return Prepara().ExecuteReader(behavior)
    End Function

    Public Overrides Function ExecuteScalar() As Object
        Throw New NotSupportedException
    End Function

    Public Overrides Sub Prepare()
        Throw New NotSupportedException
    End Sub

    Public Overrides Sub Cancel()
        Throw New NotSupportedException
    End Sub

    ''' <summary>
    ''' Frees SQLite's statements: until then a closed connection keeps its file open.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then M_Sqlite.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Dates are stored as text 'yyyy-MM-dd HH:mm:ss' and Yes/No as 0 or 1, the parameter values
    ''' included.
    ''' </summary>
    Private Function Prepara() As SqliteCommand
        M_Sqlite.Connection = DirectCast(Connection, AccessConnection).Sqlite
        M_Sqlite.CommandText = Sql_Sqlite(CommandText, M_Sqlite.Connection)
        For Each P_Param As SqliteParameter In M_Sqlite.Parameters
            If TypeOf P_Param.Value Is DateTime Then
                P_Param.Value = Fecha_Sqlite(P_Param.Value)
                P_Param.DbType = DbType.String
            ElseIf TypeOf P_Param.Value Is Boolean Then
                P_Param.Value = If(P_Param.Value, 1, 0)
                P_Param.DbType = DbType.Int32
            End If
        Next
        Return M_Sqlite
    End Function

    ''' <summary>
    ''' String literals are first set aside as '0', '1'... so that nothing inside them is rewritten,
    ''' and put back at the end. TRUE, FALSE, Count, Max, LIKE with % and ? are SQLite's as well.
    ''' </summary>
    Private Shared Function Sql_Sqlite(ByVal C_Sql As String, ByVal Cnx As SqliteConnection) As String
        Dim L_Textos As New List(Of String)
        Dim Aparta = Function(C_Texto As String) As String
                         L_Textos.Add(C_Texto)
                         Return "'" & (L_Textos.Count - 1) & "'"
                     End Function
        ' Text set aside as literal N becomes a date as Access converts text into a date column.
        Dim A_Fecha = Sub(N_Texto As Integer)
                          Dim C_Texto As String = L_Textos(N_Texto)
                          L_Textos(N_Texto) = "'" & Fecha_Access(C_Texto.Substring(1, C_Texto.Length - 2).Replace("''", "'"), False) & "'"
                      End Sub
        C_Sql = Regex.Replace(C_Sql, "'(?:[^']|'')*'", Function(M) Aparta(M.Value))
        C_Sql = Regex.Replace(C_Sql, "#([^#]*)#", Function(M) Aparta("'" & Fecha_Access(M.Groups(1).Value, True) & "'"))
        ' SQLite's parser takes neither name as a function: IsNull(x) is x IS NULL and Left(s, n) is
        ' substr(s, 1, n), which compares without regard to case like the text columns.
        C_Sql = Regex.Replace(C_Sql, "\bIsNull\s*\(([^()]*)\)", "(($1) IS NULL)", RegexOptions.IgnoreCase)
        C_Sql = Regex.Replace(C_Sql, "\bLeft\s*\(([^(),]*),([^()]*)\)", "(substr($1, 1,$2) COLLATE NOCASE)", RegexOptions.IgnoreCase)
        ' Text written into a DATETIME column, by INSERT INTO T (columns) VALUES (values) or by
        ' column='text' in an UPDATE.
        Dim M_Insert As Match = Regex.Match(C_Sql, "^\s*INSERT\s+INTO\s+(\w+)\s*\(([^)]*)\)\s*VALUES\s*\((.*)\)\s*$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        Dim M_Update As Match = Regex.Match(C_Sql, "^\s*UPDATE\s+(\w+)\s", RegexOptions.IgnoreCase)
        If M_Insert.Success Then
            Dim H_Fechas As HashSet(Of String) = Columnas_Fecha(M_Insert.Groups(1).Value, Cnx)
            Dim A_Columnas() As String = M_Insert.Groups(2).Value.Split(","c)
            Dim A_Valores() As String = M_Insert.Groups(3).Value.Split(","c)
            For N_Col As Integer = 0 To Math.Min(A_Columnas.Length, A_Valores.Length) - 1
                Dim M_Texto As Match = Regex.Match(A_Valores(N_Col), "^\s*'(\d+)'\s*$")
                If M_Texto.Success And H_Fechas.Contains(A_Columnas(N_Col).Trim()) Then A_Fecha(M_Texto.Groups(1).Value)
            Next
        ElseIf M_Update.Success Then
            Dim H_Fechas As HashSet(Of String) = Columnas_Fecha(M_Update.Groups(1).Value, Cnx)
            For Each M_Texto As Match In Regex.Matches(C_Sql, "(\w+)\s*=\s*'(\d+)'")
                If H_Fechas.Contains(M_Texto.Groups(1).Value) Then A_Fecha(M_Texto.Groups(2).Value)
            Next
        End If
        Return Regex.Replace(C_Sql, "'(\d+)'", Function(M) L_Textos(M.Groups(1).Value))
    End Function

    ''' <summary>The columns of table C_Tabla declared DATETIME.</summary>
    Private Shared Function Columnas_Fecha(ByVal C_Tabla As String, ByVal Cnx As SqliteConnection) As HashSet(Of String)
        Columnas_Fecha = New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        Using Cmd As New SqliteCommand("PRAGMA table_info(" & C_Tabla & ")", Cnx), Lector As SqliteDataReader = Cmd.ExecuteReader()
            While Lector.Read()
                If UCase(Lector("type")) = "DATETIME" Then Columnas_Fecha.Add(Lector("name"))
            End While
        End Using
    End Function

    ''' <summary>
    ''' A #...# literal is read year-first, or month-first (US) when that is a valid date, else in the
    ''' current culture: #05/12/2026# is May 12 and #25/12/2026# is December 25. Text converted into a
    ''' date column is read in the current culture. A bare time lands on 1899-12-30, Access's day 0.
    ''' </summary>
    Private Shared Function Fecha_Access(ByVal C_Texto As String, ByVal B_Literal As Boolean) As String
        Dim D_Fecha As DateTime
        If Not (B_Literal AndAlso DateTime.TryParse(C_Texto, CultureInfo.InvariantCulture, DateTimeStyles.NoCurrentDateDefault, D_Fecha)) Then
            D_Fecha = DateTime.Parse(C_Texto, CultureInfo.CurrentCulture, DateTimeStyles.NoCurrentDateDefault)
        End If
        If D_Fecha.Date = DateTime.MinValue Then D_Fecha = New DateTime(1899, 12, 30) + D_Fecha.TimeOfDay
        Return Fecha_Sqlite(D_Fecha)
    End Function

    Private Shared Function Fecha_Sqlite(ByVal D_Fecha As DateTime) As String
        Return D_Fecha.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
    End Function
End Class

''' <summary>
''' Access's Format(date, pattern) in SQL, registered with SQLite through the attribute. In Access
''' hh is the 24-hour hour when the pattern has no AM/PM, which the program's SQL never uses.
''' </summary>
<SqliteFunction(Name:="Format", Arguments:=2, FuncType:=FunctionType.Scalar)>
Public Class FormatoAccess
    Inherits SqliteFunction

    Public Overrides Function Invoke(ByVal A_Args() As Object) As Object
        If IsDBNull(A_Args(0)) Then Return DBNull.Value
        Dim C_Texto As String = DateTime.Parse(A_Args(0), CultureInfo.InvariantCulture).ToString(CStr(A_Args(1)).Replace("h"c, "H"c))
        ' A result made only of digits is a number, so that it compares with a number by value as
        ' in Access: Format(FechaEntrada,'yyyyMMdd')<20261215.
        If C_Texto <> "" AndAlso C_Texto.All(AddressOf Char.IsDigit) Then Return CLng(C_Texto)
        Return C_Texto
    End Function
End Class

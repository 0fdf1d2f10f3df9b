' Stands in for the Microsoft Access database engine (the ACE/Jet OLE DB provider), which does not
' run here: App.config registers this factory as Microsoft.ACE.OLEDB.12.0, and the data is kept in
' SQLite files through Mono.Data.Sqlite.
Public NotInheritable Class AccessFactory
    Inherits DbProviderFactory

    ''' <summary>DbProviderFactories takes the factory from this field.</summary>
    Public Shared ReadOnly Instance As New AccessFactory

    Public Overrides Function CreateConnection() As DbConnection
        Return New AccessConnection
    End Function

    Public Overrides Function CreateCommand() As DbCommand
        Return New AccessCommand
    End Function

    Public Overrides Function CreateParameter() As DbParameter
        Return New SqliteParameter
    End Function
End Class

''' <summary>
''' Takes "Data Source" from a connection string such as
''' "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=BD\SirevLocal.accdb" (Provider is ignored). A
''' relative path is taken from the program's folder. A missing file is created as SQLite by the
''' script of the same name with extension .sql beside it (BD\SirevLocal.sql).
''' </summary>
Public Class AccessConnection
    Inherits DbConnection

    Friend ReadOnly Sqlite As New SqliteConnection

    Public Overrides Property ConnectionString As String
    Public Overrides ReadOnly Property Database As String
    Public Overrides ReadOnly Property DataSource As String
    Public Overrides ReadOnly Property ServerVersion As String

    Public Overrides ReadOnly Property State As ConnectionState
        Get
            Return Sqlite.State
        End Get
    End Property

    Public Overrides Sub Open()
        Dim B_Cadena As New DbConnectionStringBuilder With {.ConnectionString = ConnectionString}
        Dim C_Archivo As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, CStr(B_Cadena("Data Source")).Replace("\"c, "/"c))
        ' The script is read before SQLite creates the file, so a missing script leaves no empty
        ' database behind.
        Dim C_Esquema As String = If(File.Exists(C_Archivo), "", File.ReadAllText(Path.ChangeExtension(C_Archivo, ".sql")))
        Sqlite.ConnectionString = New SqliteConnectionStringBuilder With {.DataSource = C_Archivo}.ConnectionString
        Sqlite.Open()
        If C_Esquema <> "" Then
            Using Cmd As New SqliteCommand(C_Esquema, Sqlite)
                Cmd.ExecuteNonQuery()
            End Using
        End If
    End Sub

    Public Overrides Sub Close()
        Sqlite.Close()
    End Sub

    Protected Overrides Function CreateDbCommand() As DbCommand
        Return New AccessCommand With {.Connection = Me}
    End Function

    Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
        Throw New NotSupportedException
    End Function

    Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
        Throw New NotSupportedException
    End Sub
End Class

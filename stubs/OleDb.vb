' STAND-IN, not the real provider: Mono implements no OLE DB, so off Windows these classes take the
' place of System.Data.OleDb's and hand on to SQLite (Mono.Data.Sqlite). The connection string's
' Data Source names the SQLite file. Only the members the project calls are here.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb
    Public Class OleDbConnection
        Friend ReadOnly Sqlite As SqliteConnection

        Public Sub New(connectionString As String)
            Dim partes As New Common.DbConnectionStringBuilder() With {.ConnectionString = connectionString}
            ' Like the real provider, opening a file that does not exist fails.
            Sqlite = New SqliteConnection("Data Source=" & CStr(partes("Data Source")) & ";FailIfMissing=True")
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                Return Sqlite.State
            End Get
        End Property

        Public Sub Open()
            Sqlite.Open()
        End Sub

        Public Sub Close()
            Sqlite.Close()
        End Sub
    End Class

    Public Class OleDbCommand
        Implements IDisposable
        Private ReadOnly comando As SqliteCommand

        Public Sub New(sql As String, conexion As OleDbConnection)
            comando = New SqliteCommand(sql, conexion.Sqlite)
        End Sub

        ' OLE DB binds its ? markers by position, as SQLite does with unnamed parameters.
        Public ReadOnly Property Parameters As SqliteParameterCollection
            Get
                Return comando.Parameters
            End Get
        End Property

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(comando.ExecuteReader())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return comando.ExecuteNonQuery()
        End Function

        Public Function ExecuteScalar() As Object
            Return comando.ExecuteScalar()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            comando.Dispose()
        End Sub
    End Class

    Public Class OleDbDataReader
        Private ReadOnly lector As SqliteDataReader

        Friend Sub New(lector As SqliteDataReader)
            Me.lector = lector
        End Sub

        Public Function Read() As Boolean
            Return lector.Read()
        End Function

        Default Public ReadOnly Property Item(nombre As String) As Object
            Get
                Return lector(nombre)
            End Get
        End Property
    End Class
End Namespace

' Stand-in for SQL Server Compact (System.Data.SqlServerCe), which this machine cannot have.
' It holds only the members that Test001 calls and hands the work to SQLite (Mono.Data.Sqlite).
Imports Mono.Data.Sqlite

Namespace System.Data.SqlServerCe

    Public Class SqlCeConnection
        Friend ReadOnly Inner As New SqliteConnection()

        ' A Windows path's '\' becomes this machine's directory separator.
        Public WriteOnly Property ConnectionString As String
            Set(value As String)
                Inner.ConnectionString = value.Replace("\"c, IO.Path.DirectorySeparatorChar)
            End Set
        End Property

        Public Sub Open()
            Inner.Open()
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub
    End Class

    Public Class SqlCeCommand
        Private ReadOnly Inner As New SqliteCommand()

        Public WriteOnly Property CommandText As String
            Set(value As String)
                Inner.CommandText = value
            End Set
        End Property

        Public WriteOnly Property Connection As SqlCeConnection
            Set(value As SqlCeConnection)
                ' Setting Nothing throws a NullReferenceException in this stub, unlike SQL Server
                ' Compact, which accepts a null connection.
                Inner.Connection = value.Inner
            End Set
        End Property

        Public ReadOnly Property Parameters As New SqlCeParameterCollection(Inner.Parameters)

        Public Function ExecuteReader() As SqlCeDataReader
            Return New SqlCeDataReader(Inner.ExecuteReader())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return Inner.ExecuteNonQuery()
        End Function

        Public Sub Dispose()
            Inner.Dispose()
        End Sub
    End Class

    Public Class SqlCeParameterCollection
        Private ReadOnly Inner As SqliteParameterCollection

        Friend Sub New(inner As SqliteParameterCollection)
            Me.Inner = inner
        End Sub

        Public Sub AddWithValue(parameterName As String, value As Object)
            Inner.AddWithValue(parameterName, value)
        End Sub
    End Class

    Public Class SqlCeDataReader
        Private ReadOnly Inner As SqliteDataReader

        Friend Sub New(inner As SqliteDataReader)
            Me.Inner = inner
        End Sub

        Public Function Read() As Boolean
            Return Inner.Read()
        End Function

        Default Public ReadOnly Property Item(name As String) As Object
            Get
                Return Inner(name)
            End Get
        End Property

        Public Sub Close()
            Inner.Close()
        End Sub
    End Class

End Namespace

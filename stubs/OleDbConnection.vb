' Stand-in for the Access OLE DB connection (System.Data.OleDb.OleDbConnection), which Mono does
' not implement. Declared in the global namespace, so the program finds it before its own
' "Imports System.Data.OleDb". It keeps the connection string and opens the file named by its
' Data Source as a SQLite database.
Imports System.Data.Common
Imports Mono.Data.Sqlite

Public Class OleDbConnection
    Public Property ConnectionString As String
    Friend Sqlite As SqliteConnection

    Public Sub New(ByVal cadena As String)
        ConnectionString = cadena
    End Sub

    Public ReadOnly Property DataSource As String
        Get
            Return Parte("Data Source")
        End Get
    End Property

    Public ReadOnly Property Database As String
        Get
            Return Parte("Initial Catalog")
        End Get
    End Property

    Private Function Parte(ByVal clave As String) As String
        Dim partes As New DbConnectionStringBuilder With {.ConnectionString = ConnectionString}
        Dim valor As Object = Nothing
        partes.TryGetValue(clave, valor)
        Return CStr(valor)
    End Function

    Public Sub Open()
        Sqlite = New SqliteConnection("Data Source=" & DataSource & ";FailIfMissing=True")
        Sqlite.Open()
    End Sub

    Public Sub Close()
        Sqlite.Close()
    End Sub

    ''' <summary>A command on this connection; each value fills the next "?" of the SQL.</summary>
    Friend Function Comando(ByVal sql As String, ByVal ParamArray valores() As Object) As SqliteCommand
        Dim orden As New SqliteCommand(sql, Sqlite)
        For Each valor In valores
            orden.Parameters.Add(New SqliteParameter With {.Value = valor})
        Next
        Return orden
    End Function
End Class

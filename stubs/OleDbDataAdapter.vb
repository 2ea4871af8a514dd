' Stand-in for System.Data.OleDb.OleDbDataAdapter: the Jet OLE DB provider runs only on Windows
' and Mono does not implement OleDb. The connection string is not read: the SQL script that the
' setting JET_DATA_SOURCE names (stubs/Northwind.sql) is loaded into an in-memory SQLite
' database, and the SELECT runs there. FillSchema and Fill are DbDataAdapter's own.
Namespace OleDb
    Public Class OleDbDataAdapter
        Inherits System.Data.Common.DbDataAdapter

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnectionString As String)
            ' The connection stays open: closing it would drop the in-memory database.
            Dim conexao As New Mono.Data.Sqlite.SqliteConnection("Data Source=:memory:")
            conexao.Open()
            Dim script As New Mono.Data.Sqlite.SqliteCommand(IO.File.ReadAllText(Environment.GetEnvironmentVariable("JET_DATA_SOURCE")), conexao)
            script.ExecuteNonQuery()
            Me.SelectCommand = New Mono.Data.Sqlite.SqliteCommand(selectCommandText, conexao)
        End Sub
    End Class
End Namespace

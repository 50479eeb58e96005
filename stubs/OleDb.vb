' Stand-in for the Jet OLE DB provider, which Mono lacks: only the members that PESO calls, handing
' the work on to Mono.Data.Sqlite. Data Source names an SQLite file, made from Data.sql beside it.
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb
    Public Class OleDbConnection
        Private ReadOnly ConnectionString As String

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        ' As Jet does, finds the file when the connection is used, from the current folder.
        Friend Function Connection() As SqliteConnection
            Dim builder As New Common.DbConnectionStringBuilder With {.ConnectionString = ConnectionString}
            Dim database As String = Path.GetFullPath(CStr(builder("Data Source")).Replace("\"c, Path.DirectorySeparatorChar))
            Dim sqlite As New SqliteConnection("Data Source=" & database)
            If Not File.Exists(database) Then
                sqlite.Open()
                Call New SqliteCommand(File.ReadAllText(Path.Combine(Path.GetDirectoryName(database), "Data.sql")), sqlite).ExecuteNonQuery()
                sqlite.Close()
            End If
            Return sqlite
        End Function
    End Class

    Public Class OleDbDataAdapter
        Friend ReadOnly Adapter As SqliteDataAdapter

        Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
            Adapter = New SqliteDataAdapter(selectCommandText, selectConnection.Connection())
        End Sub

        Public ReadOnly Property SelectCommand As SqliteCommand
            Get
                Return Adapter.SelectCommand
            End Get
        End Property

        Public Function Fill(dataTable As DataTable) As Integer
            Return Adapter.Fill(dataTable)
        End Function

        Public Function Fill(dataSet As DataSet, srcTable As String) As Integer
            Return Adapter.Fill(dataSet, srcTable)
        End Function

        Public Function Update(dataSet As DataSet, srcTable As String) As Integer
            Return Adapter.Update(dataSet, srcTable)
        End Function
    End Class

    Public Class OleDbCommandBuilder
        Private ReadOnly Builder As SqliteCommandBuilder

        Public Sub New(adapter As OleDbDataAdapter)
            Builder = New SqliteCommandBuilder(adapter.Adapter)
        End Sub
    End Class
End Namespace

' Shared state for all forms: the current form, one OLE DB connection to a Jet database file, data
' objects and a mode flag.
Imports System.Data.OleDb
Module MyModule
    Public cur As Form
    Public strsql As String
    Public con As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=..\Database\Data.mdb;Persist Security Info=False;"
    Public oledbcon As New System.Data.OleDb.OleDbConnection(con)
    Public da As OleDbDataAdapter
    Public ds As DataSet
    Public dt As DataTable
    Public dv As DataView
    Public ask As Object
    Public flag As Integer
End Module

''' <summary>
''' Shows every Employers row in an editable grid and writes the edits back on Save. Load builds the
''' adapter, its command builder and the data set that Save's Update relies on, and Save reloads
''' only after the update succeeds.
''' </summary>
Public Class Employers
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents Button1 As Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.DataGridView1 = New DataGridView()
        Me.Button1 = New Button()
        Me.DataGridView1.Location = New Point(8, 8)
        Me.DataGridView1.Size = New Size(624, 320)
        Me.Button1.Location = New Point(8, 336)
        Me.Button1.Text = "Save"
        Me.ClientSize = New Size(640, 368)
        Me.Controls.AddRange(New Control() {Me.DataGridView1, Me.Button1})
        Me.Text = "Add/edit Employers"
    End Sub

    Private Sub Employers_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        strsql = "SELECT * FROM Employers"
        da = New OleDbDataAdapter(strsql, oledbcon)
        ' Update in Button1_Click needs the insert, update and delete commands this builder
        ' derives from the select, so saving changed rows depends on it.
        Dim builder As New OleDbCommandBuilder(da)
        ds = New DataSet
        da.Fill(ds, "Employers")
        DataGridView1.DataSource = ds.Tables("Employers")
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Try
            da.Update(ds, "Employers")
            Employers_Load(sender, e)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text)
        End Try
    End Sub

    Private Sub Employers_Closed(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Closed
        My.Forms.Menu.Show()
    End Sub
End Class

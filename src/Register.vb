''' <summary>
''' Works in one of two modes, chosen by flag. With 1 it shows an empty editable grid for
''' registering applicants, which Save writes back. With any other value it lists every applicant
''' read-only and hides Save.
''' </summary>
Public Class Register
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
    End Sub

    Private Sub Register_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If flag = 1 Then
            Me.Text = "Register a new applicant"
            ' WHERE 1 = 0 returns the full column set but no rows, so the grid starts blank for
            ' new entries.
            strsql = "SELECT * FROM Applicants WHERE 1 = 0"
        Else
            Me.Text = "View the registered applicants"
            strsql = "SELECT * FROM Applicants"
            DataGridView1.ReadOnly = True
            DataGridView1.AllowUserToAddRows = False
            Button1.Visible = False
        End If
        da = New OleDbDataAdapter(strsql, oledbcon)
        Dim builder As New OleDbCommandBuilder(da)
        ds = New DataSet
        da.Fill(ds, "Applicants")
        DataGridView1.DataSource = ds.Tables("Applicants")
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Try
            da.Update(ds, "Applicants")
            ' Reloading after a successful save empties the grid again, ready for the next
            ' applicant.
            Register_Load(sender, e)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text)
        End Try
    End Sub

    Private Sub Register_Closed(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Closed
        My.Forms.Menu.Show()
    End Sub
End Class

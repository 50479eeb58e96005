''' <summary>
''' Shows all Employers rows in a read-only grid through a data view and lists each distinct job
''' opening. Picking an opening narrows the view's row filter, so the grid shows only the rows for
''' that opening.
''' </summary>
Public Class List
    Inherits System.Windows.Forms.Form

    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents DataGridView1 As DataGridView

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.ListBox1 = New ListBox()
        Me.DataGridView1 = New DataGridView()
        Me.ListBox1.Location = New Point(8, 8)
        Me.ListBox1.Size = New Size(160, 320)
        Me.DataGridView1.Location = New Point(176, 8)
        Me.DataGridView1.Size = New Size(624, 320)
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.AllowUserToAddRows = False
        Me.ClientSize = New Size(808, 336)
        Me.Controls.AddRange(New Control() {Me.ListBox1, Me.DataGridView1})
        Me.Text = "View Job Openings by Selection"
    End Sub

    Private Sub List_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        strsql = "SELECT * FROM Employers"
        da = New OleDbDataAdapter(strsql, oledbcon)
        dt = New DataTable
        da.Fill(dt)
        dv = New DataView(dt)
        DataGridView1.DataSource = dv
        ' ToTable with True keeps one row per distinct JobOpening, so Clerk held by two employers
        ' is listed once.
        For Each row As DataRow In dv.ToTable(True, "JobOpening").Rows
            ListBox1.Items.Add(row("JobOpening"))
        Next
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ListBox1.SelectedIndexChanged
        ' Apostrophes are doubled so the picked text stays one quoted literal in the filter.
        dv.RowFilter = "JobOpening = '" & ListBox1.Text.Replace("'", "''") & "'"
    End Sub

    Private Sub List_Closed(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Closed
        My.Forms.Menu.Show()
    End Sub
End Class

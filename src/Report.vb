''' <summary>
''' Shows one of three read-only reports, picked by flag: employers' openings and vacancies with 1,
''' placements with names with 2, and all applicants with 3. Each case sets the title and the query,
''' and a single fill then feeds the grid.
''' </summary>
Public Class Report
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As DataGridView

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.DataGridView1 = New DataGridView()
        Me.DataGridView1.Dock = DockStyle.Fill
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.AllowUserToAddRows = False
        Me.ClientSize = New Size(640, 336)
        Me.Controls.Add(Me.DataGridView1)
    End Sub

    Private Sub Report_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Select Case flag
            Case 1
                Me.Text = "Company Report"
                strsql = "SELECT Company, JobOpening, Vacancies FROM Employers"
            Case 2
                Me.Text = "Placement Report"
                ' Reuses View_Placement's join, so both forms show the same columns.
                strsql = View_Placement.Placements
            Case 3
                Me.Text = "Registration Report"
                strsql = "SELECT * FROM Applicants"
        End Select
        da = New OleDbDataAdapter(strsql, oledbcon)
        dt = New DataTable
        da.Fill(dt)
        DataGridView1.DataSource = dt
    End Sub

    Private Sub Report_Closed(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Closed
        My.Forms.Menu.Show()
    End Sub
End Class

''' <summary>
''' Lists each placement with the applicant's name, company, opening and date in a read-only grid.
''' The grid is filled on load from the Placements join, and closing the form brings the menu back.
''' </summary>
Public Class View_Placement
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This is an inner join on both IDs, so a placement with no matching applicant or employer is
    ''' left out; Report reuses the query.
    ''' </summary>
    Friend Const Placements As String = "SELECT Applicants.ApplicantName, Employers.Company, Employers.JobOpening, Placement.DatePlaced FROM Placement, Applicants, Employers WHERE Placement.ApplicantID = Applicants.ApplicantID AND Placement.EmployerID = Employers.EmployerID"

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
        Me.Text = "View Job Applicant Placed"
    End Sub

    Private Sub View_Placement_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        strsql = Placements
        da = New OleDbDataAdapter(strsql, oledbcon)
        dt = New DataTable
        da.Fill(dt)
        DataGridView1.DataSource = dt
    End Sub

    Private Sub View_Placement_Closed(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Closed
        My.Forms.Menu.Show()
    End Sub
End Class

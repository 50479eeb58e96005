''' <summary>
''' Records which applicant was placed in which job opening, and on what date. Load fills the
''' Applicants and Employers lookups into one data set and binds them to the drop-down lists, which
''' show names but yield IDs. Save adds one Placement row from the picks and writes it through an
''' adapter with a command builder.
''' </summary>
Public Class Placed
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents DateTimePicker1 As DateTimePicker
    Friend WithEvents Button1 As Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.Label1 = New Label()
        Me.Label2 = New Label()
        Me.Label3 = New Label()
        Me.ComboBox1 = New ComboBox()
        Me.ComboBox2 = New ComboBox()
        Me.DateTimePicker1 = New DateTimePicker()
        Me.Button1 = New Button()
        Me.Label1.Location = New Point(16, 16)
        Me.Label1.Text = "Applicant"
        Me.Label2.Location = New Point(16, 48)
        Me.Label2.Text = "Job Opening"
        Me.Label3.Location = New Point(16, 80)
        Me.Label3.Text = "Date Placed"
        Me.ComboBox1.Location = New Point(120, 16)
        Me.ComboBox1.Size = New Size(240, 21)
        Me.ComboBox1.DropDownStyle = ComboBoxStyle.DropDownList
        Me.ComboBox2.Location = New Point(120, 48)
        Me.ComboBox2.Size = New Size(240, 21)
        Me.ComboBox2.DropDownStyle = ComboBoxStyle.DropDownList
        Me.DateTimePicker1.Location = New Point(120, 80)
        Me.Button1.Location = New Point(120, 116)
        Me.Button1.Text = "Save"
        Me.ClientSize = New Size(376, 152)
        Me.Controls.AddRange(New Control() {Me.Label1, Me.Label2, Me.Label3, Me.ComboBox1, Me.ComboBox2, Me.DateTimePicker1, Me.Button1})
        Me.Text = "Add a Job Applicant Placed"
    End Sub

    Private Sub Placed_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ds = New DataSet
        strsql = "SELECT ApplicantID, ApplicantName FROM Applicants"
        da = New OleDbDataAdapter(strsql, oledbcon)
        da.Fill(ds, "Applicants")
        strsql = "SELECT EmployerID, Company, JobOpening FROM Employers"
        da = New OleDbDataAdapter(strsql, oledbcon)
        da.Fill(ds, "Employers")
        ' An expression column joins the two fields for display, so Acme and Clerk show as Acme -
        ' Clerk while EmployerID stays the value.
        ds.Tables("Employers").Columns.Add("Opening", GetType(String), "Company + ' - ' + JobOpening")
        ComboBox1.DisplayMember = "ApplicantName"
        ComboBox1.ValueMember = "ApplicantID"
        ComboBox1.DataSource = ds.Tables("Applicants")
        ComboBox2.DisplayMember = "Opening"
        ComboBox2.ValueMember = "EmployerID"
        ComboBox2.DataSource = ds.Tables("Employers")
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        ' A list bound to an empty table has no selected value, so nothing is saved while either
        ' table is empty.
        If ComboBox1.SelectedValue Is Nothing OrElse ComboBox2.SelectedValue Is Nothing Then
            MessageBox.Show("There is no applicant or job opening on file to pick.", Me.Text)
            Exit Sub
        End If
        ' WHERE 1 = 0 loads the table's columns without rows, giving the builder and the new row
        ' their shape.
        strsql = "SELECT * FROM Placement WHERE 1 = 0"
        da = New OleDbDataAdapter(strsql, oledbcon)
        Dim builder As New OleDbCommandBuilder(da)
        da.Fill(ds, "Placement")
        ' Values follow Placement's column order, with the first one left as Nothing; .Date drops
        ' the time of day.
        ds.Tables("Placement").Rows.Add(Nothing, ComboBox1.SelectedValue, ComboBox2.SelectedValue, DateTimePicker1.Value.Date)
        da.Update(ds, "Placement")
        MessageBox.Show("The placement is saved.", Me.Text)
    End Sub

    Private Sub Placed_Closed(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Closed
        My.Forms.Menu.Show()
    End Sub
End Class

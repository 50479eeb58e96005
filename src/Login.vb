''' <summary>
''' Checks the typed user name and password against the Users table. On a match it hides itself and
''' shows the menu; Cancel ends the program.
''' </summary>
Public Class Login
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.Label1 = New Label()
        Me.Label2 = New Label()
        Me.TextBox1 = New TextBox()
        Me.TextBox2 = New TextBox()
        Me.Button1 = New Button()
        Me.Button2 = New Button()
        Me.Label1.Location = New Point(16, 16)
        Me.Label1.Text = "User Name"
        Me.Label2.Location = New Point(16, 48)
        Me.Label2.Text = "Password"
        Me.TextBox1.Location = New Point(120, 16)
        Me.TextBox2.Location = New Point(120, 48)
        Me.TextBox2.PasswordChar = "*"c
        Me.Button1.Location = New Point(40, 88)
        Me.Button1.Text = "Login"
        Me.Button2.Location = New Point(128, 88)
        Me.Button2.Text = "Cancel"
        Me.AcceptButton = Me.Button1
        Me.CancelButton = Me.Button2
        Me.ClientSize = New Size(240, 124)
        Me.Controls.AddRange(New Control() {Me.Label1, Me.Label2, Me.TextBox1, Me.TextBox2, Me.Button1, Me.Button2})
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = "Login"
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        strsql = "SELECT * FROM Users WHERE UserName = @UserName AND UserPassword = @UserPassword"
        da = New OleDbDataAdapter(strsql, oledbcon)
        ' The typed text is passed as named parameters rather than joined into the SQL.
        da.SelectCommand.Parameters.AddWithValue("@UserName", TextBox1.Text)
        da.SelectCommand.Parameters.AddWithValue("@UserPassword", TextBox2.Text)
        dt = New DataTable
        da.Fill(dt)
        ' Any matching row counts as a valid sign-in; no row shows the error and leaves the form
        ' open for another try.
        If dt.Rows.Count = 0 Then
            MessageBox.Show("Invalid user name or password.", Me.Text)
        Else
            Me.Hide()
            My.Forms.Menu.Show()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        Application.Exit()
    End Sub
End Class

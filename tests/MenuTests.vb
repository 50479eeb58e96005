Imports System.IO

' Drives PESO's forms as a user would, each test on a fresh database made from Data.sql.
Public Class MenuTests
    Implements IDisposable

    ' Opens Login in a new folder that is MyModule's ..\Database, holding only Data.sql.
    Private Shared Function Start() As Login
        ' Each call moves the current folder into a new random Database folder, so no database
        ' file exists yet and the first connection builds a fresh one from Data.sql.
        Environment.CurrentDirectory = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName(), "Database")).FullName
        ' The connection reads Data.sql from beside the database file, so the script is copied
        ' here from the test output folder.
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data.sql"), "Data.sql")
        Dim login As New Login
        login.Show()
        ' Only the user name is filled in; callers set the password, or leave it empty to get a
        ' refused sign-in.
        login.TextBox1.Text = "admin"
        Return login
    End Function

    Private Shared Function SignIn() As Menu
        Dim login As Login = Start()
        login.TextBox2.Text = "admin"
        ' PerformClick runs the handler at once, so the menu is already shown when it returns.
        login.Button1.PerformClick()
        Return PESO.My.Forms.Menu
    End Function

    ' Clicks, answering each message box shown, past the third with No so that a question asked
    ' without end fails; returns how many were shown.
    Private Shared Function Click(item As Object, Optional answer As String = "OK") As Integer
        Dim shown As Integer
        ' Message boxes are modal and block PerformClick until they close, so this timer, which
        ' still ticks inside the box's message loop, answers them.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                ' The boxes are found by form type name, and the list is copied first because
                ' clicking a button closes a box and changes OpenForms.
                For Each box As Form In Application.OpenForms.OfType(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                    shown += 1
                    ' Ampersands are stripped because button text may carry a mnemonic marker;
                    ' from the fourth box on, No is clicked whatever the answer.
                    box.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = If(shown > 3, "No", answer)).PerformClick()
                Next
            End Sub
        timer.Start()
        item.PerformClick()
        timer.Stop()
        Return shown
    End Function

    Private Shared Sub Close()
        ' Closing the current form runs its Closed handler, which must show the menu again.
        cur.Close()
        Assert.True(PESO.My.Forms.Menu.Visible)
    End Sub

    ' Opens Employers or Register through the menu item, saves the rows there and closes it.
    Private Shared Sub Add(item As MenuItem, ParamArray rows As Object()())
        item.PerformClick()
        For Each row As Object() In rows
            ' The rows go straight into the first table of the data set that the form just loaded,
            ' as if they had been typed into the grid.
            ds.Tables(0).Rows.Add(row)
        Next
        ' Save shows a box only when the update throws, so zero boxes means every row was stored.
        Assert.Equal(0, Click(cur.Controls.OfType(Of Button).Single()))
        Close()
    End Sub

    Private Shared Function Employer(company As String, opening As String) As Object()
        ' The values follow the column order of the loaded Employers table, so the company goes
        ' second and the opening fifth.
        Return {Nothing, company, Nothing, Nothing, opening, 2}
    End Function

    Private Shared Function Applicant(name As String) As Object()
        Return {Nothing, name}
    End Function

    ' Puts Acme's Clerk opening and Ana Cruz on file, and places her there through Placed.
    Private Shared Function Place() As Menu
        Dim menu As Menu = SignIn()
        Add(menu.MenuItem6, Employer("Acme", "Clerk"))
        Add(menu.MenuItem10, Applicant("Ana Cruz"))
        menu.MenuItem14.PerformClick()
        Assert.Equal(1, Click(CType(cur, Placed).Button1))
        Close()
        Return menu
    End Function

    Private Shared Function Rows(sql As String) As DataRowCollection
        Dim table As New DataTable
        ' This reads the database file directly, bypassing the forms, so the assertions see what
        ' was actually stored.
        Call New Mono.Data.Sqlite.SqliteDataAdapter(sql, "Data Source=Data.mdb").Fill(table)
        Return table.Rows
    End Function

    ' Takes out of the queue the quit that Application.Exit posts, where it would end the next
    ' message box at once, and closes what the test left open.
    Public Sub Dispose() Implements IDisposable.Dispose
        Application.DoEvents()
        ' The list is copied because disposing a form removes it from OpenForms.
        For Each form As Form In Application.OpenForms.OfType(Of Form).ToList()
            form.Dispose()
        Next
    End Sub

    <Fact>
    Public Sub LoginOpensTheMenuOnlyForAUserOnFile()
        Dim login As Login = Start()
        ' With an empty password the query finds no user, so one error box appears and Login stays
        ' visible.
        Assert.Equal(1, Click(login.Button1))
        Assert.True(login.Visible)
        login.TextBox2.Text = "admin"
        login.Button1.PerformClick()
        Assert.False(login.Visible)
        Assert.True(PESO.My.Forms.Menu.Visible)
    End Sub

    <Fact>
    Public Sub CancelOnLoginEndsTheProgram()
        Start().Button2.PerformClick()
        Assert.Empty(Application.OpenForms)
    End Sub

    <Fact>
    Public Sub LogOffShowsANewLoginThatBringsTheSameMenuBack()
        Dim menu As Menu = SignIn()
        menu.MenuItem2.PerformClick()
        Dim login As Login = cur
        ' Logging off hides the menu rather than closing it, so the same instance can come back.
        Assert.False(menu.Visible)
        login.TextBox1.Text = "admin"
        login.TextBox2.Text = "admin"
        login.Button1.PerformClick()
        ' Signing in again must show the same default Menu instance, not a new one.
        Assert.Same(menu, PESO.My.Forms.Menu)
        Assert.True(menu.Visible)
    End Sub

    <Fact>
    Public Sub ExitAsksOnceAndEndsTheProgramOnlyOnYes()
        Dim menu As Menu = SignIn()
        ' No keeps the program running; the test then asks again and answers Yes.
        Assert.Equal(1, Click(menu.MenuItem4, "No"))
        Assert.True(menu.Visible)
        Assert.Equal(1, Click(menu.MenuItem4, "Yes"))
        Assert.Empty(Application.OpenForms)
    End Sub

    <Fact>
    Public Sub EmployersSavesEditsAndDeletesButRefusesARowWithoutACompany()
        Dim menu As Menu = SignIn()
        Add(menu.MenuItem6, Employer("Acme", "Clerk"), Employer("Bolt", "Driver"))
        menu.MenuItem6.PerformClick()
        ' Acme's Vacancies becomes 3 and Bolt is deleted.
        ds.Tables(0).Rows(0)("Vacancies") = 3
        ds.Tables(0).Rows(1).Delete()
        ' A row with no company makes Update fail, which shows one error box.
        ds.Tables(0).Rows.Add(Employer(Nothing, "Cook"))
        Assert.Equal(1, Click(CType(cur, Employers).Button1))
        ' Only Acme with 3 remains, so the edit and the delete were stored before the nameless row
        ' failed; SQLite returns integers as Long.
        Assert.Equal({"Acme", 3L}, Rows("SELECT Company, Vacancies FROM Employers").Cast(Of DataRow).Single().ItemArray)
    End Sub

    <Fact>
    Public Sub ListShowsOnlyTheOpeningsThatMatchThePick()
        Dim menu As Menu = SignIn()
        Add(menu.MenuItem6, Employer("Acme", "Clerk"), Employer("Bolt", "Driver"), Employer("Cole", "Clerk"))
        menu.MenuItem8.PerformClick()
        Dim list As List = cur
        Assert.Equal(3, dv.Count)
        Assert.Equal({"Clerk", "Driver"}, list.ListBox1.Items.Cast(Of String))
        ' Setting SelectedItem raises SelectedIndexChanged, which filters the view.
        list.ListBox1.SelectedItem = "Clerk"
        Assert.Equal({"Acme", "Cole"}, dv.Cast(Of DataRowView).Select(Function(row) row("Company")))
        Close()
    End Sub

    <Fact>
    Public Sub RegisterWithFlagOneStoresNewApplicantsFromAnEmptyGrid()
        Dim menu As Menu = SignIn()
        Add(menu.MenuItem10, Applicant("Ana Cruz"))
        menu.MenuItem10.PerformClick()
        ' Reopened, the form starts empty even though the applicant is stored, as the next line
        ' confirms.
        Assert.Empty(ds.Tables(0).Rows)
        Assert.Equal("Ana Cruz", Rows("SELECT ApplicantName FROM Applicants")(0)(0))
    End Sub

    <Fact>
    Public Sub RegisterWithFlagTwoShowsEveryApplicantReadOnly()
        Dim menu As Menu = SignIn()
        Add(menu.MenuItem10, Applicant("Ana Cruz"), Applicant("Ben Reyes"))
        menu.MenuItem12.PerformClick()
        Dim register As Register = cur
        Assert.Equal(2, ds.Tables(0).Rows.Count)
        Assert.True(register.DataGridView1.ReadOnly)
        Assert.False(register.Button1.Visible)
    End Sub

    <Fact>
    Public Sub PlacedStoresThePickedApplicantOpeningAndDate()
        Place()
        ' On a fresh database the placement ID, applicant ID and employer ID are each 1, and the
        ' date is today, the picker's default.
        Assert.Equal({1L, 1L, 1L, Date.Today}, Rows("SELECT * FROM Placement")(0).ItemArray)
    End Sub

    <Fact>
    Public Sub PlacedWithNothingToPickSaysSoAndStoresNothing()
        SignIn().MenuItem14.PerformClick()
        Assert.Equal(1, Click(CType(cur, Placed).Button1))
        Assert.Empty(Rows("SELECT * FROM Placement"))
    End Sub

    <Fact>
    Public Sub ViewPlacementShowsEachPlacementWithItsNames()
        Place().MenuItem16.PerformClick()
        ' The join replaces the stored IDs with the applicant's name, company and opening.
        Assert.Equal({"Ana Cruz", "Acme", "Clerk", Date.Today}, dt.Rows(0).ItemArray)
        Close()
    End Sub

    <Fact>
    Public Sub ReportsShowTheTableOfEachFlagUnderItsTitle()
        Dim menu As Menu = Place()
        ' Each tuple pairs a report menu item with its expected title and first column name.
        For Each report In {(menu.MenuItem18, "Company Report", "Company"), (menu.MenuItem20, "Placement Report", "ApplicantName"), (menu.MenuItem22, "Registration Report", "ApplicantID")}
            report.Item1.PerformClick()
            Assert.Equal(report.Item2, cur.Text)
            Assert.Equal(report.Item3, dt.Columns(0).ColumnName)
            ' Place stored one employer, one applicant and one placement, so each report has
            ' exactly one row.
            Assert.Single(dt.Rows)
            Close()
        Next
    End Sub
End Class

' Main navigation form: each menu item builds a new form, stores it in the shared cur variable,
' hides this menu and shows the new form. Before a Register or Report form is built, the shared
' flag is set (1 or 2 for Register, 1, 2 or 3 for Report), so it already holds the right value
' when that form starts up. Closing this form asks for confirmation, and either cancels the close
' or ends the whole application.
Imports System.ComponentModel
Partial Public Class Menu
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' The menu is only hidden, not closed, so Menu_Closing and its exit prompt do not run when
        ' moving to another form.
        cur = New Login
        Me.Hide()
        cur.Show()
    End Sub

    'Declare Variable
    Dim ask As Object

    Private Sub Menu_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' The answer goes into this class's own ask field, which hides the module-level ask of the
        ' same name.
        ask = MessageBox.Show("Are You Sure Want To Exit ?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If ask = DialogResult.No Then
            e.Cancel = True
        Else
            ' The handler is detached first so the prompt is not shown again if exiting the
            ' application raises Closing for this form once more.
            RemoveHandler MyBase.Closing, AddressOf Menu_Closing
            Application.Exit()
        End If
    End Sub 'Menu_Closing

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        ' Closing goes through Menu_Closing, so exiting from the menu still asks for confirmation.
        Me.Close()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        cur = New Employers
        Me.Hide()
        cur.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        cur = New List
        Me.Hide()
        cur.Show()
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        ' The flag is set before New Register so the value is in place while the new form is
        ' constructed.
        flag = 1
        cur = New Register
        Me.Hide()
        cur.Show()
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        flag = 2
        cur = New Register
        Me.Hide()
        cur.Show()
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        cur = New Placed
        Me.Hide()
        cur.Show()
    End Sub

    Private Sub MenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem16.Click
        cur = New View_Placement
        Me.Hide()
        cur.Show()
    End Sub

    Private Sub MenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem18.Click
        flag = 1
        cur = New Report
        Me.Hide()
        cur.Show()
    End Sub

    Private Sub MenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem20.Click
        flag = 2
        cur = New Report
        Me.Hide()
        cur.Show()
    End Sub

    Private Sub MenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem22.Click
        flag = 3
        cur = New Report
        Me.Hide()
        cur.Show()
    End Sub


End Class

''' <summary>
''' Collects a username and password, checks them through Local.Database, and on success opens
''' frmMain for the returned user ID before closing itself. While the check runs, the inputs and
''' buttons are disabled and a status label reports progress. On failure they are re-enabled with an
''' error message, and focus returns to the username. The OK button stays enabled only while both
''' fields contain non-blank text.
''' </summary>
Public Class frmUser

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub ButCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCancel.Click
        Call Me.Close()
    End Sub

    Private Sub ButOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOK.Click

        'Disable Controls
        txtUsername.Enabled = False
        txtPassword.Enabled = False
        ButOK.Enabled = False
        ButCancel.Enabled = False

        'Set Status
        labStatus.Text = "Please Wait: Checking Login Information"

        'Check Login Details
        Dim obj_db As New Local.Database
        ' Both values are trimmed before the check; a returned ID above zero counts as a valid
        ' login, and anything else falls through to the retry path below.
        Dim CurrentUserID As Long = obj_db.Check_Login_Details(txtUsername.Text.Trim, txtPassword.Text.Trim)

        'Launch Application 
        If CurrentUserID > 0 Then

            'Set Status
            labStatus.Text = "Please Wait: Launching Application"

            'Launch
            Dim frm_Main As New frmMain(CurrentUserID)
            Try
                ' ShowDialog blocks here until the main form closes, so the login form only closes
                ' after the application session ends.
                frm_Main.ShowDialog()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

            'Close Form
            Me.Close()
            Exit Sub

        End If

        'Set Status
        labStatus.Text = "* Invalid Login Information Specified, Please Retry"

        'Enable Controls
        txtUsername.Enabled = True
        txtPassword.Enabled = True
        ButOK.Enabled = True
        ButCancel.Enabled = True

        Me.txtUsername.Focus()

    End Sub

    Private Sub frmUser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtUsername.CharacterCasing = CharacterCasing.Upper
    End Sub

    Private Sub txtDetails_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPassword.GotFocus, txtUsername.GotFocus
        DirectCast(sender, TextBox).SelectAll()
    End Sub

    Private Sub txtDetails_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPassword.TextChanged, txtUsername.TextChanged
        ButOK.Enabled = (txtUsername.Text.Trim.Length > 0 And txtPassword.Text.Trim.Length > 0)
    End Sub
End Class

''' <summary>
''' Dialog for choosing one of the current user's schemes: Load binds the user's schemes from the
''' database to the list and reselects the index given to the constructor, and OK is enabled only
''' while a scheme is selected.
''' </summary>
Public Class frmSchemes
    Private CurrentUserID As Long = -1
    Private SelectedSchemeIndex As Long = -1
    Public Sub New(ByVal UserID As Long, ByVal SchemeIndex As Long)
        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()
        Me.CurrentUserID = UserID
        Me.SelectedSchemeIndex = SchemeIndex
    End Sub
    Private Sub ButOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButOK.Click
        Me.DialogResult = DialogResult.OK
    End Sub
    Private Sub frmSchemes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim db As New Reports.Local.Database
        Dim ds As DataSet = db.Get_UserSchemes(Me.CurrentUserID)

        If ds.Tables.Count > 0 Then
            Me.lstSchemes.DataSource = ds.Tables(0)
            ' A saved index at or past the item count becomes -1, so the dialog opens with no
            ' scheme selected.
            Me.lstSchemes.SelectedIndex = IIf(Me.SelectedSchemeIndex < Me.lstSchemes.Items.Count, Me.SelectedSchemeIndex, -1)
        End If
    End Sub
    Private Sub lstSchemes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstSchemes.SelectedIndexChanged
        Me.ButOK.Enabled = Me.lstSchemes.SelectedIndex >= 0
    End Sub
End Class

''' <summary>
''' Loads the schemes returned for the user ID given to the constructor into a list, lets the user
''' pick a start and end date, and closes with DialogResult.OK. Load reads the scheme and date
''' fields set before it runs, and the date handlers keep those fields and the end date's minimum in
''' step with the pickers.
''' </summary>
Public Class frmCanvassReportByScheme
    Private CurrentUserID As Int64 = -1
    Private SelectedStartDate As Date = Date.Now
    Private SelectedEndDate As Date = Date.Now
    Private SelectedScheme As Int64 = -1

    Public Sub New(ByVal UserID As Int64)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.CurrentUserID = UserID
    End Sub

    Private Sub ButOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOK.Click
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub frmCanvassReportByScheme_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim db As New Local.Database
        Dim dsSchemes As DataSet
        dsSchemes = db.Get_UserSchemes_All(CurrentUserID)

        If dsSchemes.Tables.Count > 0 Then
            Me.lstScheme.DataSource = dsSchemes.Tables(0)
            ' While SelectedScheme is still -1, -1 is below any item count, so the index is set to
            ' -1.
            Me.lstScheme.SelectedIndex = IIf(SelectedScheme < Me.lstScheme.Items.Count, SelectedScheme, -1)
            SelectedScheme = Me.lstScheme.SelectedValue
            ' OK is enabled only once a scheme table has been bound.
            Me.ButOK.Enabled = True
        End If

        Me.dateEndDate.MinDate = Me.dateStartDate.Value
        Me.dateEndDate.Value = SelectedStartDate.AddDays(1)

    End Sub

    Private Sub dateEndDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dateEndDate.ValueChanged
        ' .Date drops the time of day, so only the calendar day is kept.
        SelectedEndDate = Me.dateEndDate.Value.Date
    End Sub

    Private Sub dateStartDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dateStartDate.ValueChanged
        SelectedStartDate = Me.dateStartDate.Value.Date
        ' MinDate is moved first, so choosing start day 5 makes day 5 the lowest end date and then
        ' sets the end to day 6.
        Me.dateEndDate.MinDate = Me.dateStartDate.Value
        Me.dateEndDate.Value = SelectedStartDate.AddDays(1)
    End Sub
End Class

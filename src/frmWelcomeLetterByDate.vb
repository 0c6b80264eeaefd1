' Dialog for a start and end date that keeps the end picker no earlier than the start and resets
' the end to the day after each newly chosen start.
Option Strict On

Public Class frmWelcomeLetterByDate
    Dim SelectedStartDate As Date = Date.Now
    Dim SelectedEndDate As Date = Date.Now

    Private Sub ButOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOK.Click

        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub frmWelcomeLetterByDate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        dateEndDate.Value = SelectedStartDate.AddDays(1)

    End Sub

    Private Sub dateEndDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dateEndDate.ValueChanged

        SelectedEndDate = dateEndDate.Value.Date

    End Sub

    Private Sub dateStartDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dateStartDate.ValueChanged

        SelectedStartDate = dateStartDate.Value.Date

        ' MinDate is raised before Value is set, so the end picker never holds a date earlier than
        ' the start.
        dateEndDate.MinDate = dateStartDate.Value

        dateEndDate.Value = SelectedStartDate.AddDays(1)

    End Sub
End Class

' A dialog that loads canvassers from the database into a list and lets the user choose a start
' and end date. The end date is kept one day after the start date, and the ValueChanged handlers
' copy the picker values into the Selected fields; OK closes the dialog with DialogResult.OK.
Imports Reports.Database


Public Class frmCanvassReportByDate
    Dim SelectedStartDate As Date = Date.Now
    Dim SelectedEndDate As Date = Date.Now
    Dim SelectedCanvasser As Long = -1


    Private Sub ButOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOK.Click
        Me.DialogResult = DialogResult.OK

    End Sub

    Private Sub frmCanvassReportByDate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim oDB As New Local.Database
        Dim ds As DataSet = oDB.Get_Canvassers

        If ds.Tables.Count > 0 Then
            Me.lstCanvasser.DataSource = ds.Tables(0)
            SelectedCanvasser = CType(Me.lstCanvasser.SelectedValue, Long)
            Me.ButOK.Enabled = True

        End If

        Me.dateEndDate.MinDate = Me.dateStartDate.Value
        ' At load, SelectedStartDate still holds Date.Now from its initializer, time of day
        ' included. Setting the end picker fires its ValueChanged handler, which stores that day's
        ' midnight in SelectedEndDate.
        Me.dateEndDate.Value = SelectedStartDate.AddDays(1)

    End Sub

    Private Sub dateEndDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dateEndDate.ValueChanged
        Me.SelectedEndDate = Me.dateEndDate.Value.Date

    End Sub

    Private Sub dateStartDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dateStartDate.ValueChanged
        Me.SelectedStartDate = Me.dateStartDate.Value.Date
        ' MinDate is set before Value. A start of 14:00 on some day gives an end of 00:00 the next
        ' day, which stays above the new minimum of 14:00 on the start day.
        Me.dateEndDate.MinDate = Me.dateStartDate.Value
        Me.dateEndDate.Value = SelectedStartDate.AddDays(1)

    End Sub
End Class

' Dialog for choosing a month and a payment year, both defaulting to the current date; OK sets an
' OK dialog result, which closes a modally shown form.
Imports Reports.Database
Public Class frmMonthlyProgressReport
    Private CurrentUserID As Long = -1
    Private SelectedSchemeIndex As Long = -1

    Public Sub New(ByVal UserID As Long, ByVal SchemeIndex As Long)

        ' This call is required by the designer.
        InitializeComponent()

        CurrentUserID = UserID
        SelectedSchemeIndex = SchemeIndex

        ' Add any initialization after the InitializeComponent() call.


    End Sub

    Private Sub ButOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOK.Click
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub frmMonthlyProgressReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DB As New Local.Database
        Dim Data As DataSet

        ' MonthName with False yields the full month name, so the current month is selected only
        ' if the list holds names in that form.
        lstMonth.SelectedItem = MonthName(Now.Month, False)

        'populate the years combobox
        Data = DB.Get_PaymentYears_Data
        If Data.Tables.Count > 0 Then
            lstYear.DataSource = Data.Tables(0)
            lstYear.SelectedValue = DateTime.Now.Year
        End If

        ' When the current year is absent from the payment years, no item gets selected, so fall
        ' back to the first year.
        If lstYear.Items.Count > 0 Then
            If lstYear.SelectedIndex = -1 Then lstYear.SelectedIndex = 0
        End If
    End Sub
End Class

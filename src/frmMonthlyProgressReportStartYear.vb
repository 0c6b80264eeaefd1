' Dialog for choosing one of the user's schemes and a payment year; the schemes come from the user
' ID given to the constructor, and the year defaults to the current one. OK sets an OK dialog
' result.
Imports Reports.Database
Public Class frmMonthlyProgressReportStartYear
    Private CurrentUserID As Long = -1
    Private SelectedSchemeIndex As Long = -1

    Public Sub New(ByVal UserID As Long)

        ' This call is required by the designer.
        InitializeComponent()

        CurrentUserID = UserID

        ' Add any initialization after the InitializeComponent() call.


    End Sub

    Private Sub ButOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOK.Click
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub frmMonthlyProgressReportStartYear_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DB As New Local.Database
        Dim Data As DataSet

        'populate schemes
        Data = DB.Get_UserSchemes_All(CurrentUserID)
        If Data.Tables.Count > 0 Then
            lstSchemes.DataSource = Data.Tables(0)
            ' Preselect the first scheme so that one is chosen whenever the user has any.
            If lstSchemes.Items.Count > 0 Then lstSchemes.SelectedIndex = 0
        End If

        'populate the years combobox
        Data = DB.Get_PaymentYears_Data
        If Data.Tables.Count > 0 Then
            lstYear.DataSource = Data.Tables(0)
            lstYear.SelectedValue = DateTime.Now.Year
        End If

        ' If the current year is not in the list, fall back to the first year so a year is always
        ' chosen.
        If lstYear.Items.Count > 0 Then
            If lstYear.SelectedIndex = -1 Then lstYear.SelectedIndex = 0
        End If
    End Sub
End Class

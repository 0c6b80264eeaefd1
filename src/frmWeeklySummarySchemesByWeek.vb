''' <summary>
''' Dialog like frmWeeklySummarySchemes, with a week list as well. The caller passes the user ID and
''' a preferred scheme index to the constructor. Load binds the user's schemes and the payment years
''' from the local database. It then defaults the month to the current month, the week and pickup to
''' their first entries, and the year to the current one. OK sets DialogResult.OK and is enabled
''' only while a scheme is selected.
''' </summary>
Public Class frmWeeklySummarySchemesByWeek
    Private CurrentUserID As Long = -1
    Private SelectedSchemeIndex As Long = -1

    Public Sub New(ByVal UserID As Long, ByVal SchemeIndex As Long)
        MyBase.New()
        InitializeComponent()
        Me.CurrentUserID = UserID
        Me.SelectedSchemeIndex = SchemeIndex
    End Sub

    Private Sub ButOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButOK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub frmWeeklySummarySchemesByWeek_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Database As New Global.Reports.Local.Database
        Dim data As DataSet

        data = Database.Get_UserSchemes_All(CurrentUserID)
        If data.Tables.Count > 0 Then
            Me.lstSchemes.DataSource = data.Tables(0)
            ' An index at or past the item count, such as 4 with two schemes, becomes -1. Then no
            ' scheme is selected, and OK stays disabled until the user picks one.
            Me.lstSchemes.SelectedIndex = CInt(IIf(Me.SelectedSchemeIndex < Me.lstSchemes.Items.Count, Me.SelectedSchemeIndex, -1))
        End If

        Me.lstMonth.SelectedItem = MonthName(Now.Month, False)
        Me.lstWeek.SelectedIndex = 0
        data = Database.Get_PaymentYears_Data()
        If data.Tables.Count > 0 Then
            Me.lstYear.DataSource = data.Tables(0)
            Me.lstYear.SelectedValue = Now.Year
        End If
        If Me.lstYear.Items.Count > 0 Then
            ' This falls back to the first year when the current year matched no row of the
            ' payment years table.
            If Me.lstYear.SelectedIndex = -1 Then
                Me.lstYear.SelectedIndex = 0
            End If
        End If
        Me.lstPickup.SelectedIndex = 0
    End Sub

    Private Sub lstSchemes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSchemes.SelectedIndexChanged
        Me.ButOK.Enabled = (Me.lstSchemes.SelectedIndex >= 0)
    End Sub
End Class

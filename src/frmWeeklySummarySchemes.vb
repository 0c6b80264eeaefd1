''' <summary>
''' Dialog that gathers a scheme, month, year and pickup choice for the user passed to the
''' constructor. The constructor stores the user ID and a preferred scheme index. Load then fills
''' the scheme and year lists from the local database and sets default choices. OK closes with
''' DialogResult.OK, and it is enabled only while a scheme is selected.
''' </summary>
Public Class frmWeeklySummarySchemes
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

    Private Sub frmWeeklySummarySchemes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Database As New Global.Reports.Local.Database
        Dim data As DataSet

        data = Database.Get_UserSchemes_All(CurrentUserID)
        If data.Tables.Count > 0 Then
            Me.lstSchemes.DataSource = data.Tables(0)
            ' The stored index is reused only when it is below the item count. For example, index
            ' 5 with three schemes becomes -1, which leaves no scheme selected and the OK button
            ' disabled.
            Me.lstSchemes.SelectedIndex = CInt(IIf(Me.SelectedSchemeIndex < Me.lstSchemes.Items.Count, Me.SelectedSchemeIndex, -1))
        End If

        Me.lstMonth.SelectedItem = MonthName(Now.Month, False)

        data = Database.Get_PaymentYears_Data()
        If data.Tables.Count > 0 Then
            Me.lstYear.DataSource = data.Tables(0)
            Me.lstYear.SelectedValue = Now.Year
        End If
        If Me.lstYear.Items.Count > 0 Then
            ' If setting SelectedValue to the current year selected no row, the first year is used
            ' instead.
            If Me.lstYear.SelectedIndex = -1 Then
                Me.lstYear.SelectedIndex = 0
            End If
        End If

        Me.lstPickup.SelectedIndex = 0
    End Sub

    Private Sub lstSchemes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSchemes.SelectedIndexChanged
        ' This runs on every selection change, including the ones made in Load, so OK always
        ' matches whether a scheme is selected.
        Me.ButOK.Enabled = (Me.lstSchemes.SelectedIndex >= 0)
    End Sub
End Class

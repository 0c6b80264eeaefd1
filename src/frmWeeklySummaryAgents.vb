''' <summary>
''' Dialog that lets the user pick an agent, month, year and pickup option for a weekly summary, and
''' it returns OK once an agent is chosen. On load it fills the agent list for the current user and
''' the year list from the database, with month and year defaulting to today.
''' </summary>
Public Class frmWeeklySummaryAgents

    Dim CurrentUserID As Long = -1
    Dim SelectedAgentIndex As Long = -1

    Public Sub New(ByVal UserID As Long, ByVal SchemeIndex As Long)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        CurrentUserID = UserID

    End Sub

    Private Sub ButOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub frmWeeklySummaryAgents_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Get Details
        Dim objDB As New Local.Database

        'Get Agent Data
        Dim ds_Agents As DataSet = objDB.Get_Agents(CurrentUserID)
        If ds_Agents.Tables.Count > 0 Then
            'Load List Box
            lstAgents.DataSource = ds_Agents.Tables(0)
            ' Clearing the selection after binding raises SelectedIndexChanged, which leaves OK
            ' disabled until the user picks an agent.
            lstAgents.SelectedIndex = -1
        End If

        Me.lstMonth.SelectedItem = MonthName(Date.Now.Month)

        'Get Years Data
        Dim ds_Years As DataSet = objDB.Get_PaymentYears_Data()
        If ds_Years.Tables.Count > 0 Then
            lstYear.DataSource = ds_Years.Tables(0)
            lstYear.SelectedValue = Date.Now.Year
        End If

        ' If the current year is not among the bound values, SelectedValue leaves no selection, so
        ' the first year is used instead.
        If lstYear.Items.Count > 0 AndAlso lstYear.SelectedIndex = -1 Then
            lstYear.SelectedIndex = 0
        End If

        Me.lstPickup.SelectedIndex = 0

    End Sub

    Private Sub lstAgents_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstAgents.SelectedIndexChanged
        ButOK.Enabled = (lstAgents.SelectedIndex >= 0)
    End Sub

End Class

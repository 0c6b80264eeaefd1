' Dialog that lets a user pick one of their schemes and a month, with OK enabled only while a
' scheme is selected, and OK closing the form with an OK result.
Option Explicit On

Imports Reports.Database

Public Class frmWeeklySummarySO
    Dim CurrentUserID As Long = -1
    Dim SelectedSchemeIndex As Long = -1

    Public Sub New(ByVal UserID As Long, ByVal SchemeIndex As Long)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        CurrentUserID = UserID
        SelectedSchemeIndex = SchemeIndex

    End Sub

    Private Sub ButOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOK.Click

        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub frmWeeklySummarySO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim oDB As Local.Database = New Local.Database

        Dim dsSchemes As DataSet = oDB.Get_UserSchemes_All(CurrentUserID)

        If dsSchemes.Tables.Count > 0 Then
            lstSchemes.DataSource = dsSchemes.Tables(0)
            ' The stored index is used only when it is below the item count; otherwise nothing is
            ' selected, so index 5 with three schemes gives -1. Without Option Strict, the Object
            ' returned by IIf converts implicitly.
            lstSchemes.SelectedIndex = IIf(SelectedSchemeIndex < lstSchemes.Items.Count, SelectedSchemeIndex, -1)
        End If

        lstMonth.SelectedItem = MonthName(Date.Now.Month, False)

    End Sub

    Private Sub lstSchemes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstSchemes.SelectedIndexChanged

        ButOK.Enabled = (lstSchemes.SelectedIndex >= 0)

    End Sub

End Class

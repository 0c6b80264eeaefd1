''' <summary>
''' Dialog for choosing a scheme and a print option. Load binds the current user's schemes from the
''' database, then restores both the scheme index and the what-to-print index given to the
''' constructor. OK is enabled only while a print option is selected, whatever the scheme selection.
''' </summary>
Public Class frmSchemesStatus
    Private CurrentUserID As Long = -1
    Private SelectedSchemeIndex As Long = -1
    Private SelectedRoundIndex As Long = -1
    Private SelectedWhatToPrintIndex As Long = -1

    Public Sub New(ByVal UserID As Long, ByVal SchemeIndex As Long, ByVal WhatToPrintIndex As Long)
        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()
        Me.CurrentUserID = UserID
        Me.SelectedSchemeIndex = SchemeIndex
        Me.SelectedWhatToPrintIndex = WhatToPrintIndex
    End Sub
    Private Sub ButOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButOK.Click
        Me.DialogResult = DialogResult.OK
    End Sub
    Private Sub frmSchemesStatus_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim db As New Reports.Local.Database
        Dim ds As DataSet = db.Get_UserSchemes(Me.CurrentUserID)

        If ds.Tables.Count > 0 Then
            Me.lstSchemes.DataSource = ds.Tables(0)
            Me.lstSchemes.SelectedIndex = IIf(Me.SelectedSchemeIndex < Me.lstSchemes.Items.Count, Me.SelectedSchemeIndex, -1)
            ' The print option is restored only when the scheme query returned a table; an index
            ' beyond the list's items falls back to -1.
            Me.lstWhatToPrint.SelectedIndex = IIf(Me.SelectedWhatToPrintIndex < Me.lstWhatToPrint.Items.Count, Me.SelectedWhatToPrintIndex, -1)
        End If
    End Sub

    Private Sub lstWhatToPrint_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstWhatToPrint.SelectedIndexChanged
        Me.ButOK.Enabled = Me.lstWhatToPrint.SelectedIndex >= 0
    End Sub
End Class

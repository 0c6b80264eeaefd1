' Dialog for choosing a scheme, one of its rounds and what to print, restoring earlier selections
' that are passed in as list indices. Load fills the schemes for the user, each scheme change
' reloads that scheme's rounds, and OK is enabled only while a print choice is selected.
Imports Reports.Database
Public Class frmSchemeRounds

    Dim CurrentUserID As Long = -1
    Dim SelectedSchemeIndex As Long = -1
    Dim SelectedRoundIndex As Long = -1
    Dim SelectedWhatToPrintIndex As Long = -1

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The indices are kept here and applied in Load, once the lists hold data.
    ''' </summary>
    Public Sub New(ByVal UserID As Long, ByVal SchemeIndex As Long, ByVal RoundIndex As Long, ByVal WhatToPrintIndex As Long)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()


        CurrentUserID = UserID
        SelectedSchemeIndex = SchemeIndex
        SelectedRoundIndex = RoundIndex
        SelectedWhatToPrintIndex = WhatToPrintIndex

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub ButOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOK.Click
        DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub frmSchemeRounds_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim db As New Local.Database
        Dim schemes As DataSet

        schemes = db.Get_UserSchemes(CurrentUserID)
        If schemes.Tables.Count > 0 Then
            lstSchemes.DataSource = schemes.Tables(0)
            ' IIf gives -1 when a saved index lies beyond its list, which clears that selection.
            ' Binding and selecting a scheme run the scheme handler, which loads the rounds before
            ' the next line checks their count. For example, a saved round index of 2 selects the
            ' third round when there are three rounds, and clears the selection when there are
            ' only two.
            lstSchemes.SelectedIndex = IIf(SelectedSchemeIndex < lstSchemes.Items.Count, SelectedSchemeIndex, -1)
            lstRounds.SelectedIndex = IIf(SelectedRoundIndex < lstRounds.Items.Count, SelectedRoundIndex, -1)
            lstWhatToPrint.SelectedIndex = IIf(SelectedWhatToPrintIndex < lstWhatToPrint.Items.Count, SelectedWhatToPrintIndex, -1)
        End If


    End Sub

    Private Sub lstSchemes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSchemes.SelectedIndexChanged
        Dim db As New Local.Database
        Dim rounds As DataSet

        ' Rounds are fetched by the scheme list's SelectedValue, and the first one is preselected.
        rounds = db.Get_Rounds(lstSchemes.SelectedValue)
        If rounds.Tables.Count > 0 Then
            lstRounds.DataSource = rounds.Tables(0)
            If lstRounds.Items.Count > 0 Then lstRounds.SelectedIndex = 0
        End If
    End Sub

#End Region

    Private Sub lstWhatToPrint_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstWhatToPrint.SelectedIndexChanged

        ButOK.Enabled = (lstWhatToPrint.SelectedIndex >= 0)

    End Sub
End Class

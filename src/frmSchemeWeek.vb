''' <summary>
''' Dialog that lets the current user pick one of their schemes and then one draw of that scheme,
''' reopening on the scheme and draw indexes passed to the constructor. Load binds the user's
''' schemes from the database. Each scheme selection records that scheme's ParentID and reloads the
''' draw list for it. The draw list is owner-drawn to show each row's week number, and OK is enabled
''' only while a draw is selected.
''' </summary>
Public Class frmSchemeWeek
    Private CurrentUserID As Long = -1
    Private SelectedSchemeIndex As Long = -1
    Private SelectedDrawIndex As Long = -1
    ''' <summary>
    ''' Public, and set from the chosen scheme row's ParentID column; stays -1 if no scheme is ever
    ''' selected.
    ''' </summary>
    Public SelectedParentID As Long = -1

    Public Sub New(ByVal UserID As Long, ByVal SchemeIndex As Long, ByVal DrawIndex As Long)
        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()
        Me.CurrentUserID = UserID
        Me.SelectedSchemeIndex = SchemeIndex
        Me.SelectedDrawIndex = DrawIndex
    End Sub
    Private Sub ButOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButOK.Click
        Me.DialogResult = DialogResult.OK
    End Sub
    Private Sub frmSchemeWeek_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim db As New Reports.Local.Database
        Dim ds As DataSet = db.Get_UserSchemes(Me.CurrentUserID)

        If ds.Tables.Count > 0 Then
            Me.lstSchemes.DataSource = ds.Tables(0)

            ' Owner drawing hands every row's painting to lstDraws_DrawItem, which supplies the
            ' week-number text.
            Me.lstDraws.DrawMode = DrawMode.OwnerDrawFixed

            ' Selecting a scheme raises lstSchemes_SelectedIndexChanged when the index changes,
            ' which binds the draw list, so this must run before the draw index is restored. A
            ' saved index past the end, e.g. 5 with 3 schemes, falls back to -1.
            Me.lstSchemes.SelectedIndex = IIf(Me.SelectedSchemeIndex < Me.lstSchemes.Items.Count, Me.SelectedSchemeIndex, -1)
            Me.lstDraws.SelectedIndex = IIf(Me.SelectedDrawIndex < Me.lstDraws.Items.Count, Me.SelectedDrawIndex, -1)
        End If
    End Sub
    Private Sub lstDraws_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles lstDraws.DrawItem
        Dim g As Graphics = e.Graphics
        Dim s As String = ""
        Try
            If Me.lstSchemes.SelectedIndex >= 0 Then
                Me.lstDraws.Enabled = True
                ' The text is the row's WeekNumber parsed as a Long, so "07" shows as 7; a parse
                ' failure or an e.Index of -1 goes to the Catch and leaves the row blank.
                s = Long.Parse(DirectCast(Me.lstDraws.Items(e.Index), DataRowView)("WeekNumber").ToString).ToString
            Else
                Me.lstDraws.Enabled = False
            End If
        Catch ex As Exception
            System.Diagnostics.Trace.WriteLine(ex.ToString)
        End Try

        If (e.State And DrawItemState.Selected) <> 0 Then
            g.FillRectangle(SystemBrushes.Highlight, e.Bounds)
            g.DrawString(s, Me.lstDraws.Font, SystemBrushes.HighlightText, e.Bounds)
        Else
            g.FillRectangle(Brushes.White, e.Bounds)
            g.DrawString(s, Me.lstDraws.Font, SystemBrushes.ControlText, e.Bounds)
        End If
    End Sub


    Private Sub lstDraws_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstDraws.SelectedIndexChanged
        Me.ButOK.Enabled = Me.lstDraws.SelectedIndex >= 0
    End Sub

    Private Sub lstSchemes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstSchemes.SelectedIndexChanged
        Dim db As New Reports.Local.Database
        Dim lstSchemesRowView As DataRowView
        Dim ds As New DataSet

        If Me.lstSchemes.SelectedIndex >= 0 Then
            Me.lstDraws.Enabled = True
            lstSchemesRowView = CType(Me.lstSchemes.SelectedItem, DataRowView)
            ' The row view's ParentID is kept, and SelectedValue is converted with CLng to fetch
            ' this scheme's draws.
            Me.SelectedParentID = CType(lstSchemesRowView("ParentID"), Long)
            ds = db.Get_Draws(CLng(Me.lstSchemes.SelectedValue))

            If ds.Tables.Count > 0 Then
                Me.lstDraws.DataSource = ds.Tables(0)
                ' Preselecting the first draw enables OK through lstDraws_SelectedIndexChanged.
                If Me.lstDraws.Items.Count > 0 Then Me.lstDraws.SelectedIndex = 0
            End If
        Else
            Me.lstDraws.Enabled = False
        End If

    End Sub
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWeeklySummarySchemesByWeek
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lstPickup = New System.Windows.Forms.ComboBox
        Me.lblPickup = New System.Windows.Forms.Label
        Me.lstMonth = New System.Windows.Forms.ComboBox
        Me.lblMonth = New System.Windows.Forms.Label
        Me.lstSchemes = New System.Windows.Forms.ComboBox
        Me.labScheme = New System.Windows.Forms.Label
        Me.ButCancel = New System.Windows.Forms.Button
        Me.ButOK = New System.Windows.Forms.Button
        Me.lstWeek = New System.Windows.Forms.ComboBox
        Me.lblWeek = New System.Windows.Forms.Label
        Me.lstYear = New System.Windows.Forms.ComboBox
        Me.lblYear = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lstPickup
        '
        Me.lstPickup.DisplayMember = "Name"
        Me.lstPickup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstPickup.Items.AddRange(New Object() {"All", "Normal Pickup", "First Pickup", "Second Pickup"})
        Me.lstPickup.Location = New System.Drawing.Point(105, 130)
        Me.lstPickup.Name = "lstPickup"
        Me.lstPickup.Size = New System.Drawing.Size(175, 21)
        Me.lstPickup.TabIndex = 19
        Me.lstPickup.ValueMember = "ID"
        '
        'lblPickup
        '
        Me.lblPickup.Location = New System.Drawing.Point(18, 133)
        Me.lblPickup.Name = "lblPickup"
        Me.lblPickup.Size = New System.Drawing.Size(53, 15)
        Me.lblPickup.TabIndex = 18
        Me.lblPickup.Text = "Pickup"
        '
        'lstMonth
        '
        Me.lstMonth.DisplayMember = "Name"
        Me.lstMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstMonth.Items.AddRange(New Object() {"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"})
        Me.lstMonth.Location = New System.Drawing.Point(105, 76)
        Me.lstMonth.Name = "lstMonth"
        Me.lstMonth.Size = New System.Drawing.Size(175, 21)
        Me.lstMonth.TabIndex = 17
        Me.lstMonth.ValueMember = "ID"
        '
        'lblMonth
        '
        Me.lblMonth.Location = New System.Drawing.Point(18, 79)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Size = New System.Drawing.Size(53, 15)
        Me.lblMonth.TabIndex = 16
        Me.lblMonth.Text = "Month"
        '
        'lstSchemes
        '
        Me.lstSchemes.DisplayMember = "Name"
        Me.lstSchemes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstSchemes.Location = New System.Drawing.Point(105, 22)
        Me.lstSchemes.Name = "lstSchemes"
        Me.lstSchemes.Size = New System.Drawing.Size(270, 21)
        Me.lstSchemes.TabIndex = 15
        Me.lstSchemes.ValueMember = "ID"
        '
        'labScheme
        '
        Me.labScheme.Location = New System.Drawing.Point(18, 25)
        Me.labScheme.Name = "labScheme"
        Me.labScheme.Size = New System.Drawing.Size(75, 15)
        Me.labScheme.TabIndex = 14
        Me.labScheme.Text = "Scheme"
        '
        'ButCancel
        '
        Me.ButCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButCancel.Location = New System.Drawing.Point(399, 52)
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButCancel.TabIndex = 13
        Me.ButCancel.Text = "Cancel"
        '
        'ButOK
        '
        Me.ButOK.Enabled = False
        Me.ButOK.Location = New System.Drawing.Point(399, 19)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(75, 23)
        Me.ButOK.TabIndex = 12
        Me.ButOK.Text = "OK"
        '
        'lstWeek
        '
        Me.lstWeek.DisplayMember = "Name"
        Me.lstWeek.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstWeek.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.lstWeek.Location = New System.Drawing.Point(105, 49)
        Me.lstWeek.Name = "lstWeek"
        Me.lstWeek.Size = New System.Drawing.Size(95, 21)
        Me.lstWeek.TabIndex = 21
        Me.lstWeek.ValueMember = "ID"
        '
        'lblWeek
        '
        Me.lblWeek.Location = New System.Drawing.Point(18, 52)
        Me.lblWeek.Name = "lblWeek"
        Me.lblWeek.Size = New System.Drawing.Size(53, 15)
        Me.lblWeek.TabIndex = 20
        Me.lblWeek.Text = "Week"
        '
        'lstYear
        '
        Me.lstYear.DisplayMember = "Year"
        Me.lstYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstYear.Items.AddRange(New Object() {"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"})
        Me.lstYear.Location = New System.Drawing.Point(105, 103)
        Me.lstYear.Name = "lstYear"
        Me.lstYear.Size = New System.Drawing.Size(175, 21)
        Me.lstYear.TabIndex = 23
        Me.lstYear.ValueMember = "Year"
        '
        'lblYear
        '
        Me.lblYear.Location = New System.Drawing.Point(18, 106)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(53, 15)
        Me.lblYear.TabIndex = 22
        Me.lblYear.Text = "Year"
        '
        'frmWeeklySummarySchemesByWeek
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(493, 170)
        Me.Controls.Add(Me.lstYear)
        Me.Controls.Add(Me.lblYear)
        Me.Controls.Add(Me.lstWeek)
        Me.Controls.Add(Me.lblWeek)
        Me.Controls.Add(Me.lstPickup)
        Me.Controls.Add(Me.lblPickup)
        Me.Controls.Add(Me.lstMonth)
        Me.Controls.Add(Me.lblMonth)
        Me.Controls.Add(Me.lstSchemes)
        Me.Controls.Add(Me.labScheme)
        Me.Controls.Add(Me.ButCancel)
        Me.Controls.Add(Me.ButOK)
        Me.Name = "frmWeeklySummarySchemesByWeek"
        Me.Text = "Top Draw - Select Scheme, Month & Week"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstPickup As System.Windows.Forms.ComboBox
    Friend WithEvents lblPickup As System.Windows.Forms.Label
    Friend WithEvents lstMonth As System.Windows.Forms.ComboBox
    Friend WithEvents lblMonth As System.Windows.Forms.Label
    Friend WithEvents lstSchemes As System.Windows.Forms.ComboBox
    Friend WithEvents labScheme As System.Windows.Forms.Label
    Friend WithEvents ButCancel As System.Windows.Forms.Button
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents lstWeek As System.Windows.Forms.ComboBox
    Friend WithEvents lblWeek As System.Windows.Forms.Label
    Friend WithEvents lstYear As System.Windows.Forms.ComboBox
    Friend WithEvents lblYear As System.Windows.Forms.Label
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWeeklySummaryAgents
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWeeklySummaryAgents))
        Me.lstYear = New System.Windows.Forms.ComboBox
        Me.lblYear = New System.Windows.Forms.Label
        Me.lstPickup = New System.Windows.Forms.ComboBox
        Me.lblPickup = New System.Windows.Forms.Label
        Me.lstMonth = New System.Windows.Forms.ComboBox
        Me.lblMonth = New System.Windows.Forms.Label
        Me.lstAgents = New System.Windows.Forms.ComboBox
        Me.labAgent = New System.Windows.Forms.Label
        Me.ButCancel = New System.Windows.Forms.Button
        Me.ButOK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lstYear
        '
        Me.lstYear.DisplayMember = "Year"
        Me.lstYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstYear.Items.AddRange(New Object() {"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"})
        Me.lstYear.Location = New System.Drawing.Point(105, 72)
        Me.lstYear.Name = "lstYear"
        Me.lstYear.Size = New System.Drawing.Size(175, 21)
        Me.lstYear.TabIndex = 23
        Me.lstYear.ValueMember = "Year"
        '
        'lblYear
        '
        Me.lblYear.Location = New System.Drawing.Point(18, 75)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(53, 15)
        Me.lblYear.TabIndex = 22
        Me.lblYear.Text = "Year"
        '
        'lstPickup
        '
        Me.lstPickup.DisplayMember = "Name"
        Me.lstPickup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstPickup.Items.AddRange(New Object() {"All", "Normal Pickup", "First Pickup", "Second Pickup"})
        Me.lstPickup.Location = New System.Drawing.Point(105, 99)
        Me.lstPickup.Name = "lstPickup"
        Me.lstPickup.Size = New System.Drawing.Size(175, 21)
        Me.lstPickup.TabIndex = 21
        Me.lstPickup.ValueMember = "ID"
        '
        'lblPickup
        '
        Me.lblPickup.Location = New System.Drawing.Point(18, 102)
        Me.lblPickup.Name = "lblPickup"
        Me.lblPickup.Size = New System.Drawing.Size(53, 15)
        Me.lblPickup.TabIndex = 20
        Me.lblPickup.Text = "Pickup"
        '
        'lstMonth
        '
        Me.lstMonth.DisplayMember = "Name"
        Me.lstMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstMonth.Items.AddRange(New Object() {"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"})
        Me.lstMonth.Location = New System.Drawing.Point(105, 45)
        Me.lstMonth.Name = "lstMonth"
        Me.lstMonth.Size = New System.Drawing.Size(175, 21)
        Me.lstMonth.TabIndex = 19
        Me.lstMonth.ValueMember = "ID"
        '
        'lblMonth
        '
        Me.lblMonth.Location = New System.Drawing.Point(18, 48)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Size = New System.Drawing.Size(53, 15)
        Me.lblMonth.TabIndex = 18
        Me.lblMonth.Text = "Month"
        '
        'lstAgents
        '
        Me.lstAgents.DisplayMember = "Name"
        Me.lstAgents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstAgents.Location = New System.Drawing.Point(105, 18)
        Me.lstAgents.Name = "lstAgents"
        Me.lstAgents.Size = New System.Drawing.Size(270, 21)
        Me.lstAgents.TabIndex = 17
        Me.lstAgents.ValueMember = "ID"
        '
        'labAgent
        '
        Me.labAgent.Location = New System.Drawing.Point(18, 21)
        Me.labAgent.Name = "labAgent"
        Me.labAgent.Size = New System.Drawing.Size(75, 15)
        Me.labAgent.TabIndex = 16
        Me.labAgent.Text = "Agent"
        '
        'ButCancel
        '
        Me.ButCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButCancel.Location = New System.Drawing.Point(399, 48)
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButCancel.TabIndex = 15
        Me.ButCancel.Text = "Cancel"
        '
        'ButOK
        '
        Me.ButOK.Enabled = False
        Me.ButOK.Location = New System.Drawing.Point(399, 15)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(75, 23)
        Me.ButOK.TabIndex = 14
        Me.ButOK.Text = "OK"
        '
        'frmWeeklySummaryAgents
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(493, 141)
        Me.Controls.Add(Me.lstYear)
        Me.Controls.Add(Me.lblYear)
        Me.Controls.Add(Me.lstPickup)
        Me.Controls.Add(Me.lblPickup)
        Me.Controls.Add(Me.lstMonth)
        Me.Controls.Add(Me.lblMonth)
        Me.Controls.Add(Me.lstAgents)
        Me.Controls.Add(Me.labAgent)
        Me.Controls.Add(Me.ButCancel)
        Me.Controls.Add(Me.ButOK)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmWeeklySummaryAgents"
        Me.Text = "Top Draw - Select Agent"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstYear As System.Windows.Forms.ComboBox
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents lstPickup As System.Windows.Forms.ComboBox
    Friend WithEvents lblPickup As System.Windows.Forms.Label
    Friend WithEvents lstMonth As System.Windows.Forms.ComboBox
    Friend WithEvents lblMonth As System.Windows.Forms.Label
    Friend WithEvents lstAgents As System.Windows.Forms.ComboBox
    Friend WithEvents labAgent As System.Windows.Forms.Label
    Friend WithEvents ButCancel As System.Windows.Forms.Button
    Friend WithEvents ButOK As System.Windows.Forms.Button
End Class

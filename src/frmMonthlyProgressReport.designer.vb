<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMonthlyProgressReport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMonthlyProgressReport))
        Me.lstYear = New System.Windows.Forms.ComboBox
        Me.lblYear = New System.Windows.Forms.Label
        Me.lstMonth = New System.Windows.Forms.ComboBox
        Me.lblMonth = New System.Windows.Forms.Label
        Me.ButCancel = New System.Windows.Forms.Button
        Me.ButOK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lstYear
        '
        Me.lstYear.DisplayMember = "Year"
        Me.lstYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstYear.Items.AddRange(New Object() {"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"})
        Me.lstYear.Location = New System.Drawing.Point(101, 45)
        Me.lstYear.Name = "lstYear"
        Me.lstYear.Size = New System.Drawing.Size(175, 21)
        Me.lstYear.TabIndex = 21
        Me.lstYear.ValueMember = "Year"
        '
        'lblYear
        '
        Me.lblYear.Location = New System.Drawing.Point(14, 48)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(53, 15)
        Me.lblYear.TabIndex = 20
        Me.lblYear.Text = "Year"
        '
        'lstMonth
        '
        Me.lstMonth.DisplayMember = "Name"
        Me.lstMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstMonth.Items.AddRange(New Object() {"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"})
        Me.lstMonth.Location = New System.Drawing.Point(101, 18)
        Me.lstMonth.Name = "lstMonth"
        Me.lstMonth.Size = New System.Drawing.Size(175, 21)
        Me.lstMonth.TabIndex = 19
        Me.lstMonth.ValueMember = "ID"
        '
        'lblMonth
        '
        Me.lblMonth.Location = New System.Drawing.Point(14, 21)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Size = New System.Drawing.Size(53, 15)
        Me.lblMonth.TabIndex = 18
        Me.lblMonth.Text = "Month"
        '
        'ButCancel
        '
        Me.ButCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButCancel.Location = New System.Drawing.Point(393, 49)
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButCancel.TabIndex = 15
        Me.ButCancel.Text = "Cancel"
        '
        'ButOK
        '
        Me.ButOK.Location = New System.Drawing.Point(393, 16)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(75, 23)
        Me.ButOK.TabIndex = 14
        Me.ButOK.Text = "OK"
        '
        'frmMonthlyProgressReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 99)
        Me.Controls.Add(Me.lstYear)
        Me.Controls.Add(Me.lblYear)
        Me.Controls.Add(Me.lstMonth)
        Me.Controls.Add(Me.lblMonth)
        Me.Controls.Add(Me.ButCancel)
        Me.Controls.Add(Me.ButOK)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMonthlyProgressReport"
        Me.Text = "Top Draw - Select Month & Year"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstYear As System.Windows.Forms.ComboBox
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents lstMonth As System.Windows.Forms.ComboBox
    Friend WithEvents lblMonth As System.Windows.Forms.Label
    Friend WithEvents ButCancel As System.Windows.Forms.Button
    Friend WithEvents ButOK As System.Windows.Forms.Button
End Class

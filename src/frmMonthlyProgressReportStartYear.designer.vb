<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMonthlyProgressReportStartYear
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMonthlyProgressReportStartYear))
        Me.lstYear = New System.Windows.Forms.ComboBox
        Me.lblYear = New System.Windows.Forms.Label
        Me.ButCancel = New System.Windows.Forms.Button
        Me.ButOK = New System.Windows.Forms.Button
        Me.lstSchemes = New System.Windows.Forms.ComboBox
        Me.labScheme = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lstYear
        '
        Me.lstYear.DisplayMember = "Year"
        Me.lstYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstYear.Items.AddRange(New Object() {"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"})
        Me.lstYear.Location = New System.Drawing.Point(102, 50)
        Me.lstYear.Name = "lstYear"
        Me.lstYear.Size = New System.Drawing.Size(175, 21)
        Me.lstYear.TabIndex = 27
        Me.lstYear.ValueMember = "Year"
        '
        'lblYear
        '
        Me.lblYear.Location = New System.Drawing.Point(15, 53)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(71, 15)
        Me.lblYear.TabIndex = 26
        Me.lblYear.Text = "Start Year"
        '
        'ButCancel
        '
        Me.ButCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButCancel.Location = New System.Drawing.Point(394, 54)
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButCancel.TabIndex = 23
        Me.ButCancel.Text = "Cancel"
        '
        'ButOK
        '
        Me.ButOK.Location = New System.Drawing.Point(394, 21)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(75, 23)
        Me.ButOK.TabIndex = 22
        Me.ButOK.Text = "OK"
        '
        'lstSchemes
        '
        Me.lstSchemes.DisplayMember = "Name"
        Me.lstSchemes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstSchemes.Location = New System.Drawing.Point(102, 23)
        Me.lstSchemes.Name = "lstSchemes"
        Me.lstSchemes.Size = New System.Drawing.Size(270, 21)
        Me.lstSchemes.TabIndex = 28
        Me.lstSchemes.ValueMember = "ID"
        '
        'labScheme
        '
        Me.labScheme.Location = New System.Drawing.Point(15, 26)
        Me.labScheme.Name = "labScheme"
        Me.labScheme.Size = New System.Drawing.Size(75, 15)
        Me.labScheme.TabIndex = 29
        Me.labScheme.Text = "Scheme"
        '
        'frmMonthlyProgressReportStartYear
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 91)
        Me.Controls.Add(Me.lstSchemes)
        Me.Controls.Add(Me.labScheme)
        Me.Controls.Add(Me.lstYear)
        Me.Controls.Add(Me.lblYear)
        Me.Controls.Add(Me.ButCancel)
        Me.Controls.Add(Me.ButOK)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMonthlyProgressReportStartYear"
        Me.Text = "Top Draw - Select Start Year"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstYear As System.Windows.Forms.ComboBox
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents ButCancel As System.Windows.Forms.Button
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents lstSchemes As System.Windows.Forms.ComboBox
    Friend WithEvents labScheme As System.Windows.Forms.Label
End Class

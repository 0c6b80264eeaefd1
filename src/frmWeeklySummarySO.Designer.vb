<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWeeklySummarySO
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWeeklySummarySO))
        Me.lstMonth = New System.Windows.Forms.ComboBox
        Me.lblMonth = New System.Windows.Forms.Label
        Me.lstSchemes = New System.Windows.Forms.ComboBox
        Me.labScheme = New System.Windows.Forms.Label
        Me.ButCancel = New System.Windows.Forms.Button
        Me.ButOK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lstMonth
        '
        Me.lstMonth.DisplayMember = "Name"
        Me.lstMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstMonth.Items.AddRange(New Object() {"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"})
        Me.lstMonth.Location = New System.Drawing.Point(105, 46)
        Me.lstMonth.Name = "lstMonth"
        Me.lstMonth.Size = New System.Drawing.Size(175, 21)
        Me.lstMonth.TabIndex = 15
        Me.lstMonth.ValueMember = "ID"
        '
        'lblMonth
        '
        Me.lblMonth.Location = New System.Drawing.Point(18, 49)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Size = New System.Drawing.Size(53, 15)
        Me.lblMonth.TabIndex = 14
        Me.lblMonth.Text = "Month"
        '
        'lstSchemes
        '
        Me.lstSchemes.DisplayMember = "Name"
        Me.lstSchemes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstSchemes.Location = New System.Drawing.Point(105, 19)
        Me.lstSchemes.Name = "lstSchemes"
        Me.lstSchemes.Size = New System.Drawing.Size(270, 21)
        Me.lstSchemes.TabIndex = 13
        Me.lstSchemes.ValueMember = "ID"
        '
        'labScheme
        '
        Me.labScheme.Location = New System.Drawing.Point(18, 22)
        Me.labScheme.Name = "labScheme"
        Me.labScheme.Size = New System.Drawing.Size(75, 15)
        Me.labScheme.TabIndex = 12
        Me.labScheme.Text = "Scheme"
        '
        'ButCancel
        '
        Me.ButCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButCancel.Location = New System.Drawing.Point(399, 49)
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButCancel.TabIndex = 11
        Me.ButCancel.Text = "Cancel"
        '
        'ButOK
        '
        Me.ButOK.Enabled = False
        Me.ButOK.Location = New System.Drawing.Point(399, 16)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(75, 23)
        Me.ButOK.TabIndex = 10
        Me.ButOK.Text = "OK"
        '
        'frmWeeklySummarySO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(493, 93)
        Me.Controls.Add(Me.lstMonth)
        Me.Controls.Add(Me.lblMonth)
        Me.Controls.Add(Me.lstSchemes)
        Me.Controls.Add(Me.labScheme)
        Me.Controls.Add(Me.ButCancel)
        Me.Controls.Add(Me.ButOK)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmWeeklySummarySO"
        Me.Text = "CalraNor - Select Scheme & Month"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstMonth As System.Windows.Forms.ComboBox
    Friend WithEvents lblMonth As System.Windows.Forms.Label
    Friend WithEvents lstSchemes As System.Windows.Forms.ComboBox
    Friend WithEvents labScheme As System.Windows.Forms.Label
    Friend WithEvents ButCancel As System.Windows.Forms.Button
    Friend WithEvents ButOK As System.Windows.Forms.Button
End Class

Partial Class frmSchemeWeek
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents labScheme As System.Windows.Forms.Label
    Friend WithEvents ButCancel As System.Windows.Forms.Button
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstSchemes As System.Windows.Forms.ComboBox
    Friend WithEvents lstDraws As System.Windows.Forms.ComboBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSchemeWeek))
        Me.labScheme = New System.Windows.Forms.Label
        Me.ButCancel = New System.Windows.Forms.Button
        Me.ButOK = New System.Windows.Forms.Button
        Me.lstDraws = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lstSchemes = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'labScheme
        '
        Me.labScheme.Location = New System.Drawing.Point(18, 21)
        Me.labScheme.Name = "labScheme"
        Me.labScheme.Size = New System.Drawing.Size(84, 15)
        Me.labScheme.TabIndex = 6
        Me.labScheme.Text = "Scheme"
        '
        'ButCancel
        '
        Me.ButCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButCancel.Location = New System.Drawing.Point(399, 48)
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButCancel.TabIndex = 5
        Me.ButCancel.Text = "Cancel"
        '
        'ButOK
        '
        Me.ButOK.Enabled = False
        Me.ButOK.Location = New System.Drawing.Point(399, 15)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(75, 23)
        Me.ButOK.TabIndex = 4
        Me.ButOK.Text = "OK"
        '
        'lstDraws
        '
        Me.lstDraws.DisplayMember = "WeekNumber"
        Me.lstDraws.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstDraws.Location = New System.Drawing.Point(108, 48)
        Me.lstDraws.Name = "lstDraws"
        Me.lstDraws.Size = New System.Drawing.Size(66, 21)
        Me.lstDraws.TabIndex = 9
        Me.lstDraws.ValueMember = "ID"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(18, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 15)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Week Number"
        '
        'lstSchemes
        '
        Me.lstSchemes.DisplayMember = "Name"
        Me.lstSchemes.FormattingEnabled = True
        Me.lstSchemes.Location = New System.Drawing.Point(108, 21)
        Me.lstSchemes.Name = "lstSchemes"
        Me.lstSchemes.Size = New System.Drawing.Size(273, 21)
        Me.lstSchemes.TabIndex = 11
        Me.lstSchemes.ValueMember = "ID"
        '
        'frmSchemeWeek
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(493, 86)
        Me.Controls.Add(Me.lstSchemes)
        Me.Controls.Add(Me.lstDraws)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.labScheme)
        Me.Controls.Add(Me.ButCancel)
        Me.Controls.Add(Me.ButOK)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSchemeWeek"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Top Draw - Select Scheme & Week Number"
        Me.ResumeLayout(False)

    End Sub

End Class

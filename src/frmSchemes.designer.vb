Partial Class frmSchemes
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents ButCancel As System.Windows.Forms.Button
    Friend WithEvents labScheme As System.Windows.Forms.Label
    Friend WithEvents lstSchemes As System.Windows.Forms.ComboBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSchemes))
        Me.ButOK = New System.Windows.Forms.Button
        Me.ButCancel = New System.Windows.Forms.Button
        Me.labScheme = New System.Windows.Forms.Label
        Me.lstSchemes = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'ButOK
        '
        Me.ButOK.Enabled = False
        Me.ButOK.Location = New System.Drawing.Point(402, 15)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.TabIndex = 0
        Me.ButOK.Text = "OK"
        '
        'ButCancel
        '
        Me.ButCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButCancel.Location = New System.Drawing.Point(402, 48)
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.TabIndex = 1
        Me.ButCancel.Text = "Cancel"
        '
        'labScheme
        '
        Me.labScheme.Location = New System.Drawing.Point(21, 21)
        Me.labScheme.Name = "labScheme"
        Me.labScheme.Size = New System.Drawing.Size(75, 15)
        Me.labScheme.TabIndex = 2
        Me.labScheme.Text = "Scheme"
        '
        'lstSchemes
        '
        Me.lstSchemes.DisplayMember = "Name"
        Me.lstSchemes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstSchemes.Location = New System.Drawing.Point(108, 18)
        Me.lstSchemes.Name = "lstSchemes"
        Me.lstSchemes.Size = New System.Drawing.Size(270, 21)
        Me.lstSchemes.TabIndex = 3
        Me.lstSchemes.ValueMember = "ID"
        '
        'frmSchemes
        '
        Me.AcceptButton = Me.ButOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.ButCancel
        Me.ClientSize = New System.Drawing.Size(493, 86)
        Me.Controls.Add(Me.lstSchemes)
        Me.Controls.Add(Me.labScheme)
        Me.Controls.Add(Me.ButCancel)
        Me.Controls.Add(Me.ButOK)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSchemes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Top Draw - Select Scheme"
        Me.ResumeLayout(False)

    End Sub

End Class

Partial Class frmSchemeRounds
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents ButCancel As System.Windows.Forms.Button
    Friend WithEvents labScheme As System.Windows.Forms.Label
    Friend WithEvents lstSchemes As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstRounds As System.Windows.Forms.ComboBox
    Friend WithEvents lstWhatToPrint As System.Windows.Forms.ComboBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSchemeRounds))
        Me.ButOK = New System.Windows.Forms.Button
        Me.ButCancel = New System.Windows.Forms.Button
        Me.labScheme = New System.Windows.Forms.Label
        Me.lstSchemes = New System.Windows.Forms.ComboBox
        Me.lstRounds = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lstWhatToPrint = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'ButOK
        '
        Me.ButOK.Enabled = False
        Me.ButOK.Location = New System.Drawing.Point(402, 15)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.TabIndex = 4
        Me.ButOK.Text = "OK"
        '
        'ButCancel
        '
        Me.ButCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButCancel.Location = New System.Drawing.Point(402, 48)
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.TabIndex = 5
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
        Me.lstSchemes.TabIndex = 1
        Me.lstSchemes.ValueMember = "ID"
        '
        'lstRounds
        '
        Me.lstRounds.DisplayMember = "Name"
        Me.lstRounds.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstRounds.Location = New System.Drawing.Point(108, 48)
        Me.lstRounds.Name = "lstRounds"
        Me.lstRounds.Size = New System.Drawing.Size(270, 21)
        Me.lstRounds.TabIndex = 2
        Me.lstRounds.ValueMember = "ID"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(21, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 15)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Round"
        '
        'lstWhatToPrint
        '
        Me.lstWhatToPrint.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstWhatToPrint.Items.AddRange(New Object() {"Active Customers", "Cancelled Customers", "Both Active & Cancelled Customers", "First Pickup", "Second Pickup"})
        Me.lstWhatToPrint.Location = New System.Drawing.Point(108, 78)
        Me.lstWhatToPrint.Name = "lstWhatToPrint"
        Me.lstWhatToPrint.Size = New System.Drawing.Size(270, 21)
        Me.lstWhatToPrint.TabIndex = 3
        '
        'frmSchemeRounds
        '
        Me.AcceptButton = Me.ButOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.ButCancel
        Me.ClientSize = New System.Drawing.Size(493, 116)
        Me.Controls.Add(Me.lstWhatToPrint)
        Me.Controls.Add(Me.lstRounds)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lstSchemes)
        Me.Controls.Add(Me.labScheme)
        Me.Controls.Add(Me.ButCancel)
        Me.Controls.Add(Me.ButOK)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSchemeRounds"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Top Draw - Select Scheme & Round"
        Me.ResumeLayout(False)

    End Sub

End Class

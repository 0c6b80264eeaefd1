Partial Class frmUser
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents ButCancel As System.Windows.Forms.Button
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents labUsername As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtUsername As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents labStatus As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmUser))
        Me.ButCancel = New System.Windows.Forms.Button
        Me.ButOK = New System.Windows.Forms.Button
        Me.labUsername = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtUsername = New System.Windows.Forms.TextBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.labStatus = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'ButCancel
        '
        Me.ButCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButCancel.Location = New System.Drawing.Point(402, 48)
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.TabIndex = 4
        Me.ButCancel.Text = "Cancel"
        '
        'ButOK
        '
        Me.ButOK.Enabled = False
        Me.ButOK.Location = New System.Drawing.Point(402, 15)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.TabIndex = 3
        Me.ButOK.Text = "OK"
        '
        'labUsername
        '
        Me.labUsername.Location = New System.Drawing.Point(21, 21)
        Me.labUsername.Name = "labUsername"
        Me.labUsername.Size = New System.Drawing.Size(75, 15)
        Me.labUsername.TabIndex = 4
        Me.labUsername.Text = "Username"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(21, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 15)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Password"
        '
        'txtUsername
        '
        Me.txtUsername.Location = New System.Drawing.Point(108, 18)
        Me.txtUsername.MaxLength = 20
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(171, 20)
        Me.txtUsername.TabIndex = 1
        Me.txtUsername.Text = ""
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(108, 45)
        Me.txtPassword.MaxLength = 20
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(171, 20)
        Me.txtPassword.TabIndex = 2
        Me.txtPassword.Text = ""
        '
        'labStatus
        '
        Me.labStatus.ForeColor = System.Drawing.Color.Red
        Me.labStatus.Location = New System.Drawing.Point(111, 84)
        Me.labStatus.Name = "labStatus"
        Me.labStatus.Size = New System.Drawing.Size(363, 15)
        Me.labStatus.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(288, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 15)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "(Case Sensitive)"
        '
        'frmUser
        '
        Me.AcceptButton = Me.ButOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.ButCancel
        Me.ClientSize = New System.Drawing.Size(493, 116)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.labStatus)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.txtUsername)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.labUsername)
        Me.Controls.Add(Me.ButCancel)
        Me.Controls.Add(Me.ButOK)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmUser"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Top Draw - Login"
        Me.ResumeLayout(False)

    End Sub

End Class

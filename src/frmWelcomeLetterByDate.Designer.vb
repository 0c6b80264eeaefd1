<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWelcomeLetterByDate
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
        Me.dateEndDate = New System.Windows.Forms.DateTimePicker
        Me.lbEndDate = New System.Windows.Forms.Label
        Me.dateStartDate = New System.Windows.Forms.DateTimePicker
        Me.lblStartDate = New System.Windows.Forms.Label
        Me.ButCancel = New System.Windows.Forms.Button
        Me.ButOK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'dateEndDate
        '
        Me.dateEndDate.Location = New System.Drawing.Point(100, 44)
        Me.dateEndDate.Name = "dateEndDate"
        Me.dateEndDate.Size = New System.Drawing.Size(270, 20)
        Me.dateEndDate.TabIndex = 21
        '
        'lbEndDate
        '
        Me.lbEndDate.Location = New System.Drawing.Point(13, 46)
        Me.lbEndDate.Name = "lbEndDate"
        Me.lbEndDate.Size = New System.Drawing.Size(75, 15)
        Me.lbEndDate.TabIndex = 20
        Me.lbEndDate.Text = "End Date"
        '
        'dateStartDate
        '
        Me.dateStartDate.Location = New System.Drawing.Point(100, 18)
        Me.dateStartDate.Name = "dateStartDate"
        Me.dateStartDate.Size = New System.Drawing.Size(270, 20)
        Me.dateStartDate.TabIndex = 19
        '
        'lblStartDate
        '
        Me.lblStartDate.Location = New System.Drawing.Point(13, 20)
        Me.lblStartDate.Name = "lblStartDate"
        Me.lblStartDate.Size = New System.Drawing.Size(75, 15)
        Me.lblStartDate.TabIndex = 17
        Me.lblStartDate.Text = "Start Date"
        '
        'ButCancel
        '
        Me.ButCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButCancel.Location = New System.Drawing.Point(399, 48)
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButCancel.TabIndex = 18
        Me.ButCancel.Text = "Cancel"
        '
        'ButOK
        '
        Me.ButOK.Location = New System.Drawing.Point(399, 15)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(75, 23)
        Me.ButOK.TabIndex = 16
        Me.ButOK.Text = "OK"
        '
        'frmWelcomeLetterByDate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(493, 91)
        Me.Controls.Add(Me.dateEndDate)
        Me.Controls.Add(Me.lbEndDate)
        Me.Controls.Add(Me.dateStartDate)
        Me.Controls.Add(Me.lblStartDate)
        Me.Controls.Add(Me.ButCancel)
        Me.Controls.Add(Me.ButOK)
        Me.Name = "frmWelcomeLetterByDate"
        Me.Text = "Calranor - Select Date"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dateEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbEndDate As System.Windows.Forms.Label
    Friend WithEvents dateStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblStartDate As System.Windows.Forms.Label
    Friend WithEvents ButCancel As System.Windows.Forms.Button
    Friend WithEvents ButOK As System.Windows.Forms.Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.nudCPUTimer = New System.Windows.Forms.NumericUpDown
        Me.chkAutoCheckWebUpdate = New System.Windows.Forms.CheckBox
        Me.chkUseBeta = New System.Windows.Forms.CheckBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        CType(Me.nudCPUTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Refresh every (ms)"
        '
        'nudCPUTimer
        '
        Me.nudCPUTimer.Location = New System.Drawing.Point(140, 12)
        Me.nudCPUTimer.Maximum = New Decimal(New Integer() {60000, 0, 0, 0})
        Me.nudCPUTimer.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCPUTimer.Name = "nudCPUTimer"
        Me.nudCPUTimer.Size = New System.Drawing.Size(80, 20)
        Me.nudCPUTimer.TabIndex = 0
        Me.nudCPUTimer.Value = New Decimal(New Integer() {400, 0, 0, 0})
        '
        'chkAutoCheckWebUpdate
        '
        Me.chkAutoCheckWebUpdate.AutoSize = True
        Me.chkAutoCheckWebUpdate.Location = New System.Drawing.Point(15, 42)
        Me.chkAutoCheckWebUpdate.Name = "chkAutoCheckWebUpdate"
        Me.chkAutoCheckWebUpdate.TabIndex = 1
        Me.chkAutoCheckWebUpdate.Text = "Check for updates at start"
        '
        'chkUseBeta
        '
        Me.chkUseBeta.AutoSize = True
        Me.chkUseBeta.Location = New System.Drawing.Point(15, 66)
        Me.chkUseBeta.Name = "chkUseBeta"
        Me.chkUseBeta.TabIndex = 2
        Me.chkUseBeta.Text = "Check for beta versions"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(64, 96)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(145, 96)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'frmSettings
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(234, 131)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.nudCPUTimer)
        Me.Controls.Add(Me.chkAutoCheckWebUpdate)
        Me.Controls.Add(Me.chkUseBeta)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings"
        CType(Me.nudCPUTimer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nudCPUTimer As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkAutoCheckWebUpdate As System.Windows.Forms.CheckBox
    Friend WithEvents chkUseBeta As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

End Class

''' <summary>
''' Edits three user settings: load copies them into the controls, and only OK copies the controls
''' back, saves them and sets Form1's Timer1 interval before closing; leaving the dialog any other
''' way changes nothing.
''' </summary>
Public Class frmSettings

    Private Sub frmSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        nudCPUTimer.Value = My.Settings.CPUTimer
        chkAutoCheckWebUpdate.Checked = My.Settings.AutoCheckWebUpdate
        chkUseBeta.Checked = My.Settings.UseBeta
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        My.Settings.CPUTimer = nudCPUTimer.Value
        My.Settings.AutoCheckWebUpdate = chkAutoCheckWebUpdate.Checked
        My.Settings.UseBeta = chkUseBeta.Checked
        My.Settings.Save()
        ' The running monitor takes the new interval at once.
        Form1.Timer1.Interval = My.Settings.CPUTimer
        Me.Close()
    End Sub
End Class

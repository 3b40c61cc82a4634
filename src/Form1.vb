''' <summary>
''' Shows a small CPU monitor that sits in the system tray. A timer copies three performance counter
''' readings into progress bars and percent labels, and double-clicking the tray icon hides or
''' restores the window. On load the form checks a web-hosted version file at most once every
''' fourteen days. A menu item runs the same check on a background worker. CheckForUpDatesViaWeb
''' serves both paths: it returns a status string and leaves the server's version in WebVersion for
''' the caller's prompt.
''' </summary>
Public Class Form1
    Dim isHidden As Boolean = False
    ''' <summary>
    ''' Written by CheckForUpDatesViaWeb once the XML is parsed, and read by the caller's update
    ''' prompt right after that call returns.
    ''' </summary>
    Dim WebVersion As String

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Disabling and then re-enabling restarts the interval, so the next tick is counted from
        ' the end of this update.
        Timer1.Enabled = False
        ' Int rounds down and Math.Max clamps anything below zero, because a ProgressBar throws on
        ' a value outside its range. A reading of 37.8 shows as 37, and -0.4 becomes -1 and then
        ' 0.
        pbCPU1.Value = Math.Max(0, Int(CPU1.NextValue))
        Label4.Text = pbCPU1.Value.ToString & " %"
        pbCPU2.Value = Math.Max(0, Int(CPU2.NextValue))
        Label5.Text = pbCPU2.Value.ToString & " %"
        pbLoad.Value = Math.Max(0, Int(CPUAverage.NextValue))
        Label6.Text = pbLoad.Value.ToString & " %"
        Timer1.Enabled = True
    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        ' The flag toggles visibility. False hides the form, and True shows it again.
        Select Case isHidden
            Case False
                Hide()
                isHidden = True
            Case True
                Show()
                isHidden = False
        End Select
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Closing raises FormClosed, which hides the tray icon.
        Me.Close()
    End Sub

    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' A tray icon left visible keeps Mono from ending the process.
        NotifyIcon1.Visible = False
    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettings()
        If My.Settings.AutoCheckWebUpdate = True Then
            ' If the last check was 15 days ago, adding 14 days gives a time already past, so the
            ' check runs; if it was 10 days ago, the check is skipped. Only a parsed version file
            ' moves LastCheckIn, so a failed check is tried again on the next start.
            If My.Settings.LastCheckIn.AddDays(14) < System.DateTime.Now Then
                Dim UpdateType As String
                If My.Settings.UseBeta = True Then
                    UpdateType = "Beta"
                Else
                    UpdateType = "Release"
                End If
                ' At startup only an available update leads to a prompt; the other results pass
                ' silently.
                Select Case CheckForUpDatesViaWeb(UpdateType)
                    Case "No Network"
                        Exit Select
                    Case "Up To Date"
                        Exit Select
                    Case "Update Available"
                        If MsgBox("Updates Are Available. Do you want to Goto the WebSite." & vbNewLine & "From: " & My.Application.Info.Version.ToString & vbNewLine & "To: " & WebVersion, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            System.Diagnostics.Process.Start("http://www.vendor.example/")
                        End If
                    Case "Error"
                        Exit Select
                End Select
            End If
        End If
    End Sub

    Private Sub LoadSettings()
        ' The interval is in milliseconds, and Interval throws on zero or less, so the setting
        ' must be positive.
        Timer1.Interval = My.Settings.CPUTimer
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        frmAbout.ShowDialog()
    End Sub

    Private Sub CheckForUpdateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckForUpdateToolStripMenuItem.Click
        ' An earlier check that is still running is left to finish, as RunWorkerAsync would throw.
        If bwWebUpdate.IsBusy = False Then bwWebUpdate.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Every return leaves through the Using block, so the event log is disposed on each path.
    ''' </summary>
    Public Function CheckForUpDatesViaWeb(ByVal VersionsType As String) As Object
        Using WebEventLogger As New System.Diagnostics.EventLog("Application", ".", "One Click Backup - Home")
            Try
                ' If the availability test itself fails, the error is logged and the method still
                ' goes on to try the download.
                If My.Computer.Network.IsAvailable = False Then
                    My.Application.Log.WriteEntry("Internet connect is not available, Can check for update.", TraceEventType.Information, 69)
                    Return "NO Network"
                End If
            Catch ex As Exception
                WebEventLogger.WriteEntry(ex.ToString, EventLogEntryType.Error)
                My.Application.Log.WriteEntry(ex.ToString, TraceEventType.Error, 69)
            End Try
            Try

                Dim doc As New System.Xml.XmlDocument
                Dim readerSettings As New System.Xml.XmlReaderSettings
                ' Ignore skips any DTD in the file, where the default Prohibit setting would
                ' throw.
                readerSettings.DtdProcessing = System.Xml.DtdProcessing.Ignore
                Using reader As System.Xml.XmlReader = System.Xml.XmlReader.Create("http://www.vendor.example/2CPUMonitor/Version.xml", readerSettings)
                    doc.Load(reader)
                End Using
                Dim VersionNode As System.Xml.XmlNode
                Dim Major, Minor, Build, Revision As Single
                ' doc("versions") is the first element with that name. Either branch reads the
                ' four fields from its first child and stops. A missing element or field raises an
                ' exception, which the Catch turns into "Error".
                For Each VersionNode In doc("versions")
                    Select Case VersionsType
                        Case "Beta"
                            ' Val reads leading digits and gives 0 for text without any, so "3"
                            ' becomes 3 and "x" becomes 0.
                            Major = Val(VersionNode("main").InnerXml)
                            Minor = Val(VersionNode("secondary").InnerXml)
                            Build = Val(VersionNode("build").InnerXml)
                            Revision = Val(VersionNode("revision").InnerXml)
                            Exit For
                        Case "Release"
                            Major = Val(VersionNode("main").InnerXml)
                            Minor = Val(VersionNode("secondary").InnerXml)
                            Build = Val(VersionNode("build").InnerXml)
                            Revision = Val(VersionNode("revision").InnerXml)
                            Exit For
                    End Select
                Next
                WebVersion = Major & "." & Minor & "." & Build & "." & Revision
                My.Settings.LastCheckIn = System.DateTime.Now
                Select Case True
                    Case My.Application.Info.Version = New Version(Major, Minor, Build, Revision)
                        Return "Up To Date"
                    Case My.Application.Info.Version > New Version(Major, Minor, Build, Revision)
                        Return "Up To Date"
                    Case My.Application.Info.Version < New Version(Major, Minor, Build, Revision)
                        Return "Update Available"
                End Select
            Catch ex As Exception
                WebEventLogger.WriteEntry(ex.ToString, EventLogEntryType.Error)
                My.Application.Log.WriteEntry(ex.ToString, TraceEventType.Error, 69)
            End Try
            ' Reached only after the second Try has failed, since each successful path returns
            ' earlier.
            WebEventLogger.WriteEntry("Was not Able to connect with update Server", EventLogEntryType.Error)
            My.Application.Log.WriteEntry("Was not Able to connect with update Server", TraceEventType.Warning, 70)
            Return "Error"
        End Using
    End Function


    Private Sub SettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsToolStripMenuItem.Click
        frmSettings.ShowDialog()
    End Sub

    ''' <summary>
    ''' Runs on the worker thread started from the menu. It skips the fourteen-day gap and also
    ''' reports up-to-date and error results.
    ''' </summary>
    Private Sub bwWebUpdate_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwWebUpdate.DoWork
        Dim UpdateType As String
        If My.Settings.UseBeta = True Then
            UpdateType = "Beta"
        Else
            UpdateType = "Release"
        End If
        Select Case CheckForUpDatesViaWeb(UpdateType)
            Case "No Network"
                Exit Select
            Case "Up To Date"
                MsgBox("You are Up To Date")
            Case "Update Available"
                If MsgBox("Updates Are Available. Do you want to Goto the WebSite." & vbNewLine & "From: " & My.Application.Info.Version.ToString & vbNewLine & "To: " & WebVersion, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    System.Diagnostics.Process.Start("http://www.vendor.example/")
                End If
            Case "Error"
                MsgBox("Their was a error trying to check for updates. Check your system event Viewer for more info")
        End Select
    End Sub
End Class

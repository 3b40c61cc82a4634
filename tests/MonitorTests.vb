Imports System.IO
Imports System.Windows.Forms
Imports Xunit
Imports _2CPU_Monitor.My

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's forms as My.Forms builds them, on the X display the test command gives,
''' with the update server's stand-in reached through http_proxy.
''' </summary>
Public Class MonitorTests
    Implements IDisposable

    ''' <summary>
    ''' Shared, so the loopback server and proxy are set up once, before any test builds Form1; it
    ''' holds the file that Serve writes.
    ''' </summary>
    Private Shared ReadOnly VersionFile As String = StartUpdateServer()
    Private ReadOnly Settings As MySettings = MySettings.Default
    ''' <summary>
    ''' xUnit builds an instance per test, so this snapshot is retaken before each test, ahead of
    ''' the constructor body; Dispose restores it in this order.
    ''' </summary>
    Private ReadOnly Saved() As Object = {Settings.CPUTimer, Settings.AutoCheckWebUpdate, Settings.UseBeta, Settings.LastCheckIn}

    Private Shared Function StartUpdateServer() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "2CPUMonitor.Tests")
        Directory.CreateDirectory(Path.Combine(folder, "2CPUMonitor"))
        ' Main never returns, so it runs on a background thread; the port must match the proxy
        ' address below.
        Dim server As New Threading.Thread(Sub() UpdateServer.Main({"18731", folder}))
        server.IsBackground = True
        server.Start()
        Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:18731")
        ' Main gives no readiness signal, so a fixed pause lets the listener start.
        Threading.Thread.Sleep(1000)
        Return Path.Combine(folder, "2CPUMonitor", "Version.xml")
    End Function

    Public Sub New()
        ' Keeps Form1's load from starting a web check; the last test turns it back on.
        Settings.AutoCheckWebUpdate = False
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closing lets My.Forms build a fresh Form1 for the next test; the snapshot is then
        ' written back and saved.
        If MyProject.Forms.Form1.Visible Then MyProject.Forms.Form1.Close()
        Settings.CPUTimer = Saved(0)
        Settings.AutoCheckWebUpdate = Saved(1)
        Settings.UseBeta = Saved(2)
        Settings.LastCheckIn = Saved(3)
        Settings.Save()
    End Sub

    Private Shared Sub Serve(ByVal version As Version)
        File.WriteAllText(VersionFile, String.Format("<versions><version><main>{0}</main><secondary>{1}</secondary><build>{2}</build><revision>{3}</revision></version></versions>", version.Major, version.Minor, version.Build, version.Revision))
    End Sub

    ' Runs the action once the dialog that the next call opens is running.
    Private Shared Sub InDialog(ByVal action As Action)
        ' A Windows Forms timer ticks through the message loop that a modal dialog keeps pumping,
        ' so the action runs inside the dialog on the UI thread.
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   timer.Stop()
                                   action()
                               End Sub
        timer.Start()
    End Sub

    <Fact>
    Public Sub TimerFillsBarsAndLabelsFromTheCounters()
        Dim form = MyProject.Forms.Form1
        form.Show()
        ' Cleared labels end the wait only after Timer1 ticks again; DoEvents pumps that tick, for
        ' at most five seconds.
        form.Label4.Text = "" : form.Label5.Text = "" : form.Label6.Text = ""
        Dim until As Date = Date.Now.AddSeconds(5)
        Do While form.Label6.Text = "" AndAlso Date.Now < until
            Application.DoEvents()
        Loop
        Assert.Equal(form.pbCPU1.Value & " %", form.Label4.Text)
        Assert.Equal(form.pbCPU2.Value & " %", form.Label5.Text)
        Assert.Equal(form.pbLoad.Value & " %", form.Label6.Text)
    End Sub

    <Fact>
    Public Sub TrayDoubleClickHidesThenShowsTheWindow()
        Dim form = MyProject.Forms.Form1
        form.Show()
        ' The handler is not public, so reflection calls it, passing Nothing as the event
        ' arguments.
        Dim doubleClick = GetType(_2CPU_Monitor.Form1).GetMethod("NotifyIcon1_MouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        doubleClick.Invoke(form, {form.NotifyIcon1, Nothing})
        Assert.False(form.Visible)
        doubleClick.Invoke(form, {form.NotifyIcon1, Nothing})
        Assert.True(form.Visible)
    End Sub

    <Fact>
    Public Sub ExitClosesTheFormAndHidesTheTrayIcon()
        Dim form = MyProject.Forms.Form1
        form.Show()
        form.ExitToolStripMenuItem.PerformClick()
        Assert.True(form.IsDisposed)
        Assert.False(form.NotifyIcon1.Visible)
    End Sub

    <Fact>
    Public Sub SettingsOkSavesAndAppliesCancelKeeps()
        Dim form = MyProject.Forms.Form1
        form.Show()
        Dim shown As Decimal
        ' Cancel runs first, so the OK round still opens on the stored values.
        For Each button In {"btnCancel", "btnOK"}
            InDialog(Sub()
                         Dim dialog = MyProject.Forms.frmSettings
                         shown = dialog.nudCPUTimer.Value
                         dialog.nudCPUTimer.Value = 1234
                         dialog.chkAutoCheckWebUpdate.Checked = True
                         dialog.chkUseBeta.Checked = Not Saved(2)
                         CType(dialog.Controls(button), Button).PerformClick()
                     End Sub)
            form.SettingsToolStripMenuItem.PerformClick()
            ' Reload drops unsaved changes, so the asserts see only what Save wrote.
            Settings.Reload()
            Assert.Equal(Saved(0), CInt(shown))
            ' True only for OK: interval 1234, auto-check on, beta flipped.
            Assert.Equal(button = "btnOK", Settings.CPUTimer = 1234 AndAlso Settings.AutoCheckWebUpdate AndAlso Settings.UseBeta <> Saved(2))
        Next
        ' OK also handed 1234 to the running form's timer.
        Assert.Equal(1234, form.Timer1.Interval)
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersion()
        Dim version As String = ""
        InDialog(Sub()
                     version = MyProject.Forms.frmAbout.lblVersion.Text
                     MyProject.Forms.frmAbout.btnOK.PerformClick()
                 End Sub)
        MyProject.Forms.Form1.AboutToolStripMenuItem.PerformClick()
        Assert.Contains(MyProject.Application.Info.Version.ToString, version)
    End Sub

    <Fact>
    Public Sub CheckForUpdateComparesTheServedVersion()
        Dim form = MyProject.Forms.Form1
        Dim current As Version = MyProject.Application.Info.Version
        Serve(New Version(current.Major + 1, 0, 0, 0))
        Assert.Equal("Update Available", form.CheckForUpDatesViaWeb("Release"))
        ' An old date lets the later assert prove that the check rewrote it.
        Settings.LastCheckIn = #1/1/2000#
        Serve(current)
        Assert.Equal("Up To Date", form.CheckForUpDatesViaWeb("Beta"))
        Assert.True(Settings.LastCheckIn > Date.Now.AddMinutes(-1))
        File.Delete(VersionFile)
        ' With the file gone the server answers 404, which the check reports as Error.
        Assert.Equal("Error", form.CheckForUpDatesViaWeb("Release"))
        ' From the tray menu, a second click while the first check runs leaves it to finish.
        form.CheckForUpdateToolStripMenuItem.PerformClick()
        form.CheckForUpdateToolStripMenuItem.PerformClick()
        ' Waits up to ten seconds for the worker, closing other open forms on each pass; OpenForms
        ' is copied first because closing a form changes it.
        Dim until As Date = Date.Now.AddSeconds(10)
        Do While form.bwWebUpdate.IsBusy AndAlso Date.Now < until
            For Each box As Form In Application.OpenForms.Cast(Of Form).ToArray()
                If box IsNot form Then box.Invoke(Sub() box.Close())
            Next
            Application.DoEvents()
        Loop
        Assert.False(form.bwWebUpdate.IsBusy)
    End Sub

    <Fact>
    Public Sub LoadChecksOnlyFourteenDaysAfterTheLastCheck()
        Serve(MyProject.Application.Info.Version)
        Settings.AutoCheckWebUpdate = True
        ' Fifteen days back passes the fourteen-day limit, so load runs a check that restamps
        ' LastCheckIn.
        Settings.LastCheckIn = Date.Now.AddDays(-15)
        MyProject.Forms.Form1.Show()
        Assert.True(Settings.LastCheckIn > Date.Now.AddMinutes(-1))
        ' Closing lets the next Show build a new Form1 whose load runs again; thirteen days back
        ' must leave the date alone.
        MyProject.Forms.Form1.Close()
        Dim recent As Date = Date.Now.AddDays(-13)
        Settings.LastCheckIn = recent
        MyProject.Forms.Form1.Show()
        Assert.Equal(recent, Settings.LastCheckIn)
    End Sub
End Class

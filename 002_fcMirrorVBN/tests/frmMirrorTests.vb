' Jobs 2.1 to 2.6: frmMirror shown as its Sub Main runs it, reading a device file through the driver stand-in.
Public Class frmMirrorTests
    Implements IDisposable

    ''' <summary>
    ''' A fresh temporary file per test instance; its path goes into FCSRAS_DEVICE, and each test
    ''' writes the device readings into it.
    ''' </summary>
    Private ReadOnly device As String = Path.GetTempFileName()
    Private form As frmMirror

    Public Sub New()
        ' Set in the constructor, so the variable already holds this test's file when Open shows
        ' the form and its load code first reads the device.
        Environment.SetEnvironmentVariable("FCSRAS_DEVICE", device)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closes the form only if a test left it open, then removes the temporary device file.
        If form IsNot Nothing AndAlso Not form.IsDisposed Then form.Close()
        File.Delete(device)
    End Sub

    Private Function Open(ByVal readings As String) As frmMirror
        File.WriteAllText(device, readings)
        ' The My.Forms property hands back the default instance and creates a new one when none
        ' exists or the last was disposed. The readings are written first, so the form's load code
        ' sees them.
        form = Global.fcMirrorVBN.My.Forms.frmMirror
        form.Show()
        Return form
    End Function

    Private Sub Tick(ByVal readings As String)
        File.WriteAllText(device, readings)
        ' Timer.OnTick is protected, so it is called through reflection. This runs the form's Tick
        ' handler at once against the newly written readings, instead of waiting out the interval.
        GetType(Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form.Timer1, New Object() {EventArgs.Empty})
    End Sub

    Private Shared Sub AssertShows(ByVal f As frmMirror, ByVal text As String, ByVal led1 As String, ByVal led2 As String, ByVal arrow As String)
        Assert.Equal(text, f.lblSmartState.Text)
        ' Colours are compared by their known names, such as "Lime" or "Red".
        Assert.Equal(led1, f.LedDrive1.BackColor.Name)
        Assert.Equal(led2, f.LedDrive2.BackColor.Name)
        Assert.Equal(arrow, f.lblArrow.Text)
    End Sub

    <Theory>
    <InlineData(&H0, "Normal", "Lime", "Lime", "")>
    <InlineData(&H10, "DRIVE1 failure", "Red", "Lime", "")>
    <InlineData(&H11, "DRIVE2 failure", "Lime", "Red", "")>
    <InlineData(&H20, "Currently copying(DRIVE1<-DRIVE2)45%", "Orange", "Lime", "<<")>
    <InlineData(&H21, "Currently copying(DRIVE1->DRIVE2)45%", "Lime", "Orange", ">>")>
    <InlineData(&H30, "Skip recon(DRIVE1)", "Lime", "Lime", "")>
    <InlineData(&H31, "Skip recon(DRIVE2)", "Lime", "Lime", "")>
    <InlineData(&H50, "Patrol reading 45%", "Lime", "Lime", "")>
    Public Sub ShowsEachMirrorStateOfDrive10WithItsProgress(ByVal status As Integer, ByVal text As String, ByVal led1 As String, ByVal led2 As String, ByVal arrow As String)
        ' The status code goes into the file in decimal, so &H20 becomes "mirror 16 32". The 16 is
        ' &H10, and 45 is the progress that the copying and patrol texts end with.
        AssertShows(Open("mirror 16 " & status & vbLf & "progress 16 45" & vbLf), text, led1, led2, arrow)
    End Sub

    <Fact>
    Public Sub CodeWithNoCaseLeavesTheDisplayAsItWas()
        Dim f = Open("mirror 16 32" & vbLf & "progress 16 45" & vbLf)
        ' 18 is &H12, which has no case, so the copying display set from 32 (&H20) at load must
        ' stay exactly as it was.
        Tick("mirror 16 18" & vbLf)
        AssertShows(f, "Currently copying(DRIVE1<-DRIVE2)45%", "Orange", "Lime", "<<")
    End Sub

    <Theory>
    <InlineData(&H20, "Currently copying(DRIVE1<-DRIVE2)")>
    <InlineData(&H21, "Currently copying(DRIVE1->DRIVE2)")>
    <InlineData(&H50, "Patrol reading")>
    Public Sub FailedProgressCallLeavesTheTextWithoutPercent(ByVal status As Integer, ByVal text As String)
        ' With no progress line the progress call fails, so only the text without a percent is
        ' shown.
        Assert.Equal(text, Open("mirror 16 " & status & vbLf).lblSmartState.Text)
    End Sub

    <Fact>
    Public Sub FailedStatusCallShowsNoneMirrorBoard()
        Dim f = Open("mirror 16 33" & vbLf)
        ' An empty file makes the status call fail. The display then falls back to "None mirror
        ' board" with both LEDs white.
        Tick("")
        AssertShows(f, "None mirror board", "White", "White", "")
    End Sub

    <Fact>
    Public Sub RefreshesEveryThirtySeconds()
        Dim f = Open("mirror 16 0" & vbLf)
        Assert.True(f.Timer1.Enabled)
        Assert.Equal(30000, f.Timer1.Interval)
        Tick("mirror 16 16" & vbLf)
        Assert.Equal("DRIVE1 failure", f.lblSmartState.Text)
    End Sub

    <Fact>
    Public Sub OpensDriverInProgramFolderAndClosesItWithTheWindow()
        ' Starting from the temp folder proves that loading the form moved the current directory
        ' to the program folder.
        Directory.SetCurrentDirectory(Path.GetTempPath())
        Dim f = Open("mirror 16 0" & vbLf)
        Assert.Equal(Application.StartupPath, Directory.GetCurrentDirectory())
        f.Close()
        ' The readings are valid, yet the tick after Close must show "None mirror board", which
        ' the test takes as the driver being closed.
        Tick("mirror 16 0" & vbLf)
        Assert.Equal("None mirror board", f.lblSmartState.Text)
    End Sub

    <Fact>
    Public Sub DefInstanceIsTheStartUpFormUntilItIsDisposed()
        ' Cleared so that the form opened next becomes the default instance.
        frmMirror.DefInstance = Nothing
        Dim f = Open("mirror 16 0" & vbLf)
        Assert.Same(f, frmMirror.DefInstance)
        f.Close()
        ' After the close, the getter must yield a new form that is not disposed. It is disposed
        ' here because Dispose only closes the field form.
        Dim replacement = frmMirror.DefInstance
        Assert.NotSame(f, replacement)
        Assert.False(replacement.IsDisposed)
        replacement.Dispose()
    End Sub
End Class

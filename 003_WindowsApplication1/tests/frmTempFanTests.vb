' Jobs 3.1 to 3.5: frmTempFan shown as the program's start runs it, reading a device file through the driver stand-in.
Public Class frmTempFanTests
    Implements IDisposable

    ''' <summary>
    ''' Eight temperatures and eight fan speeds. FAN5's 0 and FAN8's 65535 are the smallest and
    ''' largest values that a low and high byte can hold.
    ''' </summary>
    Private Const Readings As String = "temp 38 41 45 36 52 47 33 30" & vbLf & "fan 2592 2400 3120 1980 0 2832 2700 65535" & vbLf
    Private ReadOnly device As String = Path.GetTempFileName()
    Private form As frmTempFan

    Public Sub New()
        Environment.SetEnvironmentVariable("FCSRAS_DEVICE", device)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If form IsNot Nothing AndAlso Not form.IsDisposed Then form.Close()
        File.Delete(device)
    End Sub

    Private Function Open(ByVal readings As String) As frmTempFan
        File.WriteAllText(device, readings)
        ' The default instance is created anew once the previous one is disposed. The readings are
        ' written before Show, so the load code reads them.
        form = Global.WindowsApplication1.My.Forms.frmTempFan
        form.Show()
        Return form
    End Function

    Private Sub Tick(ByVal readings As String)
        File.WriteAllText(device, readings)
        ' Runs the form's protected timer handler through reflection against the new file
        ' contents, without waiting ten seconds.
        GetType(Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form.Timer1, New Object() {EventArgs.Empty})
    End Sub

    Private Shared Function Texts(ByVal ParamArray labels As Label()) As String()
        ' Returns the label texts in argument order, so the expected arrays line up by index.
        Return Array.ConvertAll(labels, Function(label) label.Text)
    End Function

    <Fact>
    Public Sub ShowsEachTemperatureFromItsIndex()
        Dim f = Open(Readings)
        ' Label _lblTemp_n shows TEMPn+1 with the value at index n, for example _lblTemp_4 shows
        ' "TEMP5 : 52".
        Assert.Equal(New String() {"TEMP1 : 38", "TEMP2 : 41", "TEMP3 : 45", "TEMP4 : 36", "TEMP5 : 52", "TEMP6 : 47", "TEMP7 : 33", "TEMP8 : 30"},
            Texts(f._lblTemp_0, f._lblTemp_1, f._lblTemp_2, f._lblTemp_3, f._lblTemp_4, f._lblTemp_5, f._lblTemp_6, f._lblTemp_7))
    End Sub

    <Fact>
    Public Sub ShowsEachFanFromItsLowAndHighByte()
        Dim f = Open(Readings)
        Assert.Equal(New String() {"FAN1 : 2592", "FAN2 : 2400", "FAN3 : 3120", "FAN4 : 1980", "FAN5 : 0", "FAN6 : 2832", "FAN7 : 2700", "FAN8 : 65535"},
            Texts(f._lblFan_0, f._lblFan_1, f._lblFan_2, f._lblFan_3, f._lblFan_4, f._lblFan_5, f._lblFan_6, f._lblFan_7))
    End Sub

    <Fact>
    Public Sub RefreshesBothGroupsEveryTenSeconds()
        Dim f = Open(Readings)
        Assert.True(f.Timer1.Enabled)
        Assert.Equal(10000, f.Timer1.Interval)
        ' Only the first temperature and first fan change, so each group's first label shows
        ' whether that group was refreshed.
        Tick("temp 60 41 45 36 52 47 33 30" & vbLf & "fan 1000 2400 3120 1980 0 2832 2700 65535" & vbLf)
        Assert.Equal("TEMP1 : 60", f._lblTemp_0.Text)
        Assert.Equal("FAN1 : 1000", f._lblFan_0.Text)
    End Sub

    <Theory>
    <InlineData("fan 1 2 3 4 5 6 7 8", "_lblTemp_0", "_lblTemp_1", "TEMP2 : 41")>
    <InlineData("temp 1 2 3 4 5 6 7 8", "_lblFan_0", "_lblFan_1", "FAN2 : 2400")>
    Public Sub FailedReadShowsNgInFirstLabelAndStopsRefreshing(ByVal failing As String, ByVal first As String, ByVal second As String, ByVal kept As String)
        Open(Readings)
        Tick(failing & vbLf)
        ' InlineData cannot hold controls, so CallByName fetches each label by its name. The
        ' failed group's first label shows NG, its second keeps its value from load, and the timer
        ' stops.
        Assert.Equal("NG", CallByName(form, first, CallType.Get).Text)
        Assert.Equal(kept, CallByName(form, second, CallType.Get).Text)
        Assert.False(form.Timer1.Enabled)
    End Sub

    <Fact>
    Public Sub FailedReadAtLoadStopsRefreshing()
        ' The missing temp line makes the first read fail during load, which already stops the
        ' timer.
        Dim f = Open("fan 1 2 3 4 5 6 7 8" & vbLf)
        Assert.Equal("NG", f._lblTemp_0.Text)
        Assert.False(f.Timer1.Enabled)
    End Sub

    <Fact>
    Public Sub OpensDriverInProgramFolderAndClosesItWithTheWindow()
        Directory.SetCurrentDirectory(Path.GetTempPath())
        Dim f = Open(Readings)
        Assert.Equal(Application.StartupPath, Directory.GetCurrentDirectory())
        f.Close()
        ' Even with good readings, a tick after Close still shows NG in the first temperature
        ' label.
        Tick(Readings)
        Assert.Equal("NG", f._lblTemp_0.Text)
    End Sub
End Class

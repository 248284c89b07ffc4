''' <summary>
''' Run under stubs/nullmodem: the planetarium's end of the pair plays the planetarium, and the
''' main window is connected on COM3 to the telescope it chose.
''' </summary>
Public Class BridgeTests
    Implements IDisposable

    ''' <summary>
    ''' Main is the application's default Form1 instance, so the form, its log and its connection
    ''' carry over from one test to the next; this is why test parallelization is turned off.
    ''' </summary>
    Private ReadOnly Main As Form1 = AppMy.MyProject.Forms.Form1
    ''' <summary>
    ''' The name comes from the PLANETARIUM environment variable, and the constructor treats it as a
    ''' path whose folder also holds COM3.
    ''' </summary>
    Private ReadOnly Planetarium As New IO.Ports.SerialPort(Environment.GetEnvironmentVariable("PLANETARIUM"))

    Public Sub New()
        ' COM3 lies beside the planetarium's end.
        Environment.CurrentDirectory = IO.Path.GetDirectoryName(Planetarium.PortName)
        ' The steps run in a set order. Showing the form runs Form1_Load, which fills the list
        ' with COM1 to COM255 so that "COM3" can be selected. J2000 adjustment is turned off so
        ' replies carry the raw position. An empty DriverId makes Choose give the simulator's id.
        ' Connect then opens COM3 and starts Timer1.
        Planetarium.Open()
        Main.Show()
        Main.ComboBoxAP.SelectedItem = "COM3"
        Main.CheckBoxJ2000.Checked = False
        AppMy.Settings.DriverId = ""
        Main.ButtonChoose.PerformClick()
        Main.ButtonConnect.PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ButtonConnect toggles, so it is clicked only while Timer1 runs; clicking it after a
        ' failed connect would connect again instead.
        If Main.Timer1.Enabled Then Main.ButtonConnect.PerformClick()
        Planetarium.Close()
    End Sub

    ''' <summary>Sends a command and gives the reply, or "" when none comes.</summary>
    Private Function Send(ByVal Cmd As String) As String
        Planetarium.Write(Cmd)
        Dim Until As DateTime = DateTime.Now.AddSeconds(0.5)
        Do While Planetarium.BytesToRead = 0 AndAlso DateTime.Now < Until
            ' Timer1 ticks through this thread's message loop, so without DoEvents Timer1_Tick
            ' would never read the command and no reply could come.
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        ' Commands that get an empty reply, such as :Q and unknown ones, end here after the 0.5 s
        ' wait.
        If Planetarium.BytesToRead = 0 Then Return ""
        Return Planetarium.ReadExisting()
    End Function

    <Fact>
    Public Sub Bridge_AnswersThePlanetariumAndMovesTheTelescope()
        Assert.Equal("1", Send(":Sr 12:34:56.7#"))
        Assert.Equal("1", Send(":Sd -05*06:07#"))
        Assert.Equal("0", Send(":MS#"))
        ' The target is parsed by fixed positions: "12:34:56.7" becomes 12, 34 and "56.7". The
        ' move happens at once, so :GR formats the same position back with one decimal.
        Assert.Equal("12:34:56.7#", Send(":GR#"))
        Assert.Equal("-05*06:07#", Send(":GD#"))
        Send(":Sr 01:02:03.4#")
        Send(":Sd +10*00:00#")
        Assert.EndsWith("#", Send(":CM#"))
        Assert.Equal("01:02:03.4#", Send(":GR#"))
        Assert.Equal("", Send(":Q#"))
        Assert.Equal("", Send(":XX#"))
        ' Each log line is the command, its '#', two spaces, then the reply.
        Assert.Contains(":GD#  -05*06:07#", Main.TextBoxLog.Text)
    End Sub

    <Fact>
    Public Sub J2000Adjust_PrecessesThePositionSentAndTheTargetSlewedTo()
        Send(":Sr 00:00:00.0#")
        Send(":Sd +00*00:00#")
        Send(":MS#")
        RaIn = "00:00:00.0"
        DecIn = "+00*00:00"
        ' These are the same shared values that Command fills, so the expected J2000 text is
        ' computed exactly as the bridge computes it.
        RaDecToJ2000()
        Dim J2000RA As String = NewRA
        Main.CheckBoxJ2000.Checked = True
        Assert.Equal(J2000RA & "#", Send(":GR#"))
        ' With adjustment on, :MS passes the target through RaDecJ2000 before slewing. With it
        ' off, :GR then reports that precessed position.
        Send(":MS#")
        Main.CheckBoxJ2000.Checked = False
        RaIn = "00:00:00.0"
        DecIn = "+00*00:00"
        RaDecJ2000()
        Dim TodayDEC As String = NewDEC
        Assert.Equal(NewRA & "#", Send(":GR#"))
        Assert.Equal(TodayDEC & "#", Send(":GD#"))
    End Sub

    <Fact>
    Public Sub Connect_ShowsTheErrorAndLeavesNothingConnected()
        ' This disconnects the constructor's connection so the next click tries a fresh connect.
        Main.ButtonConnect.PerformClick()
        AppMy.Settings.DriverId = "Other.Telescope"
        ' The port opens and then the driver constructor throws. The catch closes the port and
        ' logs the message.
        Main.ButtonConnect.PerformClick()
        Assert.EndsWith("""Other.Telescope"" is not registered" & vbCrLf, Main.TextBoxLog.Text)
        Assert.False(Main.SerialPort1.IsOpen)
        Main.ButtonChoose.PerformClick()
        Main.ComboBoxAP.SelectedItem = "COM200"
        Main.ButtonConnect.PerformClick()
        Assert.False(Main.SerialPort1.IsOpen)
        ' The button text changes only after every connect step succeeds, and Timer1 stays off, so
        ' :GR gets no reply.
        Assert.Equal("Connect", Main.ButtonConnect.Text)
        Assert.Equal("", Send(":GR#"))
    End Sub

End Class

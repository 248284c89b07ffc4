Public Class Form1

    Private Telescope As ASCOM.DriverAccess.Telescope
    Private utl As New ASCOM.Utilities.Util()
    ' Characters read from the port that don't yet end in '#'.
    Private Received As String = ""
    ' The target last sent by the planetarium, "hh:mm:ss.s" and "+dd*mm:ss".
    Private TargetRA, TargetDEC As String

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Form_Ports looks a port up by index 0 to 254.
        For i As Integer = 1 To 255
            ComboBoxAP.Items.Add("COM" & i)
        Next
        ComboBoxAP.SelectedIndex = My.Settings.APcom
        LabelDriver.Text = My.Settings.DriverId
    End Sub

    Private Sub ComboBoxAP_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxAP.SelectedIndexChanged
        My.Settings.APcom = ComboBoxAP.SelectedIndex
    End Sub

    Private Sub ButtonPorts_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonPorts.Click
        ' The system's serial ports as Windows lists them: value name = device, value = port.
        Dim key As Microsoft.Win32.RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("HARDWARE\DEVICEMAP\SERIALCOMM")
        Form_Ports.ListBox1.Items.Clear()
        If key IsNot Nothing Then
            For Each device As String In key.GetValueNames()
                Form_Ports.ListBox1.Items.Add(key.GetValue(device) & " (" & device & ")")
            Next
        End If
        Form_Ports.Show()
    End Sub

    Private Sub ButtonHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonHelp.Click
        Form_Help.Show()
    End Sub

    Private Sub ButtonChoose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonChoose.Click
        My.Settings.DriverId = ASCOM.DriverAccess.Telescope.Choose(My.Settings.DriverId)
        LabelDriver.Text = My.Settings.DriverId
    End Sub

    Private Sub ButtonConnect_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonConnect.Click
        If Timer1.Enabled Then
            Timer1.Enabled = False
            SerialPort1.Close()
            Telescope.Connected = False
            ButtonConnect.Text = "Connect"
            Return
        End If
        Try
            SerialPort1.PortName = ComboBoxAP.Text
            SerialPort1.Open()
            Telescope = New ASCOM.DriverAccess.Telescope(My.Settings.DriverId)
            Telescope.Connected = True
            Received = ""
            Timer1.Enabled = True
            ButtonConnect.Text = "Disconnect"
        Catch ex As Exception
            ' Nothing stays connected; the error's text is shown in the log.
            SerialPort1.Close()
            TextBoxLog.AppendText(ex.Message & vbCrLf)
        End Try
    End Sub

    ''' <summary>
    ''' Mono never raises DataReceived, so the port is polled; each command ends in '#'.
    ''' ReadExisting waits for data when none is there, so it is called only when some is.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        If SerialPort1.BytesToRead = 0 Then Return
        Received &= SerialPort1.ReadExisting()
        Dim i As Integer = InStr(Received, "#")
        Do While i > 0
            Dim Cmd As String = Mid(Received, 1, i - 1)
            Received = Mid(Received, i + 1)
            Dim Reply As String = Command(Cmd)
            SerialPort1.Write(Reply)
            TextBoxLog.AppendText(Cmd & "#  " & Reply & vbCrLf)
            i = InStr(Received, "#")
        Loop
    End Sub

    ''' <summary>
    ''' Carries out one command, given without its '#', on the telescope and gives the reply to send.
    ''' </summary>
    Friend Function Command(ByVal Cmd As String) As String
        Select Case Mid(Cmd, 1, 3)
            Case ":GR", ":GD"
                RaIn = utl.DegreesToDMS(Telescope.RightAscension, ":", ":", "", 1)
                DecIn = If(Telescope.Declination < 0, "-", "+") & utl.DegreesToDMS(Math.Abs(Telescope.Declination), "*", ":", "", 0)
                If My.Settings.J2000Adjust Then
                    RaDecToJ2000()
                    RaIn = NewRA
                    DecIn = NewDEC
                End If
                Return If(Cmd = ":GR", RaIn, DecIn) & "#"
            Case ":Sr"
                TargetRA = Trim(Mid(Cmd, 4))
                Return "1"
            Case ":Sd"
                TargetDEC = Trim(Mid(Cmd, 4))
                Return "1"
            Case ":MS", ":CM"
                RaIn = TargetRA
                DecIn = TargetDEC
                If My.Settings.J2000Adjust Then
                    RaDecJ2000()
                    RaIn = NewRA
                    DecIn = NewDEC
                End If
                Dim RA As Double = RAtoHours(Mid(RaIn, 1, 2), Mid(RaIn, 4, 2), Mid(RaIn, 7, 4))
                Dim DEC As Double = DECtoDegs(Mid(DecIn, 1, 1), Mid(DecIn, 2, 2), Mid(DecIn, 5, 2), Mid(DecIn, 8, 2))
                If Cmd = ":MS" Then
                    Telescope.SlewToCoordinatesAsync(RA, DEC)
                    Return "0"
                End If
                Telescope.SyncToCoordinates(RA, DEC)
                Return "Coordinates matched#"
            Case ":Q"
                Telescope.AbortSlew()
        End Select
        Return ""
    End Function

End Class

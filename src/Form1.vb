Public Class Form1

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Form_Ports looks a port up by index 0 to 254.
        For i As Integer = 1 To 255
            ComboBoxAP.Items.Add("COM" & i)
        Next
        ComboBoxAP.SelectedIndex = My.Settings.APcom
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

End Class

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class FormsTests

    ''' <summary>
    ''' GetType(Control) finds the protected OnClick or OnDoubleClick, and invoking it raises the
    ''' event as a user action would.
    ''' </summary>
    Public Shared Sub Raise(ByVal Control As Control, ByVal OnEvent As String)
        GetType(Control).GetMethod(OnEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Control, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub MainWindow_OpensWhereItWasLeftWithThePortKept()
        AppMy.Settings.MainPos = New Drawing.Point(120, 130)
        ' The list starts at COM1, so index 4 is "COM5".
        AppMy.Settings.APcom = 4
        Using Main As New Form1()
            Main.Show()
            Assert.Equal(New Drawing.Point(120, 130), Main.Location)
            Assert.Equal("COM5", Main.ComboBoxAP.Text)
            Main.Location = New Drawing.Point(140, 150)
            ' SelectedIndexChanged stores the index in APcom at once; MainPos is expected to be
            ' saved when the form is disposed.
            Main.ComboBoxAP.SelectedIndex = 2
        End Using
        Assert.Equal(New Drawing.Point(140, 150), AppMy.Settings.MainPos)
        Assert.Equal(2, AppMy.Settings.APcom)
    End Sub

    ''' <summary>
    ''' Run under stubs/nullmodem, whose COM3 stands in the serial device map.
    ''' </summary>
    <Fact>
    Public Sub Ports_ListsTheSystemsPortsAndADoubleClickPicksOne()
        Dim Main As Form1 = AppMy.MyProject.Forms.Form1
        Main.Show()
        Main.ButtonPorts.PerformClick()
        Dim Ports As Form_Ports = AppMy.MyProject.Forms.Form_Ports
        Assert.Contains("COM3 (\Device\NullModem0)", Ports.ListBox1.Items.Cast(Of String)())
        Ports.ListBox1.SelectedItem = "COM3 (\Device\NullModem0)"
        ' Form_Ports picks by index 0 to 254, so COM3 selects index 2.
        Raise(Ports.ListBox1, "OnDoubleClick")
        Assert.Equal("COM3", Main.ComboBoxAP.Text)
        Ports.ListBox1.Items.Add("COM300 (\Device\Other)")
        Ports.ListBox1.SelectedItem = "COM300 (\Device\Other)"
        Raise(Ports.ListBox1, "OnDoubleClick")
        ' COM300 lies past the list's range, and the choice is expected to fall back to COM1.
        Assert.Equal("COM1", Main.ComboBoxAP.Text)
    End Sub

    ''' <summary>
    ''' The help file is read from the folder of the running program, here the test host's.
    ''' </summary>
    <Fact>
    Public Sub Help_ShowsTheFileOrTheErrorAndOpensTheDiagram()
        Dim HelpFile As String = IO.Path.Combine(Application.StartupPath, "Serial To ASCOM Help.rtf")
        ' The file is copied into the test host's folder, where Form_Help looks, and deleted in
        ' Finally so the second form finds no file.
        IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Serial To ASCOM Help.rtf"), HelpFile, True)
        Try
            Using Help As New Form_Help()
                Help.Show()
                Assert.StartsWith("Serial Port To ASCOM", Help.RichTextBox1.Text)
            End Using
        Finally
            IO.File.Delete(HelpFile)
        End Try
        Using Help As New Form_Help()
            Help.Show()
            Assert.Contains("Serial To ASCOM Help.rtf", Help.RichTextBox1.Text)
            Raise(Help.LabelDiagram, "OnClick")
        End Using
        Dim Diagram As Form_Diagram = AppMy.MyProject.Forms.Form_Diagram
        Assert.True(Diagram.Visible)
        Assert.NotNull(Diagram.BackgroundImage)
        ' The diagram opens at the position saved in BlockPos.
        Assert.Equal(AppMy.Settings.BlockPos, Diagram.Location)
    End Sub

End Class

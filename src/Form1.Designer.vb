<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.LabelAP = New System.Windows.Forms.Label
        Me.ComboBoxAP = New System.Windows.Forms.ComboBox
        Me.ButtonPorts = New System.Windows.Forms.Button
        Me.ButtonHelp = New System.Windows.Forms.Button
        Me.ButtonChoose = New System.Windows.Forms.Button
        Me.LabelDriver = New System.Windows.Forms.Label
        Me.ButtonConnect = New System.Windows.Forms.Button
        Me.CheckBoxJ2000 = New System.Windows.Forms.CheckBox
        Me.TextBoxLog = New System.Windows.Forms.TextBox
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'LabelAP
        '
        Me.LabelAP.AutoSize = True
        Me.LabelAP.Location = New System.Drawing.Point(12, 15)
        Me.LabelAP.Name = "LabelAP"
        Me.LabelAP.Size = New System.Drawing.Size(112, 16)
        Me.LabelAP.TabIndex = 0
        Me.LabelAP.Text = "Planetarium port"
        '
        'ComboBoxAP
        '
        Me.ComboBoxAP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxAP.FormattingEnabled = True
        Me.ComboBoxAP.Location = New System.Drawing.Point(140, 12)
        Me.ComboBoxAP.Name = "ComboBoxAP"
        Me.ComboBoxAP.Size = New System.Drawing.Size(90, 24)
        Me.ComboBoxAP.TabIndex = 1
        '
        'ButtonPorts
        '
        Me.ButtonPorts.Location = New System.Drawing.Point(240, 10)
        Me.ButtonPorts.Name = "ButtonPorts"
        Me.ButtonPorts.Size = New System.Drawing.Size(75, 27)
        Me.ButtonPorts.TabIndex = 2
        Me.ButtonPorts.Text = "Ports"
        Me.ButtonPorts.UseVisualStyleBackColor = True
        '
        'ButtonHelp
        '
        Me.ButtonHelp.Location = New System.Drawing.Point(325, 10)
        Me.ButtonHelp.Name = "ButtonHelp"
        Me.ButtonHelp.Size = New System.Drawing.Size(75, 27)
        Me.ButtonHelp.TabIndex = 3
        Me.ButtonHelp.Text = "Help"
        Me.ButtonHelp.UseVisualStyleBackColor = True
        '
        'ButtonChoose
        '
        Me.ButtonChoose.Location = New System.Drawing.Point(12, 45)
        Me.ButtonChoose.Name = "ButtonChoose"
        Me.ButtonChoose.Size = New System.Drawing.Size(118, 27)
        Me.ButtonChoose.TabIndex = 4
        Me.ButtonChoose.Text = "Telescope..."
        Me.ButtonChoose.UseVisualStyleBackColor = True
        '
        'LabelDriver
        '
        Me.LabelDriver.AutoSize = True
        Me.LabelDriver.Location = New System.Drawing.Point(140, 50)
        Me.LabelDriver.Name = "LabelDriver"
        Me.LabelDriver.Size = New System.Drawing.Size(0, 16)
        Me.LabelDriver.TabIndex = 5
        '
        'ButtonConnect
        '
        Me.ButtonConnect.Location = New System.Drawing.Point(12, 80)
        Me.ButtonConnect.Name = "ButtonConnect"
        Me.ButtonConnect.Size = New System.Drawing.Size(118, 27)
        Me.ButtonConnect.TabIndex = 6
        Me.ButtonConnect.Text = "Connect"
        Me.ButtonConnect.UseVisualStyleBackColor = True
        '
        'CheckBoxJ2000
        '
        Me.CheckBoxJ2000.AutoSize = True
        Me.CheckBoxJ2000.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "J2000Adjust", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxJ2000.Location = New System.Drawing.Point(140, 84)
        Me.CheckBoxJ2000.Name = "CheckBoxJ2000"
        Me.CheckBoxJ2000.Size = New System.Drawing.Size(120, 20)
        Me.CheckBoxJ2000.TabIndex = 7
        Me.CheckBoxJ2000.Text = "J2000 adjust"
        Me.CheckBoxJ2000.UseVisualStyleBackColor = True
        '
        'TextBoxLog
        '
        Me.TextBoxLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxLog.Location = New System.Drawing.Point(12, 115)
        Me.TextBoxLog.Multiline = True
        Me.TextBoxLog.Name = "TextBoxLog"
        Me.TextBoxLog.ReadOnly = True
        Me.TextBoxLog.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxLog.Size = New System.Drawing.Size(388, 160)
        Me.TextBoxLog.TabIndex = 8
        '
        'Timer1
        '
        Me.Timer1.Interval = 50
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(414, 287)
        Me.Controls.Add(Me.TextBoxLog)
        Me.Controls.Add(Me.CheckBoxJ2000)
        Me.Controls.Add(Me.ButtonConnect)
        Me.Controls.Add(Me.LabelDriver)
        Me.Controls.Add(Me.ButtonChoose)
        Me.Controls.Add(Me.ButtonHelp)
        Me.Controls.Add(Me.ButtonPorts)
        Me.Controls.Add(Me.ComboBoxAP)
        Me.Controls.Add(Me.LabelAP)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "MainPos", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = My.MySettings.Default.MainPos
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Form1"
        Me.Text = "Serial Port To ASCOM"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelAP As System.Windows.Forms.Label
    Friend WithEvents ComboBoxAP As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonPorts As System.Windows.Forms.Button
    Friend WithEvents ButtonHelp As System.Windows.Forms.Button
    Friend WithEvents ButtonChoose As System.Windows.Forms.Button
    Friend WithEvents LabelDriver As System.Windows.Forms.Label
    Friend WithEvents ButtonConnect As System.Windows.Forms.Button
    Friend WithEvents CheckBoxJ2000 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBoxLog As System.Windows.Forms.TextBox
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class

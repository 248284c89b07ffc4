''' <summary>
''' On double-click, takes the text before the first space of the selected entry and selects the
''' matching port in the main form's combo box, otherwise item 0.
''' </summary>
Public Class Form_Ports

    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        Dim idx As Integer
        Dim comport As String

        idx = 0
        comport = ListBox1.SelectedItem
        comport = Trim(Mid(comport, 1, InStr(comport, " ")))

        For i As Integer = 0 To 254
            If Form1.ComboBoxAP.Items(i) = comport Then
                idx = i
            End If
        Next
        Form1.ComboBoxAP.SelectedIndex = idx

    End Sub

End Class

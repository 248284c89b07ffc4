''' <summary>
''' Loads the help rich-text file from the startup folder when the form loads, showing the exception
''' message instead if loading fails; the diagram label opens the diagram form.
''' </summary>
Public Class Form_Help

    Private Sub Form_Help_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim docfname As String = Application.StartupPath & "\Serial To ASCOM Help.rtf"
        Try
            RichTextBox1.LoadFile(docfname)
        Catch ex As Exception
            RichTextBox1.Text = ex.Message
        End Try

    End Sub

    Private Sub LabelDiagram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelDiagram.Click
        Form_Diagram.Show()
    End Sub
End Class

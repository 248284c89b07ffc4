''' <summary>
''' Empty form class, opened from the help form's diagram label.
''' </summary>
Public Class Form_Diagram

End Class

' Stands in for ASCOM.Utilities.Util of the ASCOM Platform, which no registry here serves:
' only the member this program calls, written from its callers.
Namespace Utilities
    Public Class Util

        ''' <summary>
        ''' Formats a value as "dd:mm:ss.s" with the given delimiters: two-digit zero-padded fields,
        ''' seconds rounded to SecDecimalDigits, the carry going into minutes and degrees.
        ''' </summary>
        Public Function DegreesToDMS(ByVal Degrees As Double, ByVal DegDelim As String, ByVal MinDelim As String, ByVal SecDelim As String, ByVal SecDecimalDigits As Integer) As String
            Dim Sign As String = If(Degrees < 0, "-", "")
            Dim Secs As Double = Math.Round(Math.Abs(Degrees) * 3600, SecDecimalDigits)
            Dim D As Integer = Fix(Secs / 3600)
            Dim M As Integer = Fix((Secs - D * 3600) / 60)
            Dim SecFormat As String = "00" & If(SecDecimalDigits > 0, "." & New String("0"c, SecDecimalDigits), "")
            Return Sign & D.ToString("00") & DegDelim & M.ToString("00") & MinDelim &
                (Secs - D * 3600 - M * 60).ToString(SecFormat, Globalization.CultureInfo.InvariantCulture) & SecDelim
        End Function

    End Class
End Namespace

' Converts a Celsius value to Fahrenheit and returns it as formatted text.
Imports System.Management

Partial Public Class frmHelpWide
    Inherits Form

    Private Function GetFahrenheit(ByVal sngC As Single) As String
        'cel-> far
        Dim sngF As Single
        ' For example, 100 gives 212 and -40 stays -40.
        sngF = (sngC * 9 / 5) + 32
        GetFahrenheit = Format$(sngF, "######.##")
    End Function
End Class

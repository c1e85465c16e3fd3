''' <summary>
''' The about dialog; the tests expect its Label1 to read ProgName followed by " V1.0".
''' </summary>
Public Class AFabout
End Class

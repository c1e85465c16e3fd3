''' <summary>
''' The language store: LS(key, language) holds the texts of each language pack, LSid the current
''' language (0 English, 1 Chinese) and LangFlag whether it is Chinese.
''' </summary>
Module G_Lang
    Public LS(1999, 1) As String
    Public LSid As Integer
    Public LangFlag As Boolean

    ''' <summary>
    ''' Adds one language pack of "key=text" lines as language LSid, then moves LSid on to the next.
    ''' </summary>
    Public Sub Lang_Load(ByVal Pack As String)
        For Each Line As String In Pack.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            Dim P As Integer = Line.IndexOf("=")
            If P > 0 Then LS(CInt(Line.Substring(0, P)), LSid) = Line.Substring(P + 1)
        Next
        LSid += 1
    End Sub
End Module

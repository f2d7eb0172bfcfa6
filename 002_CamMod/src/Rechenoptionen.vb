''' <summary>
''' The sizes for column 6, from the list's cell texts: the nominal size in mm and the signed
''' tolerances. An empty tolerance counts as 0.
''' </summary>
Module Rechenoptionen
    Private Function Zahl(ByVal Text As String) As Double
        If Text = "" Then Return 0
        Try
            Zahl = Double.Parse(Text, Globalization.NumberStyles.Float)
        Catch ex As Exception
            Zahl = Val(Replace(Text, ",", "."))
        End Try
    End Function

    Public Function Höchstmaß(ByVal Nennmaß As String, ByVal Oben As String) As String
        Höchstmaß = CStr(Zahl(Nennmaß) + Zahl(Oben))
    End Function

    Public Function Mittelmaß(ByVal Nennmaß As String, ByVal Oben As String, ByVal Unten As String) As String
        Mittelmaß = CStr(Zahl(Nennmaß) + (Zahl(Oben) + Zahl(Unten)) / 2)
    End Function

    Public Function Kleinstmaß(ByVal Nennmaß As String, ByVal Unten As String) As String
        Kleinstmaß = CStr(Zahl(Nennmaß) + Zahl(Unten))
    End Function
End Module

Public Module DateFunction

    ''' <summary>Today as Buddhist-era dd/MM/yyyy.</summary>
    Public Function THDateNow() As String
        Return Today.ToString("dd/MM/", CultureInfo.InvariantCulture) & (Today.Year + 543)
    End Function

    ''' <summary>
    ''' Buddhist-era dd/MM/yyyy, with or without a time after it, to Gregorian yyyy-MM-dd with the
    ''' time kept.
    ''' </summary>
    Public Function ThDate2DBDate(ByVal ThDate As String) As String
        Dim parts() As String = ThDate.Trim.Split(New Char() {" "c}, 2)
        Dim dateParts() As String = parts(0).Split("/"c)
        Dim DBDate As String = String.Format("{0:0000}-{1:00}-{2:00}", CInt(dateParts(2)) - 543, CInt(dateParts(1)), CInt(dateParts(0)))
        If parts.Length > 1 Then DBDate &= " " & parts(1).Trim
        Return DBDate
    End Function

End Module

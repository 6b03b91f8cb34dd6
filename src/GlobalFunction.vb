Public Module GlobalFunction

    ''' <summary>A parameter value for a text box's text: DBNull for blank text, else the text.</summary>
    Public Function ParamText(ByVal Text As String) As Object
        If Text.Trim = "" Then Return DBNull.Value
        Return Text
    End Function

End Module

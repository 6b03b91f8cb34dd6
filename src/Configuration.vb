Public Module Configuration

    ''' <summary>The Windows user name; the program has no sign-in screen.</summary>
    Public ReadOnly Property LoginUser() As String
        Get
            Return Environment.UserName
        End Get
    End Property

    ''' <summary>The connection string named MelnoFen in App.config.</summary>
    Public Function GetSqlConnString() As String
        Return Global.System.Configuration.ConfigurationManager.ConnectionStrings("MelnoFen").ConnectionString
    End Function

End Module

''' <summary>Typed wrapper around the embedded TA01 layout, the report of TA01's third tab.</summary>
Public Class TA01_Report
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "TA01_Report.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "MelnoFen.TA01_Report.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

End Class

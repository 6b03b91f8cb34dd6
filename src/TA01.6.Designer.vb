Partial Class TA01
    Inherits System.Windows.Forms.Form

End Class

''' <summary>The program's start form; NavTA01 opens the time-attendance screen.</summary>
Public Class MainMenu
    Inherits System.Windows.Forms.Form

    Friend WithEvents NavTA01 As New Button With {.Text = "TA01 บันทึกเวลาทำงาน", .Location = New Point(12, 12), .Size = New Size(260, 36)}

    Public Sub New()
        Text = "MelnoFen"
        ClientSize = New Size(284, 60)
        Controls.Add(NavTA01)
    End Sub

    Private Sub NavTA01_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NavTA01.Click
        ' Disabling the button before Show stops repeated clicks from calling Show again.
        NavTA01.Enabled = False
        ' Show is non-modal, so this handler returns at once and the menu stays open behind the
        ' screen.
        TA01.Show()
    End Sub

End Class

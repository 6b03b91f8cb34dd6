Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.MelnoFen.MainMenu
        End Sub

    End Class

End Namespace

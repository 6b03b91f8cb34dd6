Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Closes the modal message boxes that an action opens, and keeps their texts.</summary>
Public Module Dialogs

    Public Function Answer(ByVal action As Action, Optional ByVal reply As DialogResult = DialogResult.OK) As List(Of String)
        Dim texts As New List(Of String)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType.Name = "MessageBoxForm").ToList
                    texts.Add(CStr(box.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                    box.DialogResult = reply
                Next
            End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return texts
    End Function

    ''' <summary>A new TA01, shown, with the given tab selected.</summary>
    Public Function OpenTA01(Optional ByVal tab As Integer = 0) As TA01
        Dim form As New TA01
        form.Show()
        form.XtraTabControl1.SelectedIndex = tab
        Application.DoEvents()
        Return form
    End Function

End Module

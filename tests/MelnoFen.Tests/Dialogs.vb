<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Closes the modal message boxes that an action opens with the given reply, and keeps their texts;
''' accepts a file dialog with the file name that it was given.
''' </summary>
Public Module Dialogs

    Public Function Answer(ByVal action As Action, Optional ByVal reply As DialogResult = DialogResult.OK) As List(Of String)
        Dim texts As New List(Of String)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each box As Form In Application.OpenForms.Cast(Of Form).ToList
                    If box.GetType.Name = "MessageBoxForm" Then
                        texts.Add(CStr(box.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                        box.DialogResult = reply
                    ElseIf box.GetType.Name = "DialogForm" Then
                        box.AcceptButton.PerformClick()
                    End If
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

    ''' <summary>Raises a control's Click as a user's click does; for the buttons that the form hides.</summary>
    Public Sub Press(ByVal control As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    ''' <summary>Runs SQL with the parameters @p0, @p1, ... on the program's connection; returns its first result.</summary>
    Public Function Query(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Dim table As New DataTable
        Using adapter As New SqlClient.SqlDataAdapter(sql, GetSqlConnString())
            For i As Integer = 0 To values.Length - 1
                adapter.SelectCommand.Parameters.AddWithValue("@p" & i, values(i))
            Next
            adapter.Fill(table)
        End Using
        Return table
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

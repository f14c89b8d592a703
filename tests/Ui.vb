Imports System.Reflection
Imports System.Threading

'Forms, dialogs and the desktop folder are shared by the whole process, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's forms as a person would: on a UI thread of their own, with each modal
''' dialog answered in turn by a timer on that thread.
''' </summary>
Module Ui

    ' Runs body on a UI thread, then closes every form that it left open.
    Sub Run(ByVal body As Action)
        Dim failure As Exception = Nothing
        Dim t As New Thread(Sub()
                                Try
                                    body()
                                Catch ex As Exception
                                    failure = ex
                                End Try
                                For Each f In Application.OpenForms.Cast(Of Form)().ToList()
                                    f.Dispose()
                                Next
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Assert.True(t.Join(60000), "a dialog was left unanswered")
        If failure IsNot Nothing Then Throw New Exception("UI thread failed", failure)
    End Sub

    ' Answers the next modal dialogs that open, one answer each.
    Sub Answer(ByVal ParamArray answers As Action(Of Form)())
        Dim pending As New Queue(Of Action(Of Form))(answers)
        Dim answered As New List(Of Form)
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   Dim dialog = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal AndAlso Not answered.Contains(f))
                                   If dialog Is Nothing Then Exit Sub
                                   answered.Add(dialog)
                                   If pending.Count = 1 Then timer.Dispose()
                                   pending.Dequeue()(dialog)
                               End Sub
        timer.Start()
    End Sub

    ' An open dialog answered with these files typed into its File name box.
    Function Files(ByVal ParamArray paths As String()) As Action(Of Form)
        Return Sub(dialog)
                   Dim box = Find(Of ComboBox)(dialog).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                   box.Text = String.Join(" ", paths.Select(Function(p) """" & p & """"))
                   dialog.AcceptButton.PerformClick()
               End Sub
    End Function

    ' A folder dialog answered with its root, the desktop folder.
    Sub Desktop(ByVal dialog As Form)
        Dim tree = Find(Of TreeView)(dialog).Single()
        tree.SelectedNode = tree.Nodes(0)
        dialog.AcceptButton.PerformClick()
    End Sub

    ' A dialog or message box closed without an answer.
    Sub Dismiss(ByVal dialog As Form)
        dialog.Close()
    End Sub

    ' Raises the control's own drag events, as a drop of data on it does: the drop comes only if
    ' the control takes it on entering.
    Function Drop(ByVal target As Control, ByVal data As DataObject) As DragEventArgs
        Dim e As New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy Or DragDropEffects.Move, DragDropEffects.None)
        For Each handler In {"OnDragEnter", "OnDragDrop"}
            If handler = "OnDragDrop" AndAlso e.Effect = DragDropEffects.None Then Exit For
            GetType(Control).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {e})
        Next
        Return e
    End Function

    Function Find(Of T As Control)(ByVal parent As Control) As List(Of T)
        Dim found As New List(Of T)
        For Each c As Control In parent.Controls
            If TypeOf c Is T Then found.Add(DirectCast(c, T))
            found.AddRange(Find(Of T)(c))
        Next
        Return found
    End Function

End Module

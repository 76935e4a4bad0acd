Imports System.Reflection

''' <summary>
''' Drives the program's modal dialogs as a user would: a timer, which keeps running inside each
''' dialog's own loop, hands every modal form that opens to the next answer in line. What an answer throws
''' closes its dialog and fails the action.
''' </summary>
Module Dialogs
    ''' <summary>The texts of the message boxes answered by Reply.</summary>
    Public ReadOnly Messages As New List(Of String)

    Public Sub Answer(ByVal action As Action, ByVal ParamArray answers As Action(Of Form)())
        Dim waiting As New Queue(Of Action(Of Form))(answers)
        Dim answered As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)().Where(Function(form) form.Visible))
        Dim failures As New List(Of Exception)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                answered.RemoveWhere(Function(form) Not form.Visible)
                For Each form As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If form.Modal AndAlso form.Visible AndAlso waiting.Count > 0 AndAlso answered.Add(form) Then
                        Try
                            waiting.Dequeue()(form)
                        Catch failure As Exception
                            failures.Add(failure)
                            form.DialogResult = DialogResult.Cancel
                        End Try
                    End If
                Next
            End Sub
        Messages.Clear()
        timer.Start()
        Try
            action()
        Finally
            timer.Stop()
        End Try
        If failures.Count > 0 Then Throw New AggregateException(failures)
    End Sub

    ''' <summary>Keeps a message box's text and closes it with the given button.</summary>
    Public Function Reply(ByVal result As DialogResult) As Action(Of Form)
        Return Sub(box)
                   Messages.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                   box.DialogResult = result
               End Sub
    End Function

    ''' <summary>Types a path into a file dialog and presses its Save or Open button.</summary>
    Public Function ChooseFile(ByVal path As String) As Action(Of Form)
        Return Sub(dialog)
                   dialog.Controls.OfType(Of ComboBox)().First(Function(box) box.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                   Press(dialog, "Save", "Open")
               End Sub
    End Function

    ''' <summary>Clicks the first button of the form whose caption is one of these.</summary>
    Public Sub Press(ByVal form As Control, ByVal ParamArray captions As String())
        For Each button As Button In Descendants(form).OfType(Of Button)()
            If captions.Contains(button.Text.Replace("&", "")) Then
                button.PerformClick()
                Return
            End If
        Next
        Throw New InvalidOperationException("no button " & String.Join("/", captions) & " on " & form.Text)
    End Sub

    Public Iterator Function Descendants(ByVal parent As Control) As IEnumerable(Of Control)
        For Each child As Control In parent.Controls
            Yield child
            For Each grandChild In Descendants(child)
                Yield grandChild
            Next
        Next
    End Function

    ''' <summary>Raises an event of a Windows Forms control as its On... method does for a user's click.</summary>
    Public Sub Raise(ByVal control As Control, ByVal onMethod As String, ByVal args As EventArgs)
        control.GetType().GetMethod(onMethod, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {args.GetType()}, Nothing).Invoke(control, {args})
    End Sub
End Module

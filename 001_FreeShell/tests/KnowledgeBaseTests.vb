Imports FreeShell

''' <summary>Enters variables and rules through the main window's buttons and their dialogs, as a user does.</summary>
Module Entry
    ''' <summary>Variables > Add: values are the range's bounds or the static list's elements.</summary>
    Public Sub AddVariable(ByVal main As frmMain, ByVal name As String, ByVal type As String, ByVal question As String,
                           ByVal role As Func(Of frmAddVariable, RadioButton), ParamArray values As String())
        ' The Add button shows frmAddVariable modally, and this single queued answer fills and
        ' submits it. If the dialog's checks refuse the input, the dialog stays open with nothing
        ' left to answer it, so callers must pass values that those checks accept.
        Answer(Sub() main.btnAddVariable.PerformClick(),
               Sub(form)
                   Dim dialog = DirectCast(form, frmAddVariable)
                   dialog.txtName.Text = name
                   dialog.cboType.Text = type
                   ' Bounds are entered only for a range given exactly two values. A range given
                   ' none, such as Score below, keeps the dialog's default, which lblInfo reports
                   ' as "set to default".
                   If type = "Numeric Range" AndAlso values.Length = 2 Then
                       dialog.optSpecify.Checked = True
                       dialog.txtSpecify1.Text = values(0)
                       dialog.txtSpecify2.Text = values(1)
                   ElseIf type = "Static List" Then
                       ' Elements are added one at a time in the order given, so "Blue", "Grey" is
                       ' stored as "S Blue # Grey # ".
                       For Each element In values
                           dialog.txtNewElement.Text = element
                           dialog.btnAdd.PerformClick()
                       Next
                   End If
                   dialog.txtQuestion.Text = question
                   role(dialog).Checked = True
                   dialog.btnOK.PerformClick()
               End Sub)
    End Sub

    ''' <summary>Fills the rule editor: IF clauses such as "Temp >= 5", THEN clauses such as "Sky = Blue CF(800)".</summary>
    Public Sub FillRule(ByVal editor As frmRuleCreator, ByVal useOr As Boolean, ByVal ifClauses As String(), ByVal thenClauses As String())
        If useOr Then editor.radOr.Checked = True Else editor.radAnd.Checked = True
        For Each clause In ifClauses
            ' A clause splits on single spaces, so "Temp >= 5" gives "Temp", ">=" and "5", and a
            ' value holding a space would be cut.
            Dim part = clause.Split(" "c)
            editor.cbIfVariable.SelectedItem = part(0)
            ' Items are trimmed before comparing, so padded entries still match. An operator that
            ' isn't listed gives FindIndex's -1, which leaves nothing selected.
            editor.cbIfCondition.SelectedIndex = editor.cbIfCondition.Items.Cast(Of String)().ToList().FindIndex(Function(op) op.Trim() = part(1))
            ' The value goes into whichever value control the editor shows for the variable just
            ' selected: the drop-down list or the text box.
            If editor.cbIfValue.Visible Then editor.cbIfValue.SelectedItem = part(2) Else editor.txtIfValue.Text = part(2)
            editor.btnAddIf.PerformClick()
        Next
        For Each clause In thenClauses
            ' THEN clauses are read the same way, except that part(1), the "=", is skipped and
            ' part(3) carries the certainty factor.
            Dim part = clause.Split(" "c)
            editor.cbThenVariable.SelectedItem = part(0)
            If editor.cbThenValue.Visible Then editor.cbThenValue.SelectedItem = part(2) Else editor.txtThenValue.Text = part(2)
            ' "CF(800)" loses its first three characters to give "800)" and then its bracket to
            ' give "800". "CF()" gives "" and "CF(x)" gives "x", which the certainty factor test
            ' relies on.
            editor.txtCF.Text = part(3).Substring(3).TrimEnd(")"c)
            editor.btnAddThen.PerformClick()
        Next
    End Sub

    ''' <summary>Rules > Add, then Add Rule.</summary>
    Public Sub AddRule(ByVal main As frmMain, ByVal useOr As Boolean, ByVal ifClauses As String(), ByVal thenClauses As String())
        ' Add Rule stores the rule and, when it is accepted, closes the editor that Add opened. A
        ' refused rule leaves the editor open.
        Answer(Sub() main.btnAdd.PerformClick(),
               Sub(form)
                   FillRule(DirectCast(form, frmRuleCreator), useOr, ifClauses, thenClauses)
                   DirectCast(form, frmRuleCreator).btnAddRule.PerformClick()
               End Sub)
    End Sub

    ''' <summary>A knowledge base that holds each kind of variable and role, and rules with AND, OR and two THEN clauses.</summary>
    Public Function SampleKnowledgeBase() As frmMain
        ' Rows keep the order they were added in, so tests select Sunny, Temp, Score and Sky as
        ' items 1 to 4, and the two rules as Rule 1 and Rule 2.
        Dim main = NewKnowledgeBase()
        AddVariable(main, "Sunny", "Boolean", "Is it sunny?", Function(d) d.chkInitialData)
        AddVariable(main, "Temp", "Numeric Range", "What is the temperature?", Function(d) d.chkAskable, "1", "10")
        AddVariable(main, "Score", "Numeric Range", "What is the score?", Function(d) d.chkNotAskable)
        AddVariable(main, "Sky", "Static List", "", Function(d) d.chkGoal, "Blue", "Grey")
        AddRule(main, False, {"Sunny = TRUE", "Temp >= 5"}, {"Sky = Blue CF(800)", "Score = 10 CF(500)"})
        AddRule(main, True, {"Sunny = FALSE", "Temp < 5"}, {"Sky = Grey CF(600)"})
        Return main
    End Function

    ''' <summary>
    ''' ListItems is indexed from 1, so the range starts at 1 and takes Count items.
    ''' </summary>
    Public Function Rows(ByVal list As Axmscomctl.AxListView, ByVal column As Integer) As String()
        Return Enumerable.Range(1, list.ListItems.Count).Select(Function(i) list.ListItems.Item(i).SubItems(column)).ToArray()
    End Function

    Public Function Names(ByVal list As Axmscomctl.AxListView) As String()
        Return Enumerable.Range(1, list.ListItems.Count).Select(Function(i) list.ListItems.Item(i).Text).ToArray()
    End Function

    Public Function Items(ByVal box As ListControl) As String()
        ' ListControl declares no Items member, so Items is fetched late-bound by name; this lets
        ' one helper read both ComboBox and ListBox contents.
        Dim list As IEnumerable = CallByName(box, "Items", CallType.Get)
        Return list.Cast(Of Object)().Select(Function(item) CStr(item)).ToArray()
    End Function
End Module

Public Class VariableTests
    <Fact>
    Public Sub AddedStaticListShowsInTheListAndBothRuleEditorBoxes()
        Dim main = NewKnowledgeBase()
        Answer(Sub() main.btnAddVariable.PerformClick(),
               Sub(form)
                   Dim dialog = DirectCast(form, frmAddVariable)
                   dialog.txtName.Text = "Sky"
                   dialog.cboType.Text = "Static List"
                   For Each element In {"Blue", "Red", "Grey"}
                       dialog.txtNewElement.Text = element
                       dialog.btnAdd.PerformClick()
                   Next
                   ' "Red", at zero-based index 1, is removed, so only Blue and Grey reach the
                   ' list column.
                   dialog.lstStaticList.SelectedIndex = 1
                   dialog.btnRemove.PerformClick()
                   dialog.txtQuestion.Text = "What colour is the sky?"
                   dialog.btnOK.PerformClick()
               End Sub)
        Assert.Equal({"Sky"}, Names(main.lvwVariables))
        Assert.Equal({"Static List"}, Rows(main.lvwVariables, 1))
        Assert.Equal({"S Blue # Grey # "}, Rows(main.lvwVariables, 2))
        ' No role button is checked in this test, so "I" is the role code the dialog starts with.
        Assert.Equal({"I"}, Rows(main.lvwVariables, 5))
        ' The rule editor's shared instance is read without being shown, so adding a variable
        ' already fills its IF and THEN variable boxes.
        Assert.Equal({"Sky"}, Items(frmRuleCreator.DefInstance.cbIfVariable))
        Assert.Equal({"Sky"}, Items(frmRuleCreator.DefInstance.cbThenVariable))
    End Sub

    <Theory>
    <InlineData("", "Boolean", "Q?", "I", "", "", "You must enter a name for the variable.")>
    <InlineData("Two words", "Boolean", "Q?", "I", "", "", "No spaces are allowed in a variable name.")>
    <InlineData("Goal", "Boolean", "Q?", "G", "", "", "Goal variables cannot have questions.")>
    <InlineData("Start", "Boolean", "", "I", "", "", "An initial variable must have a question.")>
    <InlineData("Asked", "Boolean", "", "A", "", "", "An askable variable must have a question.")>
    <InlineData("Low", "Numeric Range", "Q?", "I", "x", "10", "You must enter a valid minimum value for the range.")>
    <InlineData("High", "Numeric Range", "Q?", "I", "1", "", "You must enter a valid maximum value for the range.")>
    <InlineData("Empty", "Static List", "Q?", "I", "", "", "Static List cannot be empty.  Please add elements to the list.")>
    Public Sub EachCheckShowsItsMessageAndKeepsTheDialogOpen(name As String, type As String, question As String, role As String,
                                                           low As String, high As String, message As String)
        Dim main = NewKnowledgeBase()
        Dim dialogMessages As New List(Of String)
        Answer(Sub() main.btnAddVariable.PerformClick(),
               Sub(form)
                   Dim dialog = DirectCast(form, frmAddVariable)
                   dialog.txtName.Text = name
                   dialog.cboType.Text = type
                   ' & binds tighter than <>, so the range fields are filled whenever either bound
                   ' is given, as in the "x"/"10" and "1"/"" rows.
                   If low & high <> "" Then
                       dialog.optSpecify.Checked = True
                       dialog.txtSpecify1.Text = low
                       dialog.txtSpecify2.Text = high
                   End If
                   dialog.txtQuestion.Text = question
                   Dim roles = New Dictionary(Of String, RadioButton) From {{"I", dialog.chkInitialData}, {"G", dialog.chkGoal}, {"A", dialog.chkAskable}}
                   roles(role).Checked = True
                   ' The outer queue is already empty, so only this inner Answer's timer takes the
                   ' message box that OK raises. Messages is copied at once because every Answer
                   ' call clears it.
                   Answer(Sub() dialog.btnOK.PerformClick(), Reply(DialogResult.OK))
                   dialogMessages.AddRange(Messages)
                   ' A refused check must leave the dialog open. Cancel then closes it without
                   ' adding a variable.
                   Assert.True(dialog.Visible)
                   dialog.btnCancel.PerformClick()
               End Sub)
        Assert.Equal({message}, dialogMessages)
        Assert.Equal(0, main.lvwVariables.ListItems.Count)
    End Sub

    <Fact>
    Public Sub ClickingAVariableShowsItsValues()
        Dim main = SampleKnowledgeBase()
        main.lvwVariables.ListItems.Item(1).Selected = True
        Assert.Equal("Boolean values are either TRUE or FALSE.", main.lblInfo.Text)
        main.lvwVariables.ListItems.Item(2).Selected = True
        Assert.Equal("Numeric range values are set to the range 1 to 10.", main.lblInfo.Text)
        main.lvwVariables.ListItems.Item(3).Selected = True
        Assert.Equal("Numeric range values are set to default.", main.lblInfo.Text)
        main.lvwVariables.ListItems.Item(4).Selected = True
        Assert.Equal({"Blue", "Grey"}, main.lstStaticList.Items.Cast(Of String)().ToArray())
        Assert.True(main.lstStaticList.Visible AndAlso main.btnEditVariable.Enabled)
    End Sub

    <Fact>
    Public Sub EditChangesTheRowInPlaceWithNameAndTypeLocked()
        Dim main = SampleKnowledgeBase()
        main.lvwVariables.ListItems.Item(2).Selected = True
        Answer(Sub() main.btnEditVariable.PerformClick(),
               Sub(form)
                   Dim dialog = DirectCast(form, frmAddVariable)
                   ' In edit mode the name and type are locked, so the row keeps its place and
                   ' only the range, question and role can change.
                   Assert.False(dialog.txtName.Enabled OrElse dialog.cboType.Enabled)
                   dialog.txtSpecify2.Text = "20"
                   dialog.txtQuestion.Text = "How warm is it?"
                   dialog.btnOK.PerformClick()
               End Sub)
        Assert.Equal({"Sunny", "Temp", "Score", "Sky"}, Names(main.lvwVariables))
        ' Only the upper bound changed, so the range reads "N 1 # 20", and the untouched role
        ' stays "A".
        Assert.Equal("N 1 # 20", main.lvwVariables.ListItems.Item(2).SubItems(2))
        Assert.Equal("How warm is it?", main.lvwVariables.ListItems.Item(2).SubItems(4))
        Assert.Equal("A", main.lvwVariables.ListItems.Item(2).SubItems(5))
    End Sub

    <Fact>
    Public Sub RemoveTakesTheVariableFromTheListAndBothBoxes()
        Dim main = SampleKnowledgeBase()
        Dim selected As String = Nothing
        Answer(Sub() main.btnAdd.PerformClick(),
               Sub(form)
                   selected = DirectCast(form, frmRuleCreator).cbThenVariable.Text
                   DirectCast(form, frmRuleCreator).btnCancel.PerformClick()
               End Sub)
        ' The editor preselects the first variable in its THEN box.
        Assert.Equal("Sunny", selected)
        main.lvwVariables.ListItems.Item(1).Selected = True
        ' Removing row 1 drops Sunny. Reopening the editor then shows that both of its variable
        ' boxes were rebuilt without Sunny.
        main.btnRemoveVariable.PerformClick()
        Assert.Equal({"Temp", "Score", "Sky"}, Names(main.lvwVariables))
        Answer(Sub() main.btnAdd.PerformClick(),
               Sub(form)
                   Assert.Equal({"Temp", "Score", "Sky"}, Items(DirectCast(form, frmRuleCreator).cbIfVariable))
                   Assert.Equal({"Temp", "Score", "Sky"}, Items(DirectCast(form, frmRuleCreator).cbThenVariable))
                   DirectCast(form, frmRuleCreator).btnCancel.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub ColumnClickSortsTogglesAndRebuildsTheRuleEditorBoxes()
        Dim main = SampleKnowledgeBase()
        ' The ActiveX list holds exactly one Windows Forms ListView, and raising OnColumnClick on
        ' it acts as a user's header click.
        Dim list As ListView = main.lvwVariables.Controls.OfType(Of ListView)().Single()
        Raise(list, "OnColumnClick", New ColumnClickEventArgs(0))
        ' The first click on the name column gives descending order, and the THEN box follows the
        ' new order.
        Assert.Equal({"Temp", "Sunny", "Sky", "Score"}, Names(main.lvwVariables))
        Assert.Equal({"Temp", "Sunny", "Sky", "Score"}, Items(frmRuleCreator.DefInstance.cbThenVariable))
        Raise(list, "OnColumnClick", New ColumnClickEventArgs(1))
        Assert.Equal({"Boolean", "Numeric Range", "Numeric Range", "Static List"}, Rows(main.lvwVariables, 1))
        ' The two Numeric Range rows may come in either order, so the IF box is compared with
        ' whatever order the list now shows.
        Assert.Equal(Names(main.lvwVariables), Items(frmRuleCreator.DefInstance.cbIfVariable))
    End Sub
End Class

Public Class RuleTests
    <Fact>
    Public Sub AddedRulesShowAsRuleNAndShowTheirTextWhenClicked()
        Dim main = SampleKnowledgeBase()
        Assert.Equal({"Rule 1", "Rule 2"}, Names(main.lvwRule))
        main.lvwRule.ListItems.Item(1).Selected = True
        ' txtIf joins clauses with CRLF and puts the connector before each later clause. txtThen
        ' joins its clauses without a connector.
        Assert.Equal("Sunny = TRUE" & vbCrLf & "AND Temp >= 5", main.txtIf.Text)
        Assert.Equal("Sky = Blue CF(800)" & vbCrLf & "Score = 10 CF(500)", main.txtThen.Text)
        main.lvwRule.ListItems.Item(2).Selected = True
        Assert.Equal("Sunny = FALSE" & vbCrLf & "OR Temp < 5", main.txtIf.Text)
    End Sub

    ''' <summary>A default numeric range runs from -1000 to 1000 in the rule editor, for IF and THEN alike.</summary>
    <Fact>
    Public Sub ValuesAreCheckedAgainstTheVariablesRange()
        Dim main = SampleKnowledgeBase()
        Answer(Sub() main.btnAdd.PerformClick(),
               Sub(form)
                   Dim editor = DirectCast(form, frmRuleCreator)
                   ' Score runs from -1000 to 1000 and Temp from 1 to 10. So 1500, 11 and 1001 are
                   ' too high, 0 is too low, and -1000 and -999 pass because the bounds themselves
                   ' are allowed. That makes four refusals and four replies.
                   Answer(Sub() FillRule(editor, False, {"Score >= 1500", "Score >= -1000", "Temp > 11", "Temp > 0"}, {"Score = 1001 CF(100)", "Score = -999 CF(100)"}),
                          Reply(DialogResult.OK), Reply(DialogResult.OK), Reply(DialogResult.OK), Reply(DialogResult.OK))
                   Assert.Equal({"Please specify a lower value.", "Please specify a lower value.", "Please specify a higher value.", "Please specify a lower value."}, Messages)
                   Assert.Equal({"Score >= -1000"}, Items(editor.lbIfClauses))
                   Assert.Equal({"Score = -999 CF(100)"}, Items(editor.lbThenClauses))
                   editor.btnCancel.PerformClick()
               End Sub)
        Assert.Equal(2, main.lvwRule.ListItems.Count)
    End Sub

    <Fact>
    Public Sub CertaintyFactorChecksAndContradictionsAreRefused()
        Dim main = SampleKnowledgeBase()
        Answer(Sub() main.btnAdd.PerformClick(),
               Sub(form)
                   Dim editor = DirectCast(form, frmRuleCreator)
                   ' An empty CF, a non-number and 1001 are refused with one message each, so
                   ' three replies are queued; 900 and -50 are accepted.
                   Answer(Sub() FillRule(editor, False, {"Sunny = TRUE"}, {"Sky = Blue CF()", "Sky = Blue CF(x)", "Sky = Blue CF(1001)", "Sky = Blue CF(900)", "Sky = Blue CF(-50)"}),
                          Reply(DialogResult.OK), Reply(DialogResult.OK), Reply(DialogResult.OK))
                   Assert.Equal({"Please specify a CF value.", "Please specify a valid CF value.", "Please specify a CF value that is within range."}, Messages)
                   ' Add Rule refuses the same variable and value given twice, with CFs 900 and
                   ' -50, and keeps the editor open.
                   Answer(Sub() editor.btnAddRule.PerformClick(), Reply(DialogResult.OK))
                   Assert.Equal({"The two then clauses 'Sky = Blue CF(900)' and 'Sky = Blue CF(-50)' contradict each other. Please modify one of these clauses."}, Messages)
                   Assert.True(editor.Visible)
                   editor.btnCancel.PerformClick()
               End Sub)
        Assert.Equal(2, main.lvwRule.ListItems.Count)
    End Sub

    <Fact>
    Public Sub EditUpdatesTheSameRow()
        Dim main = SampleKnowledgeBase()
        main.lvwRule.ListItems.Item(2).Selected = True
        Answer(Sub() main.btnEditRule.PerformClick(),
               Sub(form)
                   Dim editor = DirectCast(form, frmRuleCreator)
                   Assert.Equal("Update Rule", editor.btnAddRule.Text.Replace("&", ""))
                   ' Clearing the THEN list and giving no IF clauses replaces only the conclusion,
                   ' so the IF text stays as it was.
                   editor.lbThenClauses.Items.Clear()
                   FillRule(editor, True, {}, {"Sky = Blue CF(100)"})
                   editor.btnAddRule.PerformClick()
               End Sub)
        Assert.Equal({"Rule 1", "Rule 2"}, Names(main.lvwRule))
        Assert.Equal("Sunny = FALSE" & vbCrLf & "OR Temp < 5", main.lvwRule.ListItems.Item(2).SubItems(1))
        Assert.Equal("Sky = Blue CF(100)", main.lvwRule.ListItems.Item(2).SubItems(2))
    End Sub

    <Fact>
    Public Sub RemoveRenumbersTheRest()
        Dim main = SampleKnowledgeBase()
        ' A third rule makes three rows. Removing Rule 1 renumbers the others, so the new "Sunny =
        ' TRUE" rule becomes Rule 2 and the next rule added becomes Rule 3.
        AddRule(main, False, {"Sunny = TRUE"}, {"Sky = Grey CF(10)"})
        main.lvwRule.ListItems.Item(1).Selected = True
        main.btnRemove.PerformClick()
        Assert.Equal({"Rule 1", "Rule 2"}, Names(main.lvwRule))
        Assert.Equal("Sunny = TRUE", main.lvwRule.ListItems.Item(2).SubItems(1))
        AddRule(main, False, {"Sunny = TRUE"}, {"Score = 3 CF(10)"})
        Assert.Equal({"Rule 1", "Rule 2", "Rule 3"}, Names(main.lvwRule))
    End Sub
End Class

Public Class FileTests
    <Fact>
    Public Sub NewAsksFirstAndCancelKeepsWhileNoClears()
        Dim main = SampleKnowledgeBase()
        main.lvwRule.ListItems.Item(1).Selected = True
        ' New asks whether to save first; Cancel abandons New and keeps all four variables.
        Answer(Sub() main.mnuFileNew.PerformClick(), Reply(DialogResult.Cancel))
        Assert.Equal({"Would you like to save the current expert System?"}, Messages)
        Assert.Equal(4, main.lvwVariables.ListItems.Count)
        ' Toolbar button 1 also shows a message box. Answering No clears both lists, the rule
        ' editor's IF box and the rule text.
        Answer(Sub() ClickToolbarButton(main, 1), Reply(DialogResult.No))
        Assert.Equal(0, main.lvwVariables.ListItems.Count + main.lvwRule.ListItems.Count + frmRuleCreator.DefInstance.cbIfVariable.Items.Count)
        Assert.Equal("", main.txtIf.Text & main.txtThen.Text)
    End Sub

    <Fact>
    Public Sub SavedKnowledgeBaseOpensAsItWas()
        Dim main = SampleKnowledgeBase()
        ' A GUID file name keeps separate runs from sharing a file.
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".fsl")
        ' Toolbar button 3 saves. With no file chosen yet it shows a file dialog, and the chosen
        ' path then appears in the title.
        Answer(Sub() ClickToolbarButton(main, 3), ChooseFile(path))
        Assert.Equal("::: FreeShell ::: " & path & " :::", main.Text)
        AddRule(main, False, {"Sunny = TRUE"}, {"Score = 7 CF(70)"})
        ' With a path known, Save writes without a dialog. No answer is queued here, so any modal
        ' dialog would block the test.
        main.mnuFileSave.PerformClick()
        ' All six variable columns and all three rule columns are kept so they can be compared
        ' after reopening.
        Dim variables = Enumerable.Range(0, 6).Select(Function(column) Rows(main.lvwVariables, column)).ToArray()
        Dim rules = Enumerable.Range(0, 3).Select(Function(column) Rows(main.lvwRule, column)).ToArray()

        NewKnowledgeBase()
        Answer(Sub() ClickToolbarButton(main, 2), ChooseFile(path))
        Assert.Equal(variables, Enumerable.Range(0, 6).Select(Function(column) Rows(main.lvwVariables, column)).ToArray())
        Assert.Equal(rules, Enumerable.Range(0, 3).Select(Function(column) Rows(main.lvwRule, column)).ToArray())
        Assert.Equal({"Sunny", "Temp", "Score", "Sky"}, Items(frmRuleCreator.DefInstance.cbThenVariable))
    End Sub

    <Fact>
    Public Sub SaveThatCannotOpenItsFileShowsTheErrorAndStops()
        Dim main = SampleKnowledgeBase()
        Dim folder = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString()))
        ' The first Save stores a path inside a new folder, which is then deleted. The second
        ' Save, made without a dialog, therefore cannot create its file.
        Answer(Sub() ClickToolbarButton(main, 3), ChooseFile(IO.Path.Combine(folder.FullName, "kb.fsl")))
        folder.Delete(True)
        Answer(Sub() ClickToolbarButton(main, 3), Reply(DialogResult.OK))
        ' A single message box appears, and its text begins with the exception's type name.
        Assert.StartsWith("System.IO.DirectoryNotFoundException", Messages.Single())
    End Sub

    <Fact>
    Public Sub OpenOfAFileWithoutRulesLoadsItsVariables()
        Dim main = NewKnowledgeBase()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".fsl")
        ' The file holds a VARS: section with one Boolean variable and no RULES: section.
        IO.File.WriteAllText(path, "VARS:" & vbCrLf & vbCrLf & "Sunny, BOOLEAN, INITIAL ""Is it sunny?""" & vbCrLf)
        Answer(Sub() ClickToolbarButton(main, 2), ChooseFile(path))
        Assert.Equal({"Sunny"}, Names(main.lvwVariables))
        Assert.Equal(0, main.lvwRule.ListItems.Count)
    End Sub
End Class

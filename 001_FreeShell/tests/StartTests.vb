Imports FreeShell

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Starts the program's forms as Sub Main joins them, and gives each test a new knowledge base.</summary>
Module Session
    Public Function NewKnowledgeBase() As frmMain
        Dim main As frmMain = frmMain.DefInstance
        If Not main.Visible Then
            main.Show()
            AddHandler AppDomain.CurrentDomain.ProcessExit, AddressOf DisposeForms
        End If
        Answer(Sub() main.mnuFileNew_Click(main.mnuFileNew, EventArgs.Empty), Reply(DialogResult.No))
        Return main
    End Function

    ''' <summary>
    ''' Disposes the forms while Windows Forms still runs: a form left to its finalizer at exit
    ''' fails under Mono, and the runner with it.
    ''' </summary>
    Private Sub DisposeForms(ByVal sender As Object, ByVal e As EventArgs)
        For Each form As Form In {frmAddVariable.DefInstance, frmRuleCreator.DefInstance, frmAbout.DefInstance, frmMain.DefInstance}
            form.Dispose()
        Next
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub

    ''' <summary>Clicks a toolbar button (from 1) the way the toolbar raises a user's click.</summary>
    Public Sub ClickToolbarButton(ByVal main As frmMain, ByVal index As Integer)
        Dim bar As ToolBar = main.tbrToolBar.Controls.OfType(Of ToolBar)().Single()
        Raise(bar, "OnButtonClick", New ToolBarButtonClickEventArgs(bar.Buttons(index - 1)))
    End Sub
End Module

Public Class StartTests
    <Fact>
    Public Sub StartOpensAnEmptyKnowledgeBaseWithItsCommandsEnabled()
        Dim main = NewKnowledgeBase()
        Assert.Equal("::: FreeShell ::: New Knowledge Base :::", main.Text)
        Assert.Equal(0, main.lvwVariables.ListItems.Count)
        Assert.Equal(0, main.lvwRule.ListItems.Count)
        For Each index In {1, 2, 3, 5, 7, 9}
            Assert.True(main.tbrToolBar.Buttons.Item(index).Enabled)
        Next
        Assert.True(main.mnuFileSave.Enabled AndAlso main.mnuFileSaveAs.Enabled AndAlso main.mnuFilePrint.Enabled)
    End Sub

    <Fact>
    Public Sub ToolbarAboutButtonShowsTheAboutBox()
        Dim main = NewKnowledgeBase()
        ClickToolbarButton(main, 9)
        Assert.True(frmAbout.DefInstance.Visible)
        Assert.Contains("FreeShell", Descendants(frmAbout.DefInstance).Select(Function(c) c.Text))
        Press(frmAbout.DefInstance, "OK")
        Assert.False(frmAbout.DefInstance.Visible)
    End Sub
End Class

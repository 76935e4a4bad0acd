Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Module mdlFSmodule
    ''' <summary>
    ''' As a Short, this counter holds at most 32767 rules.
    ''' </summary>
    Public intCount As Short ' Count the amount of rules
    Public strProjectFilename As String ' To tell us the current working project.
    Public strProjectPath As String ' Same as above, but the path instead of the filename.
    Public intVariableIndex As Short ' Counts the variables (manipulated in several forms)
	
	Sub Main()
		
        Dim mainForm1 As New frmMain

        'Hide all the forms...
        frmAbout.DefInstance.Hide()
        frmAddVariable.DefInstance.Hide()
        frmRuleCreator.DefInstance.Hide()

        Application.Run(mainForm1)
	End Sub
	
	Function ResetEnvironment()
		' Zeroing the counter makes the next rule added after a reset start again from 1.
		intCount = 0
        With frmRuleCreator.DefInstance
            .cbIfVariable.Items.Clear()
            .cbThenVariable.Items.Clear()
        End With
        With frmMain.DefInstance
            .lvwRule.ListItems.Clear()
            '~ Reset the If & Then values.
            .txtIf.Text = vbNullString
            .txtThen.Text = vbNullString
        End With
        '~ Reset the listview.
        frmMain.DefInstance.lvwVariables.ListItems.Clear()
    End Function
	
    '~ Building a function that will enable buttons & menu rules.
	Function EnableEnvironment()
		
        With frmMain.DefInstance
            '~ Enable the main buttons.
            .tbrToolBar.Buttons.Item(3).Enabled = True
            .tbrToolBar.Buttons.Item(5).Enabled = True
            .tbrToolBar.Buttons.Item(7).Enabled = True
            .tbrToolBar.Buttons.Item(9).Enabled = True
            '~ Enable the menu rules.
            .mnuFilePrint.Enabled = True
            .mnuFileSave.Enabled = True
            .mnuFileSaveAs.Enabled = True
        End With
		
	End Function
    Function NumberRules()
        'This function has to count the items in the listview, and then go
        '    through and add the text of the rule number.  The caption needs
        '    to match the rule number of the list because that's how the rules
        '    are read and processed.

        Dim Count As Short 'Count the items.

        With frmMain.DefInstance.lvwRule
            ' When the loop ends, Count sits one past the last item. Three rules leave Count at 4,
            ' and an empty list leaves it at 1, so the counter set below always equals the number
            ' of rules.
            For Count = 1 To .ListItems.Count()
                .ListItems.Item(Count).Text = "Rule " & CStr(Count)
            Next Count
        End With

        'We want to set the global counter so that new rules will be added to
        '    the end of the list, not overwrite a current rule!
        intCount = Count - 1

    End Function
End Module

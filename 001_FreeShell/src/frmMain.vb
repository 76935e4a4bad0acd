' Runs the main window of a rule-based expert system editor. Variables live in the lvwVariables
' list and rules in lvwRule, and each row keeps its data in fixed sub-item columns. For variables
' these are the type, the encoded values, the item count, the question and a question-type letter;
' for rules they are the condition text and the conclusion text. Open and Save move these rows to
' and from a line-based .fsl text file, and Open replays each variable through frmAddVariable's
' controls and OK handler. Print draws the rules on one page, and Publish writes both lists as
' JavaScript arrays into an HTML page. The frmAddVariable and frmRuleCreator dialogs are reached
' through shared default instances, and the unsavedChanges flag and the publish settings are form
' state shared by these handlers.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmMain
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		' The first instance built becomes the shared default, so code that reaches the form
		' through DefInstance works on the same window that was constructed directly.
		If m_vb6FormDefInstance Is Nothing Then
			m_vb6FormDefInstance = Me
		End If
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
    Shared m_vb6FormDefInstance As frmMain
    Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Set by the add, edit and remove handlers and by a failed Save As, and cleared by New and by
    ''' a successful Save As. Only New reads it, to decide whether to offer a save first.
    ''' </summary>
    Dim unsavedChanges As Boolean
    ''' <summary>
    ''' Returns the shared form and builds a new one when there is none or the last one was
    ''' disposed. After the window closes, a DefInstance access therefore yields a fresh form rather
    ''' than a disposed one.
    ''' </summary>
    Public Shared Property DefInstance() As frmMain
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmMain
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmMain)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Closing the main window also closes the About, variable and rule dialogs through their
    ''' default instances.
    ''' </summary>
    Private Sub frmMain_Closed(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
        frmAbout.DefInstance.Close()
        frmAddVariable.DefInstance.Close()
        frmRuleCreator.DefInstance.Close()
    End Sub

	''' <summary>
	''' Each menu Popup event is forwarded to the matching Click handler, so both events run the
	''' same code.
	''' </summary>
	Public Sub mnuFileExit_Popup(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Popup
		mnuFileExit_Click(eventSender, eventArgs)
	End Sub
	
	Public Sub mnuFileExit_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click
		
		' Close raises the Closed event, which closes the other dialogs, and End then stops the
		' whole program.
		Close()
		
		End
		
	End Sub
	
	Public Sub mnuFileNew_Popup(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles mnuFileNew.Popup
		mnuFileNew_Click(eventSender, eventArgs)
	End Sub
	
    ''' <summary>
    ''' Starts an empty knowledge base. With unsaved changes the user may save first (Yes), discard
    ''' them (No) or abort (Cancel), and only Cancel leaves the current project untouched.
    ''' </summary>
    Public Sub mnuFileNew_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles mnuFileNew.Click

        If (unsavedChanges = True) Then
            Dim response As DialogResult = MessageBox.Show("Would you like to save the current expert System?", "Save", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If response = Windows.Forms.DialogResult.Yes Then
                ' PerformClick runs the Save handler, which goes on to Save As while the project
                ' still has the new-project title.
                mnuFileSave.PerformClick()
            ElseIf response = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
        End If
        ' The publish settings belong to the project, so they return to their defaults along with
        ' the environment.
        publishTitle = ""
        publishDescription = ""
        publishBackColor = Color.White
        publishBackColorString = ""
        mdlFSmodule.ResetEnvironment()
        mdlFSmodule.EnableEnvironment()
        ' mnuFileSave_Click checks for this title to decide that the project has no file yet and
        ' must go through Save As.
        mdlFSmodule.strProjectFilename = "New Knowledge Base"
        Me.Text = "::: FreeShell ::: " + mdlFSmodule.strProjectFilename + " :::"
        unsavedChanges = False
    End Sub

    Public Sub mnuFileOpen_Popup(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles mnuFileOpen.Popup
        mnuFileOpen_Click(eventSender, eventArgs)
    End Sub

    ''' <summary>
    ''' Loads a .fsl file in two passes. The variable section is replayed through frmAddVariable,
    ''' and the rule section is parsed straight into lvwRule. The window title and the environment
    ''' are reset before the file is read.
    ''' </summary>
    Public Sub mnuFileOpen_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles mnuFileOpen.Click
        Dim response As Windows.Forms.DialogResult
        With dlgOpenFile
            .Title = "Open Knowledge Base"
            .InitialDirectory = Application.StartupPath
            .Filter = "FreeShell Knowledge Base (*.fsl)|*.fsl|All Files (*.*)|*.*"
            .ShowReadOnly = False
            response = .ShowDialog()
        End With

        ' user selected Cancel

        If response = DialogResult.Cancel Then
            Exit Sub
        End If
        mdlFSmodule.strProjectFilename = dlgOpenFile.FileName
        Me.Text = "::: FreeShell ::: " + mdlFSmodule.strProjectFilename + " :::"
        mdlFSmodule.ResetEnvironment()
        mdlFSmodule.EnableEnvironment()

        Dim dataIn As System.IO.StreamReader = New IO.StreamReader(dlgOpenFile.FileName)

        ' This code opens the file and places the data into the appropriate
        '   structures in the environment.

        Dim strTemp As String

        ' mnuFileSave_Click writes "VARS:" and then a blank line, so these two reads step over
        ' them and the third read fetches the first variable line.
        strTemp = dataIn.ReadLine ' title line
        strTemp = dataIn.ReadLine ' variable line
        strTemp = dataIn.ReadLine

        Dim varTokens(3) As String
        Dim qTokens(2) As String
        Dim setTokens(3) As String

        ' The variable section runs until the "RULES:" line, and blank lines between variables are
        ' skipped. If "RULES:" is missing, the loop ends at the end of the file, where ReadLine
        ' returns Nothing.
        While (strTemp <> "RULES:" And Not strTemp Is Nothing)
            If (strTemp <> "") Then
                ' get variable name
                varTokens = strTemp.Split(",")
                ' Each variable is loaded by filling the Add Variable dialog's controls as a user
                ' would, then triggering its OK handler at the end.
                With frmAddVariable.DefInstance
                    .txtName.Text = varTokens(0)
                    ' get variable type
                    Dim vType As String = varTokens(1)
                    ' Fields after the first comma keep their leading space, which is why the type
                    ' names are compared with one. For the saved line  x, BOOLEAN, INITIAL "Is
                    ' it?"  the tokens are "x", " BOOLEAN" and the question part.
                    If (vType = " STATIC_LIST") Then
                        .lstStaticList.Items.Clear()
                        ' get comboBox type
                        .cboType.Text = "Static List"
                        ' load staticList
                        Dim numItems As Integer = varTokens(2)
                        Dim i As Integer
                        ' A static list entry is followed by one line per item, with the count
                        ' taken from the third field. These lines are consumed here, so the outer
                        ' loop never treats them as variables.
                        For i = 1 To numItems
                            strTemp = dataIn.ReadLine
                            .lstStaticList.Items.Add(strTemp)

                        Next
                        ' Splitting on the double-quote character leaves the question type in the
                        ' first piece and the question text in the second.
                        qTokens = varTokens(3).Split(Chr(34))
                    ElseIf (vType = " BOOLEAN") Then
                        .cboType.Text = "Boolean"
                        qTokens = varTokens(2).Split(Chr(34))
                    ElseIf (vType = " Boolean") Then
                        .cboType.Text = "Boolean"
                        qTokens = varTokens(2).Split(Chr(34))
                    ElseIf (vType = " NUMERIC") Then
                        .cboType.Text = "Numeric Range"
                        ' A defined range is saved as " FROM lo TO hi", and splitting on spaces
                        ' yields an empty first token. For " FROM 1 TO 10" the bounds are
                        ' therefore tokens 2 and 4, "1" and "10".
                        If (varTokens(2) = " DEFAULT") Then
                            .optDefault.Checked = True
                        Else
                            .optSpecify.Checked = True
                            setTokens = varTokens(2).Split(" ")
                            .txtSpecify1.Text = setTokens(2)
                            .txtSpecify2.Text = setTokens(4)
                        End If
                        qTokens = varTokens(3).Split(Chr(34))
                    End If

                    ' parse question - if goal, the question field is empty
                    If (qTokens(0) = " GOAL ") Then
                        .txtQuestion.Text = Nothing
                    ElseIf (qTokens(1) = "") Then
                        .txtQuestion.Text = " "
                    Else
                        .txtQuestion.Text = qTokens(1)
                    End If
                    ' parse qType
                    Select Case qTokens(0)
                        Case " INITIAL "
                            .chkInitialData.Checked = True
                        Case " ASKABLE "
                            .chkAskable.Checked = True
                        Case " NOT_ASKABLE "
                            .chkNotAskable.Checked = True
                        Case " GOAL "
                            .chkGoal.Checked = True
                    End Select

                    ' Invoking the OK handler commits the filled-in dialog as a new variable, as
                    ' if the user had clicked OK.
                    .btnOK_Click(frmAddVariable.DefInstance.btnOK, New System.EventArgs)
                End With
            End If
            ' Reading the next line here also covers the static-list case, because its item lines
            ' were already consumed above.
            strTemp = dataIn.ReadLine
        End While

        ' Rule environment
        strTemp = dataIn.ReadLine

        ' The read just above skips the blank line that follows "RULES:". Each remaining non-empty
        ' line is one rule.
        Dim ruleTokens(1) As String
        Dim counts As Integer = 0
        Dim ruleItem As mscomctl.ListItem

        ' Peek returns -1 at end of file, so the loop reads through the last line.
        While dataIn.Peek > -1
            strTemp = dataIn.ReadLine

            If (strTemp <> "") Then
                ' Reverses the saved rule format. For "IF a = 1 AND b = 2 THEN c = 3, d = 4" the
                ' conditions become "a = 1" and "AND b = 2" on separate lines, and the conclusions
                ' become "c = 3" and "d = 4" on separate lines.
                strTemp = strTemp.Replace(" THEN ", "*")
                ruleTokens = strTemp.Split("*")
                ruleTokens(0) = ruleTokens(0).Replace("IF ", "")
                ruleTokens(0) = ruleTokens(0).Replace(" AND", vbCrLf + "AND")
                ruleTokens(0) = ruleTokens(0).Replace(" OR", vbCrLf + "OR")
                ruleTokens(1) = ruleTokens(1).Replace(", ", vbCrLf)
                ' A closing parenthesis followed by a space also ends a conclusion line.
                ruleTokens(1) = ruleTokens(1).Replace(") ", ")" & vbCrLf)

                ' The row text is the one-based rule number. Column 1 holds the conditions and
                ' column 2 the conclusions, one clause per line.
                ruleItem = DefInstance.lvwRule.ListItems.Add()
                ruleItem.SubItems(1) = ruleTokens(0)
                ruleItem.SubItems(2) = ruleTokens(1)
                ruleItem.Text = "Rule " + (counts + 1).ToString
                counts = counts + 1
            End If
        End While

        publishTitle = ""
        publishDescription = ""
        publishBackColor = Color.White
        publishBackColorString = ""

        dataIn.Close()
        ' Passing Nothing makes the item-click handler clear and hide the variable detail panel,
        ' then return before it enables the edit buttons.
        lvwVariables_ItemClick(eventSender, Nothing)

    End Sub

    Public Sub mnuFilePrint_Popup(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles mnuFilePrint.Popup
        mnuFilePrint_Click(eventSender, eventArgs)
    End Sub

    Public Sub mnuFilePrint_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles mnuFilePrint.Click
        ' The rules are drawn by PrintRules on the printer chosen in the print dialog.
        Dim document As New System.Drawing.Printing.PrintDocument
        AddHandler document.PrintPage, AddressOf PrintRules
        Dim dialog As New PrintDialog
        dialog.Document = document
        If dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            document.Print()
        End If
    End Sub

    ''' <summary>
    ''' Everything is drawn on a single page. Each rule takes a blank 20-unit line, one for its
    ''' number, then one for each line of its IF text and of its THEN text. With the title at
    ''' y = 50, a rule 1 of one condition and one conclusion occupies y = 70 to 130.
    ''' </summary>
    Private Sub PrintRules(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        Dim i As Short = 1
        Dim lineHeight As Integer = 20
        Dim locX As Integer = 50
        Dim locY As Integer = 50

        ev.Graphics.DrawString(strProjectFilename, New System.Drawing.Font("Arial", 12.0!, Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, locX, locY)
        locY = locY + lineHeight

        With DefInstance.lvwRule
            For i = 1 To .ListItems.Count
                ev.Graphics.DrawString(" ", New System.Drawing.Font("Arial", 12.0!, Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, locX, locY)
                locY = locY + lineHeight
                ' DrawString receives the Short index, which is converted to text because Option
                ' Strict is off.
                ev.Graphics.DrawString(i, New System.Drawing.Font("Arial", 12.0!, Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, locX, locY)
                locY = locY + lineHeight
                ev.Graphics.DrawString("IF " & .ListItems.Item(i).SubItems(1), New System.Drawing.Font("Arial", 12.0!, Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, locX, locY)
                ' The pen moves down one line height for each line of the IF text, counted as the
                ' pieces between CR-LF pairs.
                locY = locY + lineHeight * (UBound(Split(.ListItems.Item(i).SubItems(1), vbCrLf)) + 1)
                ev.Graphics.DrawString("THEN" & vbTab & .ListItems.Item(i).SubItems(2), New System.Drawing.Font("Arial", 12.0!, Drawing.FontStyle.Regular), System.Drawing.Brushes.Black, locX, locY)
                locY = locY + lineHeight * (UBound(Split(.ListItems.Item(i).SubItems(2), vbCrLf)) + 1)
            Next
        End With
        ev.HasMorePages = False
    End Sub


    Public Sub mnuFileSave_Popup(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles mnuFileSave.Popup
        mnuFileSave_Click(eventSender, eventArgs)
    End Sub

    ''' <summary>
    ''' Writes the project to strProjectFilename in the format mnuFileOpen_Click reads: a VARS:
    ''' section with one entry per variable, then a RULES: section with one line per rule. A project
    ''' still carrying the new-project title is routed to Save As, which sets a filename and calls
    ''' back here.
    ''' </summary>
    Public Sub mnuFileSave_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles mnuFileSave.Click
        Dim fileCode As Short

        If (mdlFSmodule.strProjectFilename = "New Knowledge Base") Then
            mnuFileSaveAs_Click(mnuFileSaveAs, New System.EventArgs)
        Else
            Try
                ' FreeFile returns an unused file number. Output mode creates the file or
                ' truncates an existing one, and a failure to open is reported and ends the save.
                fileCode = FreeFile()
                FileOpen(fileCode, mdlFSmodule.strProjectFilename, OpenMode.Output)
            Catch ex As Exception
                MessageBox.Show(ex.ToString)
                Exit Sub
            End Try

            ' save variables
            PrintLine(fileCode, "VARS:")
            PrintLine(fileCode, "")

            Dim i As Short
            Dim vType, vQType As String
            Dim valueString() As String
            Dim j As Short

            With DefInstance.lvwVariables ' save the Variables List Box 
                For i = 1 To .ListItems.Count
                    ' Print the type also within the file if the variables type is boolean
                    vType = .ListItems.Item(i).SubItems(1)
                    ' A Boolean entry is written on one line, for example  x, BOOLEAN, ASKABLE "Is
                    ' it?" . The letter in column 5 maps I, A, G and N to the question-type
                    ' keywords that Open reads back.
                    If (vType = "Boolean") Then
                        ' print boolean user options and default value
                        Print(fileCode, .ListItems.ControlDefault(i).Text + ", BOOLEAN, ")
                        vQType = .ListItems.Item(i).SubItems(5)
                        If (vQType = "I") Then
                            Print(fileCode, "INITIAL ")
                        ElseIf (vQType = "A") Then
                            Print(fileCode, "ASKABLE ")
                        ElseIf (vQType = "G") Then
                            Print(fileCode, "GOAL ")
                        ElseIf (vQType = "N") Then
                            Print(fileCode, "NOT_ASKABLE ")
                        End If
                        Print(fileCode, """" + .ListItems.ControlDefault(i).SubItems(4) + """")
                    ElseIf (vType = "Numeric Range") Then
                        Print(fileCode, .ListItems.ControlDefault(i).Text + ", NUMERIC, ")
                        ' print specified data
                        If (.ListItems.ControlDefault(i).SubItems(2) = "N Default") Then
                            Print(fileCode, "DEFAULT, ")
                        Else
                            ' The range column holds "N lo # hi", and splitting on spaces gives
                            ' "N", lo, "#" and hi. Tokens 1 and 3 are therefore the bounds, so "N
                            ' 1 # 10" is written as "FROM 1 TO 10, ".
                            valueString = Split(.ListItems.ControlDefault(i).SubItems(2), " ")
                            Print(fileCode, "FROM " & valueString(1) & " TO " & valueString(3) & ", ")
                        End If
                        ' print variable type
                        vQType = .ListItems.Item(i).SubItems(5)
                        If (vQType = "I") Then
                            Print(fileCode, "INITIAL ")
                        ElseIf (vQType = "A") Then
                            Print(fileCode, "ASKABLE ")
                        ElseIf (vQType = "G") Then
                            Print(fileCode, "GOAL ")
                        ElseIf (vQType = "N") Then
                            Print(fileCode, "NOT_ASKABLE ")
                        End If
                        ' print question
                        Print(fileCode, """" + .ListItems.ControlDefault(i).SubItems(4) + """")
                    ElseIf (vType = "Static List") Then
                        ' Column 3 holds the item count, which Open uses to know how many item
                        ' lines follow the entry.
                        Print(fileCode, .ListItems.ControlDefault(i).Text + ", STATIC_LIST, " + .ListItems.ControlDefault(i).SubItems(3) + ", ")
                        ' print variable type
                        vQType = .ListItems.Item(i).SubItems(5)
                        If (vQType = "I") Then
                            Print(fileCode, "INITIAL ")
                        ElseIf (vQType = "A") Then
                            Print(fileCode, "ASKABLE ")
                        ElseIf (vQType = "G") Then
                            Print(fileCode, "GOAL ")
                        ElseIf (vQType = "N") Then
                            Print(fileCode, "NOT_ASKABLE ")
                        End If
                        ' print question
                        Print(fileCode, """" + .ListItems.ControlDefault(i).SubItems(4) + """")
                        PrintLine(fileCode, "")
                        ' Items sit at odd token positions of the list column split on spaces. For
                        ' "S a # b # c # " the tokens are S, a, #, b, #, c, # and an empty one.
                        ' Items a and b are written with line breaks, c is written without one,
                        ' and the empty trailing token is skipped.
                        valueString = Split(.ListItems.ControlDefault(i).SubItems(2), " ")
                        For j = 1 To valueString.Length
                            If (j Mod 2 = 1) Then
                                If (j < valueString.Length - 3) Then
                                    PrintLine(fileCode, valueString(j))
                                Else
                                    If (valueString(j) <> "") Then
                                        Print(fileCode, valueString(j))
                                    End If
                                End If
                            End If
                        Next
                    End If
                    ' Two line breaks follow each entry. The first ends the entry's last line (for
                    ' a static list, its final item), and the second leaves a blank line, which
                    ' Open skips.
                    PrintLine(fileCode, "")
                    PrintLine(fileCode, "")
                Next
            End With

            ' save rules

            PrintLine(fileCode, "RULES:")
            PrintLine(fileCode, "")

            With DefInstance.lvwRule
                For i = 1 To .ListItems.Count
                    ' Multi-line rule text is flattened: condition lines are joined with spaces
                    ' and conclusion lines with ", ". mnuFileOpen_Click splits these forms apart
                    ' again.
                    PrintLine(fileCode, "IF " + Replace(.ListItems.ControlDefault(i).SubItems(1), vbCrLf, " ") + " THEN " + Replace(.ListItems.ControlDefault(i).SubItems(2), vbCrLf, ", "))
                Next
            End With
        End If
        FileClose(fileCode)
    End Sub

    Public Sub mnuFileSaveAs_Popup(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles mnuFileSaveAs.Popup
        mnuFileSaveAs_Click(eventSender, eventArgs)
    End Sub

    ''' <summary>
    ''' Asks for a filename, creates the file empty, then hands over to mnuFileSave_Click to write
    ''' it. Any runtime error in this handler jumps to doesNotExist, which marks the project as
    ''' unsaved.
    ''' </summary>
    Public Sub mnuFileSaveAs_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles mnuFileSaveAs.Click
        On Error GoTo doesNotExist

        Dim response As System.Windows.Forms.DialogResult
        Dim fileName As String
        Dim fileCode As Short

        With dlgSaveFile
            .Title = "Save Knowledge Base As..."
            .InitialDirectory = mdlFSmodule.strProjectPath
            .Filter = "FreeShell Knowledge Base (*.fsl)|*.fsl|All Files (*.*)|*.*"
            .FileName = Nothing
            response = .ShowDialog()
            If response = Windows.Forms.DialogResult.OK Then
                fileName = .FileName
                ' The project filename must change before the save call below. While it still
                ' equals the new-project title, mnuFileSave_Click would come straight back here.
                mdlFSmodule.strProjectFilename = .FileName
                fileCode = FreeFile()
                ' Opening for output and closing at once creates an empty file at the chosen path.
                FileOpen(fileCode, fileName, OpenMode.Output)
                FileClose(fileCode)
                Me.Text = "::: FreeShell ::: " + mdlFSmodule.strProjectFilename + " :::"
                unsavedChanges = False
                Call mnuFileSave_Click(mnuFileSave, New System.EventArgs())
            End If
        End With

        Exit Sub

doesNotExist:
        unsavedChanges = True

    End Sub

    Public Sub mnuHelpAbout_Popup(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpAbout.Popup
        mnuHelpAbout_Click(eventSender, eventArgs)
    End Sub

    Public Sub mnuHelpAbout_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpAbout.Click
        frmAbout.DefInstance.Show()
    End Sub

    Public Sub mnuViewRunSystem_Popup(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs)
        mnuViewRunSystem_Click(eventSender, eventArgs)
    End Sub

    Public Sub mnuViewRunSystem_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Button indexes are one-based, and an index with no case does nothing.
    ''' </summary>
    Private Sub tbrToolBar_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As Axmscomctl.IToolbarEvents_ButtonClickEvent) Handles tbrToolBar.ButtonClick
        Select Case eventArgs.button.Index
            Case 1
                mnuFileNew_Click(mnuFileNew, New System.EventArgs())
            Case 2
                mnuFileOpen_Click(mnuFileOpen, New System.EventArgs())
            Case 3
                mnuFileSave_Click(mnuFileSave, New System.EventArgs())
            Case 5
                mnuFilePrint_Click(mnuFilePrint, New System.EventArgs())
            Case 7
                mnuFilePublish_Click(mnuFilePublish, New System.EventArgs)
            Case 9
                mnuHelpAbout_Click(mnuHelpAbout, New System.EventArgs())
        End Select
    End Sub



    ''' <summary>
    ''' Settings from the publish dialog, kept between publishes so the dialog reopens with them.
    ''' New and Open reset them.
    ''' </summary>
    Dim publishTitle As String = ""
    Dim publishDescription As String = ""
    Dim publishBackColor As Color = Color.White
    Dim publishBackColorString As String = ""

    ''' <summary>
    ''' Publishes the knowledge base as a single HTML page. The publish settings and every variable
    ''' and rule are written as JavaScript arrays, CommonElements.html from the program folder is
    ''' appended, and the page is opened.
    ''' </summary>
    Private Sub mnuFilePublish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFilePublish.Click

        Dim fileName As String
        Dim reader As String

        'Set up the dialog box arguments
        Dim publishForm As New frmPublish
        publishForm.txtTitle.Text = publishTitle
        publishForm.txtDescription.Text = publishDescription
        publishForm.dlgColorPicker.Color = publishBackColor
        publishForm.txtBackgroundColor.Text = publishBackColorString

        'Show the dialog box and parse out the return values
        Dim result As Windows.Forms.DialogResult = publishForm.ShowDialog
        ' The dialog's values are kept even when it is cancelled, so the next publish starts from
        ' what the user last entered.
        publishTitle = publishForm.txtTitle.Text
        publishDescription = publishForm.txtDescription.Text
        publishBackColor = publishForm.dlgColorPicker.Color
        publishBackColorString = publishForm.txtBackgroundColor.Text
        If result = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        'Set up the file dialog box
        dlgSavePublish.InitialDirectory = Application.StartupPath
        ' AddExtension with DefaultExt appends .html when the chosen name has no extension.
        dlgSavePublish.AddExtension = True
        dlgSavePublish.DefaultExt = ".html"

        'Show the dialog box and see if the user hit cancel
        Dim returnValue As Windows.Forms.DialogResult = dlgSavePublish.ShowDialog()
        If returnValue = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            fileName = dlgSavePublish.FileName
        End If

        ' begin actual publishing 
        Dim htmlFile As Short
        Dim strTemp As String = Nothing
        htmlFile = FreeFile()

        'Open the file the user specified in the dialog for writing.
        FileOpen(htmlFile, fileName, OpenMode.Output)

        'Write out the beginning of the html file (common elements that don't change with this FSL file)
        PrintLine(htmlFile, "<HTML><HEAD><SCRIPT Language='JavaScript'><!--")
        ' Apostrophes are escaped with a backslash because each value sits inside a single-quoted
        ' JavaScript string.
        PrintLine(htmlFile, "var title = '" & Replace(publishTitle, "'", "\'") & "'")
        PrintLine(htmlFile, "var description = '" & Replace(publishDescription, "'", "\'") & "'")
        PrintLine(htmlFile, "var backColor = '" & publishBackColorString & "'")
        ' These constants name the slots of each variable, rule, condition and conclusion array
        ' written below.
        PrintLine(htmlFile, "var VAR_NAME = 0")
        PrintLine(htmlFile, "var VAR_TYPE = 1")
        PrintLine(htmlFile, "var VAR_QUESTION = 2")
        PrintLine(htmlFile, "var VAR_QTYPE = 3")
        PrintLine(htmlFile, "var VAR_SPECDATA = 4")
        PrintLine(htmlFile, "var VAR_SPECDATA2 = 5")
        PrintLine(htmlFile, "var VAR_VALUE = 6")
        PrintLine(htmlFile, "var VAR_CF = 7")
        PrintLine(htmlFile, "var VAR_HASBEENSET = 8")
        PrintLine(htmlFile, "var VAR_CANCHANGE = 9")
        PrintLine(htmlFile, "var RULE_CONDITIONS = 0")
        PrintLine(htmlFile, "var RULE_TYPE = 1")
        PrintLine(htmlFile, "var RULE_CONCLUSIONS = 2")
        PrintLine(htmlFile, "var RULE_FIRED = 3")
        PrintLine(htmlFile, "var RULE_UNFIREABLE = 4")
        PrintLine(htmlFile, "var CONDITION_VAR = 0")
        PrintLine(htmlFile, "var CONDITION_OP = 1")
        PrintLine(htmlFile, "var CONDITION_VALUE = 2")
        PrintLine(htmlFile, "var CONCLUSION_VAR = 0")
        PrintLine(htmlFile, "var CONCLUSION_VALUE = 1")
        PrintLine(htmlFile, "var CONCLUSION_CF = 2")

        'gVarArray loop
        With lvwVariables
            ' Each variable becomes one entry. Slot 0 is the name, 1 the type, 2 the trimmed
            ' question, 3 the question-type letter, 8 is set to 0 and 9 to true, and slots 4 to 7
            ' depend on the type.
            PrintLine(htmlFile, "var gVarArray = new Array(" & .ListItems.Count & ")")
            Dim loopCount As Short
            For loopCount = 1 To .ListItems.Count
                strTemp = "gVarArray[" & loopCount - 1 & "]"
                PrintLine(htmlFile, strTemp & " = new Array(9)")
                PrintLine(htmlFile, strTemp & "[0]= '" & Replace(.ListItems.ControlDefault(loopCount).Text, "'", "\'") & "'")
                PrintLine(htmlFile, strTemp & "[1]= '" & Replace(.ListItems.ControlDefault(loopCount).SubItems(1), "'", "\'") & "'")
                PrintLine(htmlFile, strTemp & "[2]= '" & Replace(Trim(.ListItems.ControlDefault(loopCount).SubItems(4)), "'", "\'") & "'")
                PrintLine(htmlFile, strTemp & "[3]= '" & Replace(.ListItems.ControlDefault(loopCount).SubItems(5), "'", "\'") & "'")
                ' A Boolean variable carries empty value slots and a 0 in slot 7.
                If (.ListItems.Item(loopCount).SubItems(1) = "Boolean") Then
                    PrintLine(htmlFile, strTemp & "[4]= ''")
                    PrintLine(htmlFile, strTemp & "[5]= ''")
                    PrintLine(htmlFile, strTemp & "[6]= ''")
                    PrintLine(htmlFile, strTemp & "[7]= 0")
                Else
                    If (.ListItems.Item(loopCount).SubItems(1) = "Numeric Range") Then
                        ' check for default
                        If (.ListItems.Item(loopCount).SubItems(2) = "N Default") Then
                            PrintLine(htmlFile, strTemp & "[4]= 'Default'")
                            PrintLine(htmlFile, strTemp & "[5]= ''")
                        Else
                            PrintLine(htmlFile, strTemp & "[4]= 'Defined Range'")
                            ' Here the range column is split on "#". For "N 1 # 10" the pieces are
                            ' "N 1 " and " 10", which give the unquoted numeric bounds 1 and 10.
                            Dim specData As String() = Split(.ListItems.Item(loopCount).SubItems(2), "#")
                            ' print the specData[5]
                            PrintLine(htmlFile, strTemp & "[5] = new Array(2)")
                            PrintLine(htmlFile, strTemp & "[5][0] = " & Trim(Replace(specData(0), "N ", "")))
                            PrintLine(htmlFile, strTemp & "[5][1] = " & Trim(Replace(specData(1), " ", "")))
                            ' print the specData[6]
                            PrintLine(htmlFile, strTemp & "[6]= ''")
                            PrintLine(htmlFile, strTemp & "[7]= 0")
                        End If
                    Else
                        ' print the specData[5]
                        PrintLine(htmlFile, strTemp & "[4] = " & .ListItems.ControlDefault(loopCount).SubItems(3))
                        PrintLine(htmlFile, strTemp & "[5] = new Array(" & .ListItems.ControlDefault(loopCount).SubItems(3) & ")")
                        ' The list column is split on " # " and the "S " prefix is removed from
                        ' the first piece, so "S a # b # " gives a and b. Only as many pieces as
                        ' column 3 counts are written.
                        Dim specData() As String = Split(.ListItems.Item(loopCount).SubItems(2), " # ")
                        specData(0) = Replace(specData(0), "S ", "")
                        Dim specLoop As Short
                        For specLoop = 1 To .ListItems.ControlDefault(loopCount).SubItems(3)
                            PrintLine(htmlFile, strTemp & "[5][" & specLoop - 1 & "] = '" & Replace(specData(specLoop - 1), "'", "\'") & "'")
                        Next
                        ' print the specData[6]
                        PrintLine(htmlFile, strTemp & "[7]= new Array(" & .ListItems.ControlDefault(loopCount).SubItems(3) & ")")
                        Dim i As Integer
                        For i = 1 To .ListItems.ControlDefault(loopCount).SubItems(3)
                            PrintLine(htmlFile, strTemp & "[7][" & i - 1 & "] = 0")
                        Next
                    End If
                End If
                PrintLine(htmlFile, strTemp & "[8]= 0")
                PrintLine(htmlFile, strTemp & "[9]= true")
            Next
        End With

        'gRuleArray loop
        With lvwRule
            PrintLine(htmlFile, "var gRuleArray = new Array(" & .ListItems.Count & ")")
            Dim loopCount As Short
            Dim it As Short
            ' Each rule entry holds its conditions in slot 0, its AND, OR or SIMPLE type in slot
            ' 1, its conclusions in slot 2, and zeros in slots 3 and 4.
            For loopCount = 1 To .ListItems.Count
                strTemp = "gRuleArray[" & loopCount - 1 & "]"
                PrintLine(htmlFile, strTemp & " = new Array(5)")
                ' find the number of conditions
                Dim numClauses As Short = 1
                For it = 1 To .ListItems.ControlDefault(loopCount).SubItems(1).Length
                    If (Asc(.ListItems.ControlDefault(loopCount).SubItems(1).Chars(it - 1)) = 13) Then
                        numClauses = numClauses + 1
                    End If
                Next
                PrintLine(htmlFile, strTemp & "[0] = new Array(" & numClauses & ")")
                ' write out each element
                Dim ruleType As String = "SIMPLE"
                ' Splitting on spaces leaves each condition as three tokens: variable, operator
                ' and value. A line break stays glued to the next keyword, so "a = 1" + CR-LF +
                ' "AND b = 2" gives a, =, "1" + CR-LF + "AND", b, = and 2.
                Dim ruleParts() As String = Split(.ListItems.ControlDefault(loopCount).SubItems(1), " ")
                Dim n As Short = 0
                For it = 1 To numClauses
                    PrintLine(htmlFile, strTemp & "[0][" & it - 1 & "] = new Array(3)")
                    PrintLine(htmlFile, strTemp & "[0][" & it - 1 & "][0] = '" & Replace(ruleParts(n), "'", "\'") & "'")
                    n = n + 1 'operator
                    PrintLine(htmlFile, strTemp & "[0][" & it - 1 & "][1] = '" & ruleParts(n) & "'")
                    n = n + 1
                    ' A value token ending in a line break plus AND or OR has that tail cut off,
                    ' and the keyword becomes the rule type. For "1" + CR-LF + "AND" the last five
                    ' characters go and 1 remains. A rule with one condition stays SIMPLE.
                    If (Microsoft.VisualBasic.Right(ruleParts(n), 5) = vbCrLf & "AND") Then
                        ruleParts(n) = Microsoft.VisualBasic.Left(ruleParts(n), ruleParts(n).Length - 5)
                        ruleType = "AND"
                    ElseIf (Microsoft.VisualBasic.Right(ruleParts(n), 4) = vbCrLf & "OR") Then
                        ruleParts(n) = Microsoft.VisualBasic.Left(ruleParts(n), ruleParts(n).Length - 4)
                        ruleType = "OR"
                    End If
                    PrintLine(htmlFile, strTemp & "[0][" & it - 1 & "][2] = '" & Replace(ruleParts(n), "'", "\'") & "'")
                    n = n + 1
                Next
                PrintLine(htmlFile, strTemp & "[1] = '" & ruleType & "'")

                ' Conclusion strings
                ' find the number of newlines
                numClauses = 1
                ' As with the conditions, the number of conclusions is one plus the count of
                ' carriage returns.
                For it = 1 To .ListItems.ControlDefault(loopCount).SubItems(2).Length
                    If (Asc(.ListItems.ControlDefault(loopCount).SubItems(2).Chars(it - 1)) = 13) Then
                        numClauses = numClauses + 1
                    End If
                Next
                PrintLine(htmlFile, strTemp & "[2] = new Array(" & numClauses & ")")

                ' print out the conclusions
                Dim conclusionString As String = Replace(.ListItems.ControlDefault(loopCount).SubItems(2), vbCrLf, " ")
                Dim specData() As String = Split(conclusionString, " ")
                Dim arrayLoop As Short
                Dim specLoop As Short = 0
                For arrayLoop = 1 To numClauses
                    PrintLine(htmlFile, strTemp & "[2][" & arrayLoop - 1 & "] = new Array(3)")
                    PrintLine(htmlFile, strTemp & "[2][" & arrayLoop - 1 & "][0] = '" & Replace(specData(specLoop), "'", "\'") & "'")
                    specLoop = specLoop + 1
                    ' The operator itself is not written. It only decides whether the number taken
                    ' from the trailing token is negated.
                    Dim notEqual As Boolean = (specData(specLoop) = "!=")
                    specLoop = specLoop + 1
                    PrintLine(htmlFile, strTemp & "[2][" & arrayLoop - 1 & "][1] = '" & Replace(specData(specLoop), "'", "\'") & "'")
                    specLoop = specLoop + 1
                    ' parse value string to send into array
                    specData(specLoop) = Microsoft.VisualBasic.Left(specData(specLoop), specData(specLoop).Length - 1)
                    specData(specLoop) = Microsoft.VisualBasic.Right(specData(specLoop), specData(specLoop).Length - 3)
                    Dim sent As String = specData(specLoop)
                    ' With "!=" the sign is flipped, so "-30" is written as "30" and "30" as
                    ' "-30".
                    If (notEqual) Then
                        If (specData(specLoop).Chars(0) = "-") Then
                            sent = Microsoft.VisualBasic.Right(sent, sent.Length - 1)
                        Else
                            sent = "-" + sent
                        End If
                    End If
                    PrintLine(htmlFile, strTemp & "[2][" & arrayLoop - 1 & "][2] = '" & sent & "'")
                    specLoop = specLoop + 1
                Next
                PrintLine(htmlFile, strTemp & "[3] = 0")
                PrintLine(htmlFile, strTemp & "[4] = 0")
            Next
        End With

        Dim commonElements As Short

        commonElements = FreeFile()
        ' The path is built with exactly one backslash whether or not StartupPath already ends
        ' with one.
        If Application.StartupPath.EndsWith("\") Then
            FileOpen(commonElements, Application.StartupPath & "CommonElements.html", OpenMode.Input)
        Else
            FileOpen(commonElements, Application.StartupPath & "\CommonElements.html", OpenMode.Input)
        End If

        ' The shared page body is copied line by line after the generated script and completes the
        ' published file.
        While (Not EOF(commonElements))
            reader = LineInput(commonElements)
            PrintLine(htmlFile, reader)
        End While

        Try
            ' Closing errors are swallowed so the page still opens; if the first close fails, the
            ' second is skipped.
            FileClose(commonElements)
            FileClose(htmlFile)
        Catch ex As Exception

        End Try

        ' Process.Start on a file path opens the file with the program registered for its
        ' extension.
        Process.Start(dlgSavePublish.FileName)
    End Sub

    ''' <summary>
    ''' Opens the variable dialog in add mode with the initial-data option preselected. The project
    ''' is marked changed whether or not a variable was added.
    ''' </summary>
    Private Sub btnAddVariable_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles btnAddVariable.Click
        'UPGRADE_WARNING: Form property frmAddVariable.Caption has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="8A683DA1-2754-443E-BFB5-AEA20D04A8C8"'
        frmAddVariable.DefInstance.Text = "Add Variable"
        frmAddVariable.DefInstance.chkInitialData.Checked = True
        frmAddVariable.DefInstance.ShowDialog()
        unsavedChanges = True
    End Sub

    ''' <summary>
    ''' Fills the variable dialog from the selected row and shows it in edit mode. The range boxes
    ''' and the item list are cleared first, so values from an earlier variable never carry over.
    ''' </summary>
    Private Sub btnEditVariable_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles btnEditVariable.Click
        frmAddVariable.DefInstance.lstStaticList.Items.Clear()
        frmAddVariable.DefInstance.txtSpecify1.Text = Nothing
        frmAddVariable.DefInstance.txtSpecify2.Text = Nothing

        Dim currentIndex As Short
        Dim specData() As String
        Dim counter As Short

        With lvwVariables
            If .ListItems.Count > 0 Then
                currentIndex = .SelectedItem.Index
                If currentIndex > -1 Then
                    frmAddVariable.DefInstance.txtName.Text = .ListItems.Item(currentIndex).Text
                    If (.ListItems.Item(currentIndex).SubItems(1) = "Boolean") Then
                        ' Combo indexes 0, 1 and 2 are chosen for Boolean, Numeric Range and
                        ' Static List, the order in which the type column is tested here.
                        frmAddVariable.DefInstance.cboType.SelectedIndex = 0
                    ElseIf (.ListItems.Item(currentIndex).SubItems(1) = "Numeric Range") Then
                        frmAddVariable.DefInstance.cboType.SelectedIndex = 1
                        ' parse values and display in boxes
                        If (.ListItems.Item(currentIndex).SubItems(2) = "N Default") Then
                            frmAddVariable.DefInstance.optDefault.Checked = True
                        Else
                            frmAddVariable.DefInstance.optSpecify.Checked = True
                            specData = Split(.ListItems.Item(currentIndex).SubItems(2), "#")
                            frmAddVariable.DefInstance.txtSpecify1.Text = Trim(Replace(specData(0), "N ", ""))
                            ' For "N 1 # 10" the pieces split on "#" give 1 and 10 once the prefix
                            ' and spaces are removed.
                            frmAddVariable.DefInstance.txtSpecify2.Text = Trim(Replace(specData(1), " ", ""))
                        End If
                    Else
                        frmAddVariable.DefInstance.cboType.SelectedIndex = 2
                        specData = Split(.ListItems.Item(currentIndex).SubItems(2), " # ")
                        specData(0) = Replace(specData(0), "S ", "")
                        For counter = 1 To .ListItems.Item(currentIndex).SubItems(3)
                            frmAddVariable.DefInstance.lstStaticList.Items.Add(specData(counter - 1))
                        Next
                    End If
                    frmAddVariable.DefInstance.txtQuestion.Text = .ListItems.Item(currentIndex).SubItems(4)
                    If (.ListItems.Item(currentIndex).SubItems(5) = "I") Then
                        frmAddVariable.DefInstance.chkInitialData.Checked = True
                    ElseIf (.ListItems.Item(currentIndex).SubItems(5) = "G") Then
                        frmAddVariable.DefInstance.chkGoal.Checked = True
                    ElseIf (.ListItems.Item(currentIndex).SubItems(5) = "A") Then
                        frmAddVariable.DefInstance.chkAskable.Checked = True
                    Else
                        frmAddVariable.DefInstance.chkNotAskable.Checked = True
                    End If
                    ' Name and type are locked while editing, so only the question, the question
                    ' type and the values can change.
                    frmAddVariable.DefInstance.txtName.Enabled = False
                    frmAddVariable.DefInstance.cboType.Enabled = False
                    frmAddVariable.DefInstance.Text = "Edit Variable"
                    frmAddVariable.DefInstance.ShowDialog()
                    'UPGRADE_WARNING: Form property frmAddVariable.Caption has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="8A683DA1-2754-443E-BFB5-AEA20D04A8C8"'
                    frmAddVariable.DefInstance.Text = "Add Variable"
                    ' After the dialog the selection is cleared, so the edit and remove buttons
                    ' stay disabled until another row is clicked.
                    If (Not .SelectedItem Is Nothing) Then
                        .SelectedItem.Selected = False
                    End If
                    btnEditVariable.Enabled = False
                    btnRemoveVariable.Enabled = False
                End If
            End If
        End With
        unsavedChanges = True
    End Sub

    ''' <summary>
    ''' Removes the selected variable from the list and from both variable combo boxes of the rule
    ''' dialog.
    ''' </summary>
    Private Sub btnRemoveVariable_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles btnRemoveVariable.Click
        Dim currentIndex As Short

        With lvwVariables
            If .ListItems.Count > 0 Then
                currentIndex = .SelectedItem.Index
                If currentIndex > -1 Then
                    .ListItems.Remove(currentIndex)
                    ' The combo boxes must list the variables in the same order as the list view.
                    ' The list's one-based index maps to the combos' zero-based one, and the
                    ' column-click handler rebuilds the combos after each sort to keep the order
                    ' matched.
                    frmRuleCreator.DefInstance.cbIfVariable.Items.RemoveAt(currentIndex - 1)
                    frmRuleCreator.DefInstance.cbThenVariable.Items.RemoveAt(currentIndex - 1)
                    unsavedChanges = True
                    .Focus()
                End If
            End If
            If (Not .SelectedItem Is Nothing) Then
                .SelectedItem.Selected = False
            End If
            btnEditVariable.Enabled = False
            btnRemoveVariable.Enabled = False
        End With
    End Sub

    ''' <summary>
    ''' Sorts by the clicked column and toggles between ascending and descending on every click.
    ''' </summary>
    Private Sub lvwVariables_ColumnClick(ByVal eventSender As System.Object, ByVal eventArgs As Axmscomctl.ListViewEvents_ColumnClickEvent) Handles lvwVariables.ColumnClick
        Me.lvwVariables.Sorted = True
        ' Column headers are numbered from 1, while SortKey counts from 0.
        Me.lvwVariables.SortKey = eventArgs.columnHeader.Index - 1
        ' toggle the sort order to the opposit of it's current value
        If Me.lvwVariables.SortOrder = mscomctl.ListSortOrderConstants.lvwAscending Then
            Me.lvwVariables.SortOrder = mscomctl.ListSortOrderConstants.lvwDescending
        Else
            Me.lvwVariables.SortOrder = mscomctl.ListSortOrderConstants.lvwAscending
        End If
        ' Sorting reorders the rows, so the rule dialog's combo boxes are refilled in the new
        ' order to keep positions matching the list.
        frmRuleCreator.DefInstance.cbIfVariable.Items.Clear()
        frmRuleCreator.DefInstance.cbThenVariable.Items.Clear()
        Dim i As Short
        For i = 1 To lvwVariables.ListItems.Count
            frmRuleCreator.DefInstance.cbIfVariable.Items.Add(Trim(lvwVariables.ListItems.ControlDefault(i).Text))
            frmRuleCreator.DefInstance.cbThenVariable.Items.Add(Trim(lvwVariables.ListItems.ControlDefault(i).Text))
        Next
    End Sub

    ''' <summary>
    ''' Shows details of the clicked variable: a note for Boolean and Numeric Range, or the item
    ''' list for Static List. The panel is cleared first, and a Nothing argument stops the handler
    ''' there.
    ''' </summary>
    Private Sub lvwVariables_ItemClick(ByVal eventSender As System.Object, ByVal eventArgs As Axmscomctl.ListViewEvents_ItemClickEvent) Handles lvwVariables.ItemClick
        lstStaticList.Items.Clear()
        lstStaticList.Visible = False
        lblInfo.Visible = False
        If eventArgs Is Nothing Then
            Exit Sub
        End If
        btnEditVariable.Enabled = True
        btnRemoveVariable.Enabled = True
        Dim specStrings As String
        Dim subString As String
        Dim i As Short
        Dim itemLength As Integer

        Select Case (eventArgs.item.SubItems(1))
            Case "Boolean"
                lblInfo.Text = "Boolean values are either TRUE or FALSE."
                lblInfo.Visible = True
            Case "Numeric Range"
                If (eventArgs.item.SubItems(2) = "N Default") Then
                    lblInfo.Text = "Numeric range values are set to default."
                Else
                    lblInfo.Text = "Numeric range values are set to the range "
                    ' The "N " prefix is dropped and the rest is scanned for "#", code 35. For "N
                    ' 1 # 10" the remaining "1 # 10" ends the label with "1 to 10.", and setting i
                    ' to itemLength stops the scan after the first "#".
                    itemLength = Len(eventArgs.item.SubItems(2)) - 2
                    subString = Microsoft.VisualBasic.Right(eventArgs.item.SubItems(2), itemLength)
                    For i = 1 To itemLength
                        If (AscW(Mid(subString, i)) <> 35) Then
                            specStrings = Microsoft.VisualBasic.Left(subString, i)
                        Else
                            lblInfo.Text = lblInfo.Text + Trim(specStrings) + " to "
                            lblInfo.Text = lblInfo.Text + Trim(Microsoft.VisualBasic.Right(subString, itemLength - i)) + "."
                            i = itemLength
                        End If
                    Next
                End If
                lblInfo.Visible = True
            Case "Static List"
                lstStaticList.Visible = True
                ' The "S " prefix is dropped. Each "#" closes an item, which is trimmed and added,
                ' and scanning restarts two characters later with i reset. An item is added only
                ' when a "#" follows it, so "S a # b # " shows a and b.
                itemLength = Len(eventArgs.item.SubItems(2)) - 2
                subString = Microsoft.VisualBasic.Right(eventArgs.item.SubItems(2), itemLength)
                i = 1
                While i < itemLength
                    If (AscW(Mid(subString, i)) <> 35) Then
                        specStrings = Microsoft.VisualBasic.Left(subString, i)
                    Else
                        lstStaticList.Items.Add(Trim(specStrings))
                        subString = Mid(subString, i + 2)
                        i = 0
                        itemLength = Len(subString)
                    End If
                    i = i + 1
                End While
        End Select
    End Sub

    ''' <summary>
    ''' A rule needs at least one variable, so the rule dialog opens, after being put in add mode,
    ''' only when the variable list is not empty.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles btnAdd.Click
        If DefInstance.lvwVariables.ListItems.Count <> 0 Then
            frmRuleCreator.DefInstance.blnThisIsAnEditedRule = False
            frmRuleCreator.DefInstance.btnAddRule.Text = "&Add Rule"
            frmRuleCreator.DefInstance.ShowDialog()
            unsavedChanges = True
        Else : MsgBox("No variables have been created.  Please create variables before creating the rules.", vbOKOnly + vbCritical, "No Variables")
        End If
    End Sub

    ''' <summary>
    ''' Removes the selected rule, calls NumberRules, and clears the selection and the two rule text
    ''' boxes.
    ''' </summary>
    Private Sub btnRemove_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles btnRemove.Click
        Dim currentIndex As Short

        With lvwRule
            If .ListItems.Count > 0 Then
                currentIndex = .SelectedItem.Index
                If currentIndex > -1 Then
                    .ListItems.Remove(currentIndex)
                    .Focus()
                    NumberRules()
                    unsavedChanges = True
                End If
            End If
            .Focus()
            If (Not .SelectedItem Is Nothing) Then
                .SelectedItem.Selected = False
            End If
            btnRemove.Enabled = False
        End With
        Me.txtIf.Text = Nothing
        Me.txtThen.Text = Nothing
    End Sub


    ''' <summary>
    ''' Shows the clicked rule's conditions and conclusions in the two text boxes and enables
    ''' removal.
    ''' </summary>
    Private Sub lvwRule_ItemClick(ByVal eventSender As System.Object, ByVal eventArgs As Axmscomctl.ListViewEvents_ItemClickEvent) Handles lvwRule.ItemClick
        Me.txtIf.Text = eventArgs.item.SubItems(1)
        Me.txtThen.Text = eventArgs.item.SubItems(2)
        btnRemove.Enabled = True
    End Sub

    ''' <summary>
    ''' Both text boxes grow with the panel beyond a base size of 248 by 379, sharing any extra
    ''' height equally. A panel 348 wide and 479 high gives widths of 333 and heights of 194 for IF
    ''' and 217 for THEN. The THEN label is then placed 16 units below the IF box, and the THEN box
    ''' 20 units below the label.
    ''' </summary>
    Private Sub pnlConditions_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlConditions.Resize
        txtIf.Width = 233 + (pnlConditions.Width - 248)
        txtIf.Height = 144 + ((pnlConditions.Height - 379) / 2)
        txtThen.Width = 233 + (pnlConditions.Width - 248)
        txtThen.Height = 167 + ((pnlConditions.Height - 379) / 2)
        lblThen.Top = txtIf.Height + txtIf.Top + 16
        txtThen.Top = lblThen.Top + 20
    End Sub

    ''' <summary>
    ''' Loads the selected rule into the rule dialog in update mode, with each condition line and
    ''' each conclusion line becoming one list entry.
    ''' </summary>
    Private Sub btnEditRule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditRule.Click
        With lvwRule
            If .ListItems.Count <> 0 AndAlso .SelectedItem.Index <> -1 Then

                frmRuleCreator.DefInstance.lbIfClauses.Items.Clear()
                Dim ifValues() As String = Split((.SelectedItem.SubItems(1)), vbCrLf)
                Dim i As Integer
                For i = 0 To ifValues.Length - 1
                    frmRuleCreator.DefInstance.lbIfClauses.Items.Add(ifValues(i))
                Next
                ' The keyword that starts the second condition line selects AND or OR. A
                ' single-condition rule leaves the radio buttons as they were.
                If ifValues.Length > 1 Then
                    If Microsoft.VisualBasic.Left(ifValues(1), 3) = "AND" Then
                        frmRuleCreator.DefInstance.radAnd.Checked = True
                    Else
                        frmRuleCreator.DefInstance.radOr.Checked = True
                    End If
                End If

                frmRuleCreator.DefInstance.lbThenClauses.Items.Clear()
                Dim thenValues() As String = Split(.SelectedItem.SubItems(2), vbCrLf)
                Dim j As Integer
                For j = 0 To thenValues.Length - 1
                    frmRuleCreator.DefInstance.lbThenClauses.Items.Add(thenValues(j))
                Next j


                frmRuleCreator.DefInstance.blnThisIsAnEditedRule = True
                frmRuleCreator.DefInstance.btnAddRule.Text = "&Update Rule"
                frmRuleCreator.DefInstance.ShowDialog()
            End If
        End With
        unsavedChanges = True
    End Sub

    ''' <summary>
    ''' Triggering New at load sets up an empty project, and because unsavedChanges is still False
    ''' no save prompt appears.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mnuFileNew.PerformClick()
    End Sub

    Private Sub pnlConditions_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlConditions.Paint

    End Sub


    Private Sub lvwVariables_BeforeLabelEdit(ByVal sender As System.Object, ByVal e As Axmscomctl.ListViewEvents_BeforeLabelEditEvent) Handles lvwVariables.BeforeLabelEdit

    End Sub
End Class

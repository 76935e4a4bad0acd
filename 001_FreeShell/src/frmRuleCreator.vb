' Builds one rule from a list of If clauses and a list of Then clauses, then writes it into the
' main form's rule list view. Choosing a variable in either combo box reads that variable's type
' and its range or list text from the main form's variable list view. It then refills the
' condition and value choices and sets the bounds that the add-clause buttons check against. Add
' If and Add Then format clause strings into two list boxes, and the And/Or buttons rewrite their
' connectives. Add Rule rejects conflicting Then clauses, either overwrites the selected rule or
' appends a new one, and then hides the form. blnThisIsAnEditedRule must hold the right value
' before Add Rule is clicked.
Option Strict Off
Option Explicit On
Friend Class frmRuleCreator
	Inherits System.Windows.Forms.Form
	
	'This is the rule editor.  It's rather complicated.
	
	Private Shared m_vb6FormDefInstance As frmRuleCreator
	''' <summary>
	''' True only while the DefInstance getter is running its constructor, so the constructor knows
	''' to register that new form as the default.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean
	
	''' <summary>
	''' Type codes set by the variable selection handlers: 1 Boolean, 2 Numeric Range, 3 Static
	''' List, and 0 before any variable is typed. They choose where a clause's value text comes
	''' from.
	''' </summary>
	Private shoIfVariableType As Short
	Private shoThenVariableType As Short
	''' <summary>
	''' Inclusive bounds for the typed value. They are Short, so a bound outside the Short range
	''' makes the assignment from Val throw an OverflowException.
	''' </summary>
	Private shoIfRangeLow As Short
	Private shoIfRangeHigh As Short
	Private shoThenRangeLow As Short
	Private shoThenRangeHigh As Short
	''' <summary>
	''' Add Rule reads this to choose between overwriting the main list's selected item and adding a
	''' new item; no code in this form sets it.
	''' </summary>
	Public blnThisIsAnEditedRule As Boolean 'True - an edited rule, False - a new rule
	
	''' <summary>
	''' Registers this instance as the default when none exists, either because DefInstance is
	''' creating it or because this form's type declares the program's entry point. Any exception
	''' from the reflection check is ignored.
	''' </summary>
	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					'For the start-up form, the first instance created is the default instance.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	
	Public Shared Property DefInstance() As frmRuleCreator
		Get
			' A disposed default is replaced, so callers never get back a form that has already
			' been destroyed.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmRuleCreator()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmRuleCreator)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
	''' <summary>
	''' Both clause lists must be non-empty. Then every pair of Then clauses is compared, and the
	''' rule is stored only if no pair has the same key.
	''' </summary>
	Private Sub btnAddRule_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnAddRule.Click
		'This adds a rule to the rulebase. Easy stuff...
		
		Dim Item As mscomctl.ListItem
		Dim vString(6) As String
		
		Dim i As Integer
		Dim j As Integer
		Dim k As Integer
		Dim VariableToFind As String
		Dim VariableToSearch As String
		
		If lbIfClauses.Items.Count = 0 Then
			MsgBox("Please specify a precondition.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "No If Condition")
			Exit Sub
		End If
		
		If lbThenClauses.Items.Count = 0 Then
			MsgBox("Please specify a postcondition.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "No Then Condition")
			Exit Sub
		End If
		
		
		'check for contradicting then clauses
		For i = 0 To lbThenClauses.Items.Count - 1
			' A Then clause such as "Speed = 5 CF(1000)" splits into Speed, =, 5 and CF(1000), so
			' token 2 is the assigned value.
			vString = lbThenClauses.Items.Item(i).Split(" "c)
			VariableToFind = vString(0)
			' When the first token names a Then variable, the key becomes name plus value, e.g.
			' "Speed5". Two clauses therefore clash when they share both the variable and the
			' value. If the name is not found, the key is the bare name.
			For j = 0 To cbThenVariable.Items.Count - 1
				If VariableToFind = cbThenVariable.Items.Item(j) Then
					VariableToFind = VariableToFind & vString(2)
					Exit For
				End If
			Next j
			
			For j = 0 To lbThenClauses.Items.Count - 1
				' Skips comparing a clause with itself.
				If i = j Then GoTo nextj
				vString = lbThenClauses.Items.Item(j).Split(" "c)
				VariableToSearch = vString(0)
				For k = 0 To cbThenVariable.Items.Count - 1
					If VariableToSearch = cbThenVariable.Items.Item(k) Then
						VariableToSearch = VariableToSearch & vString(2)
						Exit For
					End If
				Next k
				
				If VariableToFind = VariableToSearch Then
					MsgBox("The two then clauses '" & lbThenClauses.Items.Item(i) & "' and '" & lbThenClauses.Items.Item(j) & "' contradict each other. Please modify one of these clauses.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Contradiction Found")
					Exit Sub
				End If
nextj: 
			Next j
		Next i
		
		
		'Is this an edited rule?
		If blnThisIsAnEditedRule = True Then 'yes, so we need to setup the listview line
			
			' Reuses the main list's selected item, so a rule must be selected there when editing.
			' The If clauses are joined with CRLF into SubItems(1) and the Then clauses into
			' SubItems(2), and both are mirrored into the main form's text boxes.
			Item = frmMain.DefInstance.lvwRule.SelectedItem
			With Item
				.SubItems(1) = ""
				For i = 0 To lbIfClauses.Items.Count - 1
					.SubItems(1) = .SubItems(1) & lbIfClauses.Items.Item(i)
					If i < lbIfClauses.Items.Count - 1 Then
						.SubItems(1) = .SubItems(1) & vbCrLf
					End If
				Next 
				
				.SubItems(2) = ""
				For i = 0 To lbThenClauses.Items.Count - 1
					.SubItems(2) = .SubItems(2) & lbThenClauses.Items.Item(i)
					If i < lbThenClauses.Items.Count - 1 Then
						.SubItems(2) = .SubItems(2) & vbCrLf
					End If
				Next 
				frmMain.DefInstance.txtIf.Text = .SubItems(1)
				frmMain.DefInstance.txtThen.Text = .SubItems(2)
			End With
		Else
			'This is a new rule...
			Item = frmMain.DefInstance.lvwRule.ListItems.Add()
			With Item
				.SubItems(1) = ""
				For i = 0 To lbIfClauses.Items.Count - 1
					.SubItems(1) = .SubItems(1) & lbIfClauses.Items.Item(i)
					If i < lbIfClauses.Items.Count - 1 Then
						.SubItems(1) = .SubItems(1) & vbCrLf
					End If
				Next 
				
				.SubItems(2) = ""
				For i = 0 To lbThenClauses.Items.Count - 1
					.SubItems(2) = .SubItems(2) & lbThenClauses.Items.Item(i)
					If i < lbThenClauses.Items.Count - 1 Then
						.SubItems(2) = .SubItems(2) & vbCrLf
					End If
				Next 
				
				' Numbered from the count after the add, so the third rule in the list is labelled
				' "Rule 3".
				.Text = "Rule " & CStr(frmMain.DefInstance.lvwRule.ListItems.Count)
				
				frmMain.DefInstance.txtIf.Text = .SubItems(1)
				frmMain.DefInstance.txtThen.Text = .SubItems(2)
			End With
		End If
		
		' Clearing after hiding makes the next opening start with empty lists. Hiding also runs
		' VisibleChanged, which enables the main window again.
		Me.Hide()
		lbIfClauses.Items.Clear()
		lbThenClauses.Items.Clear()
	End Sub
	
	Private Sub btnClearIf_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnClearIf.Click
		If lbIfClauses.Items.Count > 0 Then
			' Only the If list asks for confirmation; Clear Then empties its list at once.
			If MsgBox("This will clear all of the if clauses. Are you sure you want to do this?", MsgBoxStyle.OKCancel, "Are you sure?") = MsgBoxResult.OK Then
				lbIfClauses.Items.Clear()
			End If
		End If
	End Sub
	
	Private Sub btnClearThen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnClearThen.Click
		lbThenClauses.Items.Clear()
	End Sub
	
	''' <summary>
	''' txtIfValue is checked for every variable type. For Boolean and list variables, the selection
	''' handler leaves it at "0" with bounds 0 to 0, so the check passes.
	''' </summary>
	Private Sub btnAddIf_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnAddIf.Click
		Dim strExp As String
		
		If IsNumeric(txtIfValue.Text) = False Then
			MsgBox("Please specify a numeric value.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Invalid Value")
			Exit Sub
		End If
		
		If Val(txtIfValue.Text) < shoIfRangeLow Then
			MsgBox("Please specify a higher value.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Invalid Value")
			Exit Sub
		End If
		
		If Val(txtIfValue.Text) > shoIfRangeHigh Then
			MsgBox("Please specify a lower value.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Invalid Value")
			Exit Sub
		End If
		
		strExp = cbIfVariable.SelectedItem
		' The index maps to an operator by position. Boolean and list variables fill only the
		' first two entries, so they can only produce = and !=.
		Select Case cbIfCondition.SelectedIndex
			Case 0 : strExp = strExp & " = "
			Case 1 : strExp = strExp & " != "
			Case 2 : strExp = strExp & " < "
			Case 3 : strExp = strExp & " > "
			Case 4 : strExp = strExp & " <= "
			Case 5 : strExp = strExp & " >= "
		End Select
		
		' Type 0 appends no value, which leaves a clause such as "X = ".
		Select Case shoIfVariableType
			Case 0
			Case 1 : strExp = strExp & cbIfValue.Text
			Case 2 : strExp = strExp & txtIfValue.Text
			Case 3 : strExp = strExp & cbIfValue.Text
		End Select
		
		' Every clause after the first gets a connective taken from the radio buttons, e.g. "AND
		' Speed > 5". The first clause never has one.
		If lbIfClauses.Items.Count > 0 Then
			If radAnd.Checked = True Then
				strExp = "AND " & strExp
			Else
				strExp = "OR " & strExp
			End If
		End If
		
		
		lbIfClauses.Items.Add(strExp)
	End Sub
	
	Private Sub btnAddThen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnAddThen.Click
		Dim strExp As String
		
		If IsNumeric(txtThenValue.Text) = False Then
			MsgBox("Please specify a numeric value.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Invalid Value")
			Exit Sub
		End If
		
		If Val(txtThenValue.Text) < shoThenRangeLow Then
			MsgBox("Please specify a higher value.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Invalid Value")
			Exit Sub
		End If
		
		If Val(txtThenValue.Text) > shoThenRangeHigh Then
			MsgBox("Please specify a lower value.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Invalid Value")
			Exit Sub
		End If
		
		' The certainty factor must be present, numeric, and between -1000 and 1000 inclusive.
		With txtCF
			If .Text = vbNullString Then
				MsgBox("Please specify a CF value.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Missing Value")
				.Focus()
				Exit Sub
			ElseIf IsNumeric(.Text) = False Then 
				MsgBox("Please specify a valid CF value.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Invalid Value")
				.Focus()
				Exit Sub
			ElseIf CDbl(.Text) < -1000 Or CDbl(.Text) > 1000 Then 
				MsgBox("Please specify a CF value that is within range.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Out of Range")
				.Focus()
				Exit Sub
			End If
		End With
		
		' Then clauses always use "=" and end with the certainty factor, e.g. "Speed = 5
		' CF(1000)". The contradiction check in Add Rule relies on this token order.
		strExp = cbThenVariable.Items.Item(cbThenVariable.SelectedIndex) & " = "
		Select Case shoThenVariableType
			Case 0
			Case 1 : strExp = strExp & cbThenValue.SelectedItem & " CF(" & txtCF.Text & ")"
			Case 2 : strExp = strExp & txtThenValue.Text & " CF(" & txtCF.Text & ")"
			Case 3 : strExp = strExp & cbThenValue.SelectedItem & " CF(" & txtCF.Text & ")"
		End Select
		
		
		lbThenClauses.Items.Add(strExp)
	End Sub
	
	''' <summary>
	''' Throws away both clause lists without touching the main form.
	''' </summary>
	Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
		Me.Hide()
		lbIfClauses.Items.Clear()
		lbThenClauses.Items.Clear()
		btnAddThen.Enabled = True
	End Sub
	
	''' <summary>
	''' Setting SelectedIndex raises the SelectedIndexChanged handlers, which fill the condition and
	''' value controls. The certainty factor starts at full certainty, 1000.
	''' </summary>
	Private Sub frmRuleCreator_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		shoIfVariableType = 0
		shoThenVariableType = 0
		txtThenValue.Text = ""
		cbIfVariable.SelectedIndex = 0
		cbIfCondition.SelectedIndex = 0
		cbThenVariable.SelectedIndex = 0
		txtCF.Text = "1000"
	End Sub
	
	Private Sub frmRuleCreator_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
		' Under Mono a dialog that ends by hiding leaves the main window disabled (it is enabled
		' again only when a dialog closes), so hiding enables it.
		If Not Visible Then frmMain.DefInstance.Enabled = True
		'this is just a kluge to update the rule form every time it is shown
		cbIfVariable_SelectedIndexChanged(sender, e)
		' These also run when the form hides. They reset the value boxes and bounds, so a value
		' that was typed but not added is lost.
		cbThenVariable_SelectedIndexChanged(sender, e)
	End Sub
	
	Private Sub frmRuleCreator_Closing(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
		' Cancelling the close only hides the form, so DefInstance is not disposed.
		Me.Hide()
		eventArgs.Cancel = True
	End Sub
	
	''' <summary>
	''' Handles both radio buttons. It starts at index 1 because the first clause has no connective,
	''' and it swaps the prefix on each later clause, e.g. "OR X = 1" becomes "AND X = 1".
	''' </summary>
	Private Sub radAnd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radOr.CheckedChanged, radAnd.CheckedChanged
		Dim i As Integer
		For i = 1 To lbIfClauses.Items.Count - 1
			If radAnd.Checked = True Then
				If Microsoft.VisualBasic.Left(lbIfClauses.Items.Item(i), 3) = "OR " Then lbIfClauses.Items.Item(i) = "AND " & Microsoft.VisualBasic.Right(lbIfClauses.Items.Item(i), Len(lbIfClauses.Items.Item(i)) - 3)
			Else
				If Microsoft.VisualBasic.Left(lbIfClauses.Items.Item(i), 4) = "AND " Then lbIfClauses.Items.Item(i) = "OR " & Microsoft.VisualBasic.Right(lbIfClauses.Items.Item(i), Len(lbIfClauses.Items.Item(i)) - 4)
			End If
		Next i
	End Sub
	
	''' <summary>
	''' Clears the numeric panel and bounds first, so a failed lookup leaves 0 to 0. The list view
	''' is 1-based and the combo box is 0-based, hence the +1; both must list the variables in the
	''' same order. SubItems(1) holds the type and SubItems(2) holds the range or list text.
	''' </summary>
	Private Sub cbIfVariable_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbIfVariable.SelectedIndexChanged
		Dim vTemp As String
		Dim vString() As String
		Dim vString2 As String
		Dim vLength As Integer
		Dim i As Short
		
		fraIfNumeric.Visible = False
		txtIfValue.Text = "0"
		shoIfRangeLow = 0
		shoIfRangeHigh = 0
		
		If Me.cbIfVariable.SelectedIndex < 0 Then
			Exit Sub
		End If
		
		vTemp = frmMain.DefInstance.lvwVariables.ListItems.Item(Me.cbIfVariable.SelectedIndex + 1).SubItems(1)
		Select Case vTemp
			Case "Boolean"
				shoIfVariableType = 1
				cbIfCondition.Items.Clear()
				cbIfCondition.Items.Add("  =")
				cbIfCondition.Items.Add(" !=")
				cbIfCondition.SelectedIndex = 0
				cbIfValue.Items.Clear()
				cbIfValue.Items.Add("TRUE")
				cbIfValue.Items.Add("FALSE")
				cbIfValue.SelectedIndex = 0
				cbIfValue.Visible = True
			Case "Numeric Range"
				shoIfVariableType = 2
				fraIfNumeric.Visible = True
				cbIfCondition.Items.Clear()
				cbIfCondition.Items.Add("  =")
				cbIfCondition.Items.Add(" !=")
				cbIfCondition.Items.Add("  <")
				cbIfCondition.Items.Add("  >")
				cbIfCondition.Items.Add(" <=")
				cbIfCondition.Items.Add(" >=")
				cbIfCondition.SelectedIndex = 0
				cbIfValue.Visible = False
				vTemp = (frmMain.DefInstance.lvwVariables.ListItems.Item(Me.cbIfVariable.SelectedIndex + 1).SubItems(2))
				' "N Default" means no range was given. Otherwise the text is split on spaces, and
				' tokens 1 and 3 are the low and high bounds.
				If vTemp = "N Default" Then
					lblIfNumeric.Text = "Enter a numeric value between -1000 and 1000."
					shoIfRangeLow = -1000
					shoIfRangeHigh = 1000
					txtIfValue.Text = "0"
					Exit Sub
				End If
				vString = vTemp.Split(" ")
				shoIfRangeLow = Val(vString(1))
				shoIfRangeHigh = Val(vString(3))
				' The value box starts at the lower bound, so the first Add If passes the range
				' check.
				txtIfValue.Text = vString(1)
				lblIfNumeric.Text = "Enter a value between " & vString(1) & " and " & vString(3) & "."
			Case "Static List"
				shoIfVariableType = 3
				cbIfCondition.Items.Clear()
				cbIfCondition.Items.Add("  =")
				cbIfCondition.Items.Add(" !=")
				cbIfCondition.SelectedIndex = 0
				cbIfValue.Items.Clear()
				' Drops the first two characters, then scans for '#' (character code 35). The
				' trimmed text before each '#' becomes one item, and the '#' plus the character
				' after it are skipped. For example, "red # blue # " yields red and blue. The loop
				' stops before the last character, so a '#' there ends no item.
				vLength = Len(frmMain.DefInstance.lvwVariables.ListItems.Item(DefInstance.cbIfVariable.SelectedIndex + 1).SubItems(2)) - 2
				vTemp = Microsoft.VisualBasic.Right(frmMain.DefInstance.lvwVariables.ListItems.Item(DefInstance.cbIfVariable.SelectedIndex + 1).SubItems(2), vLength)
				i = 1
				Do While i < vLength
					If AscW(Mid(vTemp, i)) <> 35 Then 'searching region between # marks
						vString2 = Microsoft.VisualBasic.Left(vTemp, i)
					Else
						cbIfValue.Items.Add(Trim(vString2))
						vTemp = Mid(vTemp, i + 2)
						i = 0
						vLength = Len(vTemp)
					End If
					i = i + 1
				Loop 
				cbIfValue.SelectedIndex = 0
				cbIfValue.Visible = True
		End Select
	End Sub
	
	
	''' <summary>
	''' When the first clause is deleted and others remain, the second clause becomes first, so its
	''' connective is removed. That is 4 characters for "AND " or 3 for "OR ", chosen by the radio
	''' state, which the radio handler keeps matching every prefix.
	''' </summary>
	Private Sub btnIfClauseDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIfClauseDelete.Click
		If lbIfClauses.SelectedIndex < 0 Then
			Exit Sub
		End If
		
		If lbIfClauses.SelectedIndex = 0 And lbIfClauses.Items.Count > 1 Then
			If radAnd.Checked Then lbIfClauses.Items.Item(1) = Microsoft.VisualBasic.Right(lbIfClauses.Items.Item(1), Len(lbIfClauses.Items.Item(1)) - 4) Else lbIfClauses.Items.Item(1) = Microsoft.VisualBasic.Right(lbIfClauses.Items.Item(1), Len(lbIfClauses.Items.Item(1)) - 3)
		End If
		
		lbIfClauses.Items.RemoveAt(Me.lbIfClauses.SelectedIndex)
	End Sub
	
	''' <summary>
	''' Same as the If handler, except that Then clauses have no condition list, because they always
	''' use "=".
	''' </summary>
	Private Sub cbThenVariable_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbThenVariable.SelectedIndexChanged
		Dim vTemp As String
		Dim vString() As String
		Dim vString2 As String
		Dim vLength As Integer
		Dim i As Short
		
		fraThenNumeric.Visible = False
		txtThenValue.Text = "0"
		shoThenRangeLow = 0
		shoThenRangeHigh = 0
		
		If Me.cbThenVariable.SelectedIndex < 0 Then
			Exit Sub
		End If
		
		vTemp = frmMain.DefInstance.lvwVariables.ListItems.Item(Me.cbThenVariable.SelectedIndex + 1).SubItems(1)
		Select Case vTemp
			Case "Boolean"
				shoThenVariableType = 1
				cbThenValue.Items.Clear()
				cbThenValue.Items.Add("TRUE")
				cbThenValue.Items.Add("FALSE")
				cbThenValue.SelectedIndex = 0
				cbThenValue.Visible = True
			Case "Numeric Range"
				shoThenVariableType = 2
				fraThenNumeric.Visible = True
				vTemp = frmMain.DefInstance.lvwVariables.ListItems.Item(Me.cbThenVariable.SelectedIndex + 1).SubItems(2)
				If vTemp = "N Default" Then
					lblThenNumeric.Text = "Enter a numeric value between -1000 and 1000."
					shoThenRangeLow = -1000
					shoThenRangeHigh = 1000
					txtThenValue.Text = "0"
				Else
					vString = vTemp.Split(" ")
					shoThenRangeLow = Val(vString(1))
					shoThenRangeHigh = Val(vString(3))
					txtThenValue.Text = vString(1)
					lblThenNumeric.Text = "Enter a value between " & vString(1) & " and " & vString(3) & "."
				End If
				
				cbThenValue.Visible = False
			Case "Static List"
				shoThenVariableType = 3
				' Same '#' parsing as the If list, after dropping the first two characters.
				vLength = Len(frmMain.DefInstance.lvwVariables.ListItems.Item(DefInstance.cbThenVariable.SelectedIndex + 1).SubItems(2)) - 2
				vTemp = Microsoft.VisualBasic.Right(frmMain.DefInstance.lvwVariables.ListItems.Item(DefInstance.cbThenVariable.SelectedIndex + 1).SubItems(2), vLength)
				i = 1
				cbThenValue.Items.Clear()
				Do While i < vLength
					If AscW(Mid(vTemp, i)) <> 35 Then 'searching region between # marks
						vString2 = Microsoft.VisualBasic.Left(vTemp, i)
					Else
						cbThenValue.Items.Add(Trim(vString2))
						vTemp = Mid(vTemp, i + 2)
						i = 0
						vLength = Len(vTemp)
					End If
					i = i + 1
				Loop 
				cbThenValue.SelectedIndex = 0
				cbThenValue.Visible = True
		End Select
	End Sub
	
	''' <summary>
	''' Then clauses carry no connectives, so a plain removal is enough.
	''' </summary>
	Private Sub btnThenClauseDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThenClauseDelete.Click
		If lbThenClauses.SelectedIndex < 0 Then
			Exit Sub
		End If
		
		lbThenClauses.Items.RemoveAt(Me.lbThenClauses.SelectedIndex)
	End Sub
	
	''' <summary>
	''' States the certainty factor range that Add Then enforces.
	''' </summary>
	Private Sub lnkCF_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCF.LinkClicked
		MsgBox("The Certainty Factor is a measure of how likely the associated conclusion is given the precondtions. Certainty factor values range from -1000 to 1000, with 1000 signifying absolute certainty, and -1000 meaning that it is absolutely certain that the conclusion is not true.", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "Certainty Factor (CF)")
	End Sub
End Class

' Dialog that collects one variable definition (name, question, role flag and a type constraint),
' checks it, and writes it as a row into frmMain's variables list view while keeping
' frmRuleCreator's If and Then combo boxes in step. The window caption sets the mode: "Add
' Variable" appends a new row and combo entries, and any other caption overwrites the row selected
' in the list view. The type combo decides which constraint controls show and which button answers
' Enter. A single shared instance from DefInstance is reused because the dialog hides rather than
' closes.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmAddVariable
    Inherits System.Windows.Forms.Form
    Private Sub btnAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnAdd.Click

        If txtNewElement.Text <> vbNullString Then
            ' '#' is stripped because it separates elements in the spec string built in
            ' btnOK_Click, so " a#b " becomes "ab".
            Dim sElement As String = Trim(Replace(txtNewElement.Text, "#", ""))
            ' Text made only of '#' or spaces ends up empty and is dropped without a message,
            ' though the box is still cleared.
            If Len(sElement) <> 0 Then
                lstStaticList.Items.Add(sElement)
            End If
            txtNewElement.Text = vbNullString
        Else
            ' No element was entered.
            MsgBox("You must enter a name for the static list element.")
        End If
        ' Focus goes back to the entry box so elements can be typed one after another, with Add as
        ' the Enter button in static list mode.
        txtNewElement.Focus()
    End Sub

    Private Sub btnRemove_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnRemove.Click
        Dim iIndex As Short
        With lstStaticList
            If .Items.Count > 0 Then
                iIndex = .SelectedIndex
                If iIndex > -1 Then
                    .Items.RemoveAt((iIndex))
                    .Focus()
                    ' Selects the element just above the removed one, so removing index 2 selects
                    ' 1; removing index 0 sets -1, which leaves nothing selected.
                    .SelectedIndex = iIndex - 1
                End If
            End If
        End With
    End Sub

    Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
        ' Hiding keeps the shared instance alive, and no row is written.
        Me.Hide()
    End Sub

    Private Sub cboType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboType.SelectedIndexChanged
        ' Every type-specific control is hidden and reset first, and the Select below shows only
        ' the set for the chosen type, so no controls linger from a previous choice.
        optDefault.Visible = False
        optSpecify.Visible = False
        txtSpecify1.Visible = False
        txtSpecify2.Visible = False
        txtSpecify1.Enabled = False
        txtSpecify2.Enabled = False
        txtSpecify1.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        txtSpecify2.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        lblTo.Visible = False
        txtNewElement.Visible = False
        VB.Compatibility.VB6.SetDefault(btnOK, True)
        VB.Compatibility.VB6.SetDefault(btnAdd, False)
        btnAdd.Visible = False
        btnRemove.Visible = False
        lstStaticList.Visible = False
        lblBoolean.Visible = False
        Select Case cboType.SelectedIndex
            Case 0 ' Boolean
                lblBoolean.Visible = True
            Case 1 ' Numeric Range
                optDefault.Visible = True
                ' Checking this fires optDefault_CheckedChanged, which disables and greys the two
                ' range boxes until "specify" is chosen.
                optDefault.Checked = True
                optSpecify.Visible = True
                txtSpecify1.Visible = True
                txtSpecify2.Visible = True
                lblTo.Visible = True
            Case 2 ' Static List
                txtNewElement.Visible = True
                btnAdd.Visible = True
                btnRemove.Visible = True
                lstStaticList.Visible = True
                ' In static list mode Enter triggers Add instead of OK, so typing an element and
                ' pressing Enter does not submit the dialog.
                VB.Compatibility.VB6.SetDefault(btnOK, False)
                VB.Compatibility.VB6.SetDefault(btnAdd, True)
        End Select
    End Sub

    Private Sub frmAddVariable_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

    End Sub

    Public Sub btnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOK.Click
        ' Checks run in order and the first failure shows a message and leaves the dialog open;
        ' data is written only when none of them match.
        If txtName.Text = vbNullString Then
            ' No variable name was entered.
            MsgBox("You must enter a name for the variable.")
            txtName.Focus()
        ElseIf InStr(txtName.Text, " ") Then
            ' The variable name contained a space
            MsgBox("No spaces are allowed in a variable name.")
            txtName.Focus()
        ElseIf chkGoal.Checked And txtQuestion.Text <> vbNullString Then
            ' Goal variables cannot have questions.
            MsgBox("Goal variables cannot have questions.")
        ElseIf chkInitialData.Checked And txtQuestion.Text = vbNullString Then
            ' Initial data variables must have questions
            MsgBox("An initial variable must have a question.")
        ElseIf chkAskable.Checked And txtQuestion.Text = vbNullString Then
            ' Askable variables must have questions
            MsgBox("An askable variable must have a question.")
        ElseIf cboType.SelectedIndex = 1 And optSpecify.Checked And (txtSpecify1.Text = vbNullString Or Not IsNumeric(txtSpecify1.Text)) Then
            ' A numeric range was selected where a valid minimum value wasn't entered
            MsgBox("You must enter a valid minimum value for the range.")
            txtSpecify1.Focus()
        ElseIf cboType.SelectedIndex = 1 And optSpecify.Checked And (txtSpecify2.Text = vbNullString Or Not IsNumeric(txtSpecify2.Text)) Then
            ' A numeric range was selected where a valid maximum value wasn't entered
            MsgBox("You must enter a valid maximum value for the range.")
            txtSpecify2.Focus()
        ElseIf cboType.SelectedIndex = 2 And lstStaticList.Items.Count = 0 Then
            ' There were no items in the list box
            MsgBox("Static List cannot be empty.  Please add elements to the list.", , "Empty List")
        Else
            ' Everything required for a proper entry was entered
            ' Add the data to the listview
            Dim specData As String
            Dim itmX As mscomctl.ListItem
            ' The caption is the only thing that tells add mode from edit mode.
            If DefInstance.Text = "Add Variable" Then
                frmRuleCreator.DefInstance.cbIfVariable.Items.Add(Trim(txtName.Text))
                frmRuleCreator.DefInstance.cbThenVariable.Items.Add(Trim(txtName.Text))
                ' Appends an empty row that the With block below fills in.
                itmX = frmMain.DefInstance.lvwVariables.ListItems.Add
            Else
                ' Edit mode needs a selected row. List view indexes start at 1 and combo indexes
                ' at 0, so the third row (Index 3) updates combo item 2, which relies on the
                ' combos matching the list view row order.
                itmX = frmMain.DefInstance.lvwVariables.ListItems.Item(frmMain.DefInstance.lvwVariables.SelectedItem.Index)
                frmRuleCreator.DefInstance.cbIfVariable.Items(frmMain.DefInstance.lvwVariables.SelectedItem.Index - 1) = Trim(txtName.Text)
                frmRuleCreator.DefInstance.cbThenVariable.Items(frmMain.DefInstance.lvwVariables.SelectedItem.Index - 1) = Trim(txtName.Text)
            End If
            With itmX
                Select Case cboType.SelectedIndex
                    Case 0 ' Boolean
                        ' Spec strings start with a type letter: "B" alone for Boolean, "N
                        ' Default", or "N min # max", so min 1 and max 10 give "N 1 # 10".
                        specData = "B"
                    Case 1 ' Number Range
                        If optDefault.Checked Then
                            specData = "N Default"
                        Else
                            specData = "N " & txtSpecify1.Text & " # " & txtSpecify2.Text
                        End If
                    Case 2 ' Static List
                        ' Each element is followed by " # ", so items red and blue give "S red #
                        ' blue # "; the loop starts at 1 because item 0 is already added.
                        specData = "S " & VB.Compatibility.VB6.GetItemString(lstStaticList, 0) & " # "
                        If lstStaticList.Items.Count > 1 Then
                            Dim i As Short
                            For i = 1 To lstStaticList.Items.Count - 1
                                specData = specData & VB.Compatibility.VB6.GetItemString(lstStaticList, i) & " # "
                            Next i
                        End If
                        ' The element count column is set only for static lists.
                        .SubItems(3) = lstStaticList.Items.Count
                End Select
                .Text = Trim(txtName.Text)
                .SubItems(1) = cboType.Text
                .SubItems(2) = specData
                .SubItems(4) = txtQuestion.Text
                ' Only one role letter is stored, with goal before initial data before askable,
                ' and "N" when none is checked.
                If chkGoal.Checked Then
                    .SubItems(5) = "G"
                ElseIf chkInitialData.Checked Then
                    .SubItems(5) = "I"
                ElseIf chkAskable.Checked Then
                    .SubItems(5) = "A"
                Else
                    .SubItems(5) = "N"
                End If
            End With
            ' Flags are cleared so the next use starts unchecked; add mode then rechecks initial
            ' data when the dialog's visibility changes.
            chkAskable.Checked = False
            chkGoal.Checked = False
            chkInitialData.Checked = False


            ' Hiding raises VisibleChanged, which re-enables the main window and resets fields in
            ' add mode.
            Me.Hide()
        End If
    End Sub

    Private Sub optDefault_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optDefault.CheckedChanged
        If eventSender.Checked Then
            txtSpecify1.Enabled = False
            txtSpecify2.Enabled = False
            txtSpecify1.BackColor = System.Drawing.SystemColors.InactiveCaptionText
            txtSpecify2.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        End If
    End Sub

    Private Sub optSpecify_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optSpecify.CheckedChanged
        If eventSender.Checked Then
            txtSpecify1.Enabled = True
            txtSpecify2.Enabled = True
            txtSpecify1.BackColor = System.Drawing.Color.White
            txtSpecify2.BackColor = System.Drawing.Color.White
        End If
    End Sub

    Private Sub frmAddVariable_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub frmAddVariable_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        ' VisibleChanged fires on hide as well as show, so add mode also resets the fields when
        ' the dialog closes.
        ' Under Mono a dialog that ends by hiding leaves the main window disabled (it is enabled
        ' again only when a dialog closes), so hiding enables it.
        If Not Visible Then frmMain.DefInstance.Enabled = True
        ' Add mode clears every field on show and on hide. In edit mode the values already in the
        ' controls are kept, and focus goes to the question.
        If DefInstance.Text = "Add Variable" Then
            ' Set the controls
            cboType.SelectedIndex = 0
            optDefault.Checked = False
            optSpecify.Checked = False
            txtSpecify1.Text = vbNullString
            txtSpecify2.Text = vbNullString
            txtNewElement.Text = vbNullString
            lstStaticList.Items.Clear()
            txtQuestion.Text = vbNullString
            ' New variables default to initial data, which means a question is required before OK
            ' accepts them.
            chkInitialData.Checked = True
            txtName.Text = vbNullString
            txtName.Enabled = True
            cboType.Enabled = True
            txtName.Focus()
            ' Set the buttons

            VB.Compatibility.VB6.SetDefault(btnOK, True)
            VB.Compatibility.VB6.SetDefault(btnAdd, False)
            chkInitialData.Enabled = True
        Else
            txtQuestion.Focus()
        End If
    End Sub

#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmAddVariable
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmAddVariable
		Get
			' A new form is built on first use or after the old one was disposed; otherwise the
			' same instance, with whatever its controls hold, is returned.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmAddVariable()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmAddVariable)
			' The setter swaps the shared instance that every DefInstance caller then sees.
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRuleCreator
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblThenValue As System.Windows.Forms.Label
    Friend WithEvents btnThenClauseDelete As System.Windows.Forms.Button
    Friend WithEvents lblThenVariable As System.Windows.Forms.Label
    Friend WithEvents lbThenClauses As System.Windows.Forms.ListBox
    Friend WithEvents lnkCF As System.Windows.Forms.LinkLabel
    Public WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblIfVariable As System.Windows.Forms.Label
    Friend WithEvents lblIfValue As System.Windows.Forms.Label
    Public WithEvents btnClearThen As System.Windows.Forms.Button
    Public WithEvents fraThen As System.Windows.Forms.GroupBox
    Public WithEvents btnClearIf As System.Windows.Forms.Button
    Friend WithEvents cbThenValue As System.Windows.Forms.ComboBox
    Friend WithEvents cbThenVariable As System.Windows.Forms.ComboBox
    Friend WithEvents lbIfClauses As System.Windows.Forms.ListBox
    Friend WithEvents lblIfClauses As System.Windows.Forms.Label
    Friend WithEvents btnIfClauseDelete As System.Windows.Forms.Button
    Friend WithEvents cbIfValue As System.Windows.Forms.ComboBox
    Friend WithEvents cbIfCondition As System.Windows.Forms.ComboBox
    Public WithEvents fraIf As System.Windows.Forms.GroupBox
    Friend WithEvents cbIfVariable As System.Windows.Forms.ComboBox

    Public WithEvents txtCF As System.Windows.Forms.TextBox
    Public WithEvents btnAddThen As System.Windows.Forms.Button
    Friend WithEvents lblConnectors As System.Windows.Forms.Label
    Friend WithEvents radAnd As System.Windows.Forms.RadioButton
    Friend WithEvents radOr As System.Windows.Forms.RadioButton
    Public WithEvents btnAddRule As System.Windows.Forms.Button
    Friend WithEvents txtThenValue As System.Windows.Forms.TextBox
    Friend WithEvents fraThenNumeric As System.Windows.Forms.GroupBox
    Friend WithEvents lblEquals As System.Windows.Forms.Label
    Friend WithEvents lblThenClauses As System.Windows.Forms.Label
    Friend WithEvents btnAddIf As System.Windows.Forms.Button
    Friend WithEvents lblThenNumeric As System.Windows.Forms.Label
    Friend WithEvents fraIfNumeric As System.Windows.Forms.GroupBox
    Friend WithEvents lblIfNumeric As System.Windows.Forms.Label
    Friend WithEvents txtIfValue As System.Windows.Forms.TextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRuleCreator))
        Me.fraThen = New System.Windows.Forms.GroupBox
        Me.lnkCF = New System.Windows.Forms.LinkLabel
        Me.lbThenClauses = New System.Windows.Forms.ListBox
        Me.btnThenClauseDelete = New System.Windows.Forms.Button
        Me.lblThenClauses = New System.Windows.Forms.Label
        Me.lblThenValue = New System.Windows.Forms.Label
        Me.lblThenVariable = New System.Windows.Forms.Label
        Me.cbThenVariable = New System.Windows.Forms.ComboBox
        Me.lblEquals = New System.Windows.Forms.Label
        Me.btnClearThen = New System.Windows.Forms.Button
        Me.btnAddThen = New System.Windows.Forms.Button
        Me.fraThenNumeric = New System.Windows.Forms.GroupBox
        Me.lblThenNumeric = New System.Windows.Forms.Label
        Me.txtThenValue = New System.Windows.Forms.TextBox
        Me.cbThenValue = New System.Windows.Forms.ComboBox
        Me.txtCF = New System.Windows.Forms.TextBox
        Me.fraIf = New System.Windows.Forms.GroupBox
        Me.lbIfClauses = New System.Windows.Forms.ListBox
        Me.lblIfClauses = New System.Windows.Forms.Label
        Me.btnIfClauseDelete = New System.Windows.Forms.Button
        Me.cbIfValue = New System.Windows.Forms.ComboBox
        Me.lblIfValue = New System.Windows.Forms.Label
        Me.cbIfCondition = New System.Windows.Forms.ComboBox
        Me.cbIfVariable = New System.Windows.Forms.ComboBox
        Me.lblIfVariable = New System.Windows.Forms.Label
        Me.radOr = New System.Windows.Forms.RadioButton
        Me.radAnd = New System.Windows.Forms.RadioButton
        Me.lblConnectors = New System.Windows.Forms.Label
        Me.fraIfNumeric = New System.Windows.Forms.GroupBox
        Me.lblIfNumeric = New System.Windows.Forms.Label
        Me.txtIfValue = New System.Windows.Forms.TextBox
        Me.btnAddIf = New System.Windows.Forms.Button
        Me.btnClearIf = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnAddRule = New System.Windows.Forms.Button
        Me.fraThen.SuspendLayout()
        Me.fraThenNumeric.SuspendLayout()
        Me.fraIf.SuspendLayout()
        Me.fraIfNumeric.SuspendLayout()
        Me.SuspendLayout()
        '
        'fraThen
        '
        Me.fraThen.BackColor = System.Drawing.SystemColors.Control
        Me.fraThen.Controls.Add(Me.lnkCF)
        Me.fraThen.Controls.Add(Me.lbThenClauses)
        Me.fraThen.Controls.Add(Me.btnThenClauseDelete)
        Me.fraThen.Controls.Add(Me.lblThenClauses)
        Me.fraThen.Controls.Add(Me.lblThenValue)
        Me.fraThen.Controls.Add(Me.lblThenVariable)
        Me.fraThen.Controls.Add(Me.cbThenVariable)
        Me.fraThen.Controls.Add(Me.lblEquals)
        Me.fraThen.Controls.Add(Me.btnClearThen)
        Me.fraThen.Controls.Add(Me.btnAddThen)
        Me.fraThen.Controls.Add(Me.fraThenNumeric)
        Me.fraThen.Controls.Add(Me.cbThenValue)
        Me.fraThen.Controls.Add(Me.txtCF)
        Me.fraThen.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraThen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraThen.Location = New System.Drawing.Point(8, 200)
        Me.fraThen.Name = "fraThen"
        Me.fraThen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraThen.Size = New System.Drawing.Size(728, 192)
        Me.fraThen.TabIndex = 16
        Me.fraThen.TabStop = False
        Me.fraThen.Text = "THEN"
        '
        'lnkCF
        '
        Me.lnkCF.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkCF.Location = New System.Drawing.Point(432, 28)
        Me.lnkCF.Name = "lnkCF"
        Me.lnkCF.Size = New System.Drawing.Size(24, 16)
        Me.lnkCF.TabIndex = 46
        Me.lnkCF.TabStop = True
        Me.lnkCF.Text = "CF"
        '
        'lbThenClauses
        '
        Me.lbThenClauses.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbThenClauses.ItemHeight = 14
        Me.lbThenClauses.Location = New System.Drawing.Point(536, 44)
        Me.lbThenClauses.Name = "lbThenClauses"
        Me.lbThenClauses.Size = New System.Drawing.Size(180, 116)
        Me.lbThenClauses.TabIndex = 45
        '
        'btnThenClauseDelete
        '
        Me.btnThenClauseDelete.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnThenClauseDelete.Location = New System.Drawing.Point(536, 164)
        Me.btnThenClauseDelete.Name = "btnThenClauseDelete"
        Me.btnThenClauseDelete.Size = New System.Drawing.Size(56, 20)
        Me.btnThenClauseDelete.TabIndex = 44
        Me.btnThenClauseDelete.Text = "Delete"
        '
        'lblThenClauses
        '
        Me.lblThenClauses.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThenClauses.Location = New System.Drawing.Point(536, 28)
        Me.lblThenClauses.Name = "lblThenClauses"
        Me.lblThenClauses.Size = New System.Drawing.Size(152, 16)
        Me.lblThenClauses.TabIndex = 43
        Me.lblThenClauses.Text = "Then Clauses in Rule"
        '
        'lblThenValue
        '
        Me.lblThenValue.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThenValue.Location = New System.Drawing.Point(264, 28)
        Me.lblThenValue.Name = "lblThenValue"
        Me.lblThenValue.Size = New System.Drawing.Size(48, 16)
        Me.lblThenValue.TabIndex = 41
        Me.lblThenValue.Text = "Value"
        '
        'lblThenVariable
        '
        Me.lblThenVariable.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThenVariable.Location = New System.Drawing.Point(10, 28)
        Me.lblThenVariable.Name = "lblThenVariable"
        Me.lblThenVariable.Size = New System.Drawing.Size(58, 16)
        Me.lblThenVariable.TabIndex = 40
        Me.lblThenVariable.Text = "Variable"
        '
        'cbThenVariable
        '
        Me.cbThenVariable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbThenVariable.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbThenVariable.Location = New System.Drawing.Point(12, 44)
        Me.cbThenVariable.Name = "cbThenVariable"
        Me.cbThenVariable.Size = New System.Drawing.Size(188, 22)
        Me.cbThenVariable.TabIndex = 35
        '
        'lblEquals
        '
        Me.lblEquals.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEquals.Location = New System.Drawing.Point(218, 40)
        Me.lblEquals.Name = "lblEquals"
        Me.lblEquals.Size = New System.Drawing.Size(24, 32)
        Me.lblEquals.TabIndex = 27
        Me.lblEquals.Text = "="
        '
        'btnClearThen
        '
        Me.btnClearThen.BackColor = System.Drawing.SystemColors.Control
        Me.btnClearThen.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnClearThen.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearThen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClearThen.Location = New System.Drawing.Point(600, 164)
        Me.btnClearThen.Name = "btnClearThen"
        Me.btnClearThen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnClearThen.Size = New System.Drawing.Size(56, 20)
        Me.btnClearThen.TabIndex = 12
        Me.btnClearThen.Text = "Clear"
        '
        'btnAddThen
        '
        Me.btnAddThen.BackColor = System.Drawing.SystemColors.Control
        Me.btnAddThen.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnAddThen.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddThen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAddThen.Location = New System.Drawing.Point(488, 44)
        Me.btnAddThen.Name = "btnAddThen"
        Me.btnAddThen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnAddThen.Size = New System.Drawing.Size(40, 21)
        Me.btnAddThen.TabIndex = 10
        Me.btnAddThen.Text = "=>"
        '
        'fraThenNumeric
        '
        Me.fraThenNumeric.Controls.Add(Me.lblThenNumeric)
        Me.fraThenNumeric.Controls.Add(Me.txtThenValue)
        Me.fraThenNumeric.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraThenNumeric.Location = New System.Drawing.Point(264, 44)
        Me.fraThenNumeric.Name = "fraThenNumeric"
        Me.fraThenNumeric.Size = New System.Drawing.Size(152, 60)
        Me.fraThenNumeric.TabIndex = 26
        Me.fraThenNumeric.TabStop = False
        Me.fraThenNumeric.Visible = False
        '
        'lblThenNumeric
        '
        Me.lblThenNumeric.Location = New System.Drawing.Point(8, 24)
        Me.lblThenNumeric.Name = "lblThenNumeric"
        Me.lblThenNumeric.Size = New System.Drawing.Size(136, 30)
        Me.lblThenNumeric.TabIndex = 24
        Me.lblThenNumeric.Text = "Enter a number between A and B."
        '
        'txtThenValue
        '
        Me.txtThenValue.AutoSize = False
        Me.txtThenValue.Location = New System.Drawing.Point(0, 0)
        Me.txtThenValue.Name = "txtThenValue"
        Me.txtThenValue.Size = New System.Drawing.Size(151, 22)
        Me.txtThenValue.TabIndex = 23
        Me.txtThenValue.Text = ""
        '
        'cbThenValue
        '
        Me.cbThenValue.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbThenValue.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbThenValue.Location = New System.Drawing.Point(264, 44)
        Me.cbThenValue.Name = "cbThenValue"
        Me.cbThenValue.Size = New System.Drawing.Size(152, 22)
        Me.cbThenValue.TabIndex = 39
        '
        'txtCF
        '
        Me.txtCF.AcceptsReturn = True
        Me.txtCF.AutoSize = False
        Me.txtCF.BackColor = System.Drawing.SystemColors.Window
        Me.txtCF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCF.Location = New System.Drawing.Point(432, 44)
        Me.txtCF.MaxLength = 5
        Me.txtCF.Name = "txtCF"
        Me.txtCF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCF.Size = New System.Drawing.Size(40, 22)
        Me.txtCF.TabIndex = 16
        Me.txtCF.Text = ""
        '
        'fraIf
        '
        Me.fraIf.BackColor = System.Drawing.SystemColors.Control
        Me.fraIf.Controls.Add(Me.lbIfClauses)
        Me.fraIf.Controls.Add(Me.lblIfClauses)
        Me.fraIf.Controls.Add(Me.btnIfClauseDelete)
        Me.fraIf.Controls.Add(Me.cbIfValue)
        Me.fraIf.Controls.Add(Me.lblIfValue)
        Me.fraIf.Controls.Add(Me.cbIfCondition)
        Me.fraIf.Controls.Add(Me.cbIfVariable)
        Me.fraIf.Controls.Add(Me.lblIfVariable)
        Me.fraIf.Controls.Add(Me.radOr)
        Me.fraIf.Controls.Add(Me.radAnd)
        Me.fraIf.Controls.Add(Me.lblConnectors)
        Me.fraIf.Controls.Add(Me.fraIfNumeric)
        Me.fraIf.Controls.Add(Me.btnAddIf)
        Me.fraIf.Controls.Add(Me.btnClearIf)
        Me.fraIf.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraIf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraIf.Location = New System.Drawing.Point(8, 0)
        Me.fraIf.Name = "fraIf"
        Me.fraIf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraIf.Size = New System.Drawing.Size(728, 192)
        Me.fraIf.TabIndex = 14
        Me.fraIf.TabStop = False
        Me.fraIf.Text = "IF"
        '
        'lbIfClauses
        '
        Me.lbIfClauses.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbIfClauses.ItemHeight = 14
        Me.lbIfClauses.Location = New System.Drawing.Point(536, 44)
        Me.lbIfClauses.Name = "lbIfClauses"
        Me.lbIfClauses.Size = New System.Drawing.Size(180, 116)
        Me.lbIfClauses.TabIndex = 41
        '
        'lblIfClauses
        '
        Me.lblIfClauses.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIfClauses.Location = New System.Drawing.Point(536, 28)
        Me.lblIfClauses.Name = "lblIfClauses"
        Me.lblIfClauses.Size = New System.Drawing.Size(128, 16)
        Me.lblIfClauses.TabIndex = 40
        Me.lblIfClauses.Text = "If Clauses in Rule"
        '
        'btnIfClauseDelete
        '
        Me.btnIfClauseDelete.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIfClauseDelete.Location = New System.Drawing.Point(536, 164)
        Me.btnIfClauseDelete.Name = "btnIfClauseDelete"
        Me.btnIfClauseDelete.Size = New System.Drawing.Size(56, 20)
        Me.btnIfClauseDelete.TabIndex = 39
        Me.btnIfClauseDelete.Text = "Delete"
        '
        'cbIfValue
        '
        Me.cbIfValue.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbIfValue.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbIfValue.Location = New System.Drawing.Point(264, 44)
        Me.cbIfValue.Name = "cbIfValue"
        Me.cbIfValue.Size = New System.Drawing.Size(208, 22)
        Me.cbIfValue.TabIndex = 38
        '
        'lblIfValue
        '
        Me.lblIfValue.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIfValue.Location = New System.Drawing.Point(264, 28)
        Me.lblIfValue.Name = "lblIfValue"
        Me.lblIfValue.Size = New System.Drawing.Size(48, 16)
        Me.lblIfValue.TabIndex = 37
        Me.lblIfValue.Text = "Value"
        '
        'cbIfCondition
        '
        Me.cbIfCondition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbIfCondition.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbIfCondition.Location = New System.Drawing.Point(208, 44)
        Me.cbIfCondition.Name = "cbIfCondition"
        Me.cbIfCondition.Size = New System.Drawing.Size(42, 22)
        Me.cbIfCondition.TabIndex = 36
        '
        'cbIfVariable
        '
        Me.cbIfVariable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbIfVariable.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbIfVariable.Location = New System.Drawing.Point(12, 44)
        Me.cbIfVariable.Name = "cbIfVariable"
        Me.cbIfVariable.Size = New System.Drawing.Size(188, 22)
        Me.cbIfVariable.TabIndex = 34
        '
        'lblIfVariable
        '
        Me.lblIfVariable.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIfVariable.Location = New System.Drawing.Point(10, 28)
        Me.lblIfVariable.Name = "lblIfVariable"
        Me.lblIfVariable.Size = New System.Drawing.Size(58, 16)
        Me.lblIfVariable.TabIndex = 33
        Me.lblIfVariable.Text = "Variable"
        '
        'radOr
        '
        Me.radOr.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radOr.Location = New System.Drawing.Point(480, 144)
        Me.radOr.Name = "radOr"
        Me.radOr.Size = New System.Drawing.Size(40, 16)
        Me.radOr.TabIndex = 32
        Me.radOr.Text = "OR"
        '
        'radAnd
        '
        Me.radAnd.Checked = True
        Me.radAnd.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radAnd.Location = New System.Drawing.Point(424, 144)
        Me.radAnd.Name = "radAnd"
        Me.radAnd.Size = New System.Drawing.Size(48, 16)
        Me.radAnd.TabIndex = 31
        Me.radAnd.TabStop = True
        Me.radAnd.Text = "AND"
        '
        'lblConnectors
        '
        Me.lblConnectors.AutoSize = True
        Me.lblConnectors.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConnectors.Location = New System.Drawing.Point(176, 144)
        Me.lblConnectors.Name = "lblConnectors"
        Me.lblConnectors.Size = New System.Drawing.Size(232, 16)
        Me.lblConnectors.TabIndex = 30
        Me.lblConnectors.Text = "Multiple conditions should be connected with:"
        '
        'fraIfNumeric
        '
        Me.fraIfNumeric.Controls.Add(Me.lblIfNumeric)
        Me.fraIfNumeric.Controls.Add(Me.txtIfValue)
        Me.fraIfNumeric.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraIfNumeric.Location = New System.Drawing.Point(264, 44)
        Me.fraIfNumeric.Name = "fraIfNumeric"
        Me.fraIfNumeric.Size = New System.Drawing.Size(208, 76)
        Me.fraIfNumeric.TabIndex = 29
        Me.fraIfNumeric.TabStop = False
        Me.fraIfNumeric.Visible = False
        '
        'lblIfNumeric
        '
        Me.lblIfNumeric.Location = New System.Drawing.Point(8, 34)
        Me.lblIfNumeric.Name = "lblIfNumeric"
        Me.lblIfNumeric.Size = New System.Drawing.Size(136, 30)
        Me.lblIfNumeric.TabIndex = 24
        Me.lblIfNumeric.Text = "Enter a number between A and B."
        '
        'txtIfValue
        '
        Me.txtIfValue.AutoSize = False
        Me.txtIfValue.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIfValue.Location = New System.Drawing.Point(0, 0)
        Me.txtIfValue.Name = "txtIfValue"
        Me.txtIfValue.Size = New System.Drawing.Size(208, 22)
        Me.txtIfValue.TabIndex = 23
        Me.txtIfValue.Text = ""
        '
        'btnAddIf
        '
        Me.btnAddIf.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddIf.Location = New System.Drawing.Point(488, 44)
        Me.btnAddIf.Name = "btnAddIf"
        Me.btnAddIf.Size = New System.Drawing.Size(40, 21)
        Me.btnAddIf.TabIndex = 21
        Me.btnAddIf.Text = "=>"
        '
        'btnClearIf
        '
        Me.btnClearIf.BackColor = System.Drawing.SystemColors.Control
        Me.btnClearIf.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnClearIf.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearIf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClearIf.Location = New System.Drawing.Point(600, 164)
        Me.btnClearIf.Name = "btnClearIf"
        Me.btnClearIf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnClearIf.Size = New System.Drawing.Size(56, 20)
        Me.btnClearIf.TabIndex = 11
        Me.btnClearIf.Text = "Clear"
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(655, 396)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCancel.Size = New System.Drawing.Size(81, 25)
        Me.btnCancel.TabIndex = 15
        Me.btnCancel.Text = "Cancel"
        '
        'btnAddRule
        '
        Me.btnAddRule.BackColor = System.Drawing.SystemColors.Control
        Me.btnAddRule.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnAddRule.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddRule.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAddRule.Location = New System.Drawing.Point(567, 396)
        Me.btnAddRule.Name = "btnAddRule"
        Me.btnAddRule.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnAddRule.Size = New System.Drawing.Size(81, 25)
        Me.btnAddRule.TabIndex = 13
        Me.btnAddRule.Text = "&Add Rule"
        '
        'frmRuleCreator
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(738, 423)
        Me.Controls.Add(Me.fraThen)
        Me.Controls.Add(Me.fraIf)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnAddRule)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(744, 448)
        Me.Name = "frmRuleCreator"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Rule Creator"
        Me.fraThen.ResumeLayout(False)
        Me.fraThenNumeric.ResumeLayout(False)
        Me.fraIf.ResumeLayout(False)
        Me.fraIfNumeric.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class

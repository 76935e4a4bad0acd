Option Strict Off
Option Explicit On
''' <summary>
''' The About box: the program's name and version, and an OK button.
''' </summary>
Friend Class frmAbout
	Inherits System.Windows.Forms.Form

	Private Sub frmAbout_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' The label reads "Version " followed by the running assembly's version as
		' Version.ToString formats it.
		lblVersion.Text = "Version " & My.Application.Info.Version.ToString()
	End Sub

	Private Sub btnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOK.Click
		Me.Close()
	End Sub

#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmAbout
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Returns one shared form, and builds a new one when none exists yet or the last one was
	''' disposed, so callers always get a usable form.
	''' </summary>
	Public Shared Property DefInstance() As frmAbout
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' The flag is raised only around the constructor call, so it is True only while
				' the new form is being built.
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmAbout()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmAbout)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
End Class

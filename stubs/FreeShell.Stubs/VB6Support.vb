' Stand-in for the VB6 compatibility library (Microsoft.VisualBasic.Compatibility.VB6), which is not
' to be had here: the two members FreeShell calls.
Namespace Microsoft.VisualBasic.Compatibility.VB6
    Public Module Support
        ''' <summary>Makes the button its form's default (Enter) button, or stops it being the default.</summary>
        Public Sub SetDefault(ByVal button As Button, ByVal value As Boolean)
            Dim form As Form = button.FindForm()
            If value Then
                form.AcceptButton = button
            ElseIf form.AcceptButton Is button Then
                form.AcceptButton = Nothing
            End If
        End Sub

        Public Function GetItemString(ByVal listBox As ListBox, ByVal index As Integer) As String
            Return listBox.GetItemText(listBox.Items(index))
        End Function
    End Module
End Namespace

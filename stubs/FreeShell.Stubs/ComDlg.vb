' Stand-in for the CommonDialog ActiveX control (AxMSComDlg): FreeShell only names it as a field's
' type, and uses the Windows Forms dialogs instead.
Namespace AxMSComDlg
    Public Class AxCommonDialog
        Inherits Axmscomctl.AxStandIn
    End Class
End Namespace

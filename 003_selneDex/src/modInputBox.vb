' What 002_pay's FrmInputBox (linked in) names from the payroll part: its main window, My.Forms.frmLogin1,
' as the dialog's owner, and focusMdi, which brings that window forward. Here the main window is FrmRestoreProgress.
' (A class named Forms in My is found before the generated My.Forms property; this project reads My.Forms nowhere else.)
Module modInputBox
    Public Sub focusMdi()
        On Error Resume Next
        FrmRestoreProgress.Activate()
    End Sub
End Module

Namespace My
    Friend Class Forms
        Friend Shared ReadOnly Property frmLogin1 As Form
            Get
                Return FrmRestoreProgress
            End Get
        End Property
    End Class
End Namespace

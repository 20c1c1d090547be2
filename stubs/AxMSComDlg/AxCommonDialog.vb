' Stands in for the ActiveX wrapper AxMSComDlg (Microsoft Common Dialog Control): the open-file dialog.
Imports System.Windows.Forms

Namespace AxMSComDlg
    Public Class AxCommonDialog
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize
        Public Sub New()
            Visible = False
        End Sub
        Public Property OcxState As AxHost.State
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
        Public Property DialogTitle As String = ""
        Public Property Filter As String = ""
        Public Property FilterIndex As Short = 1
        Public Property FileName As String = ""
        ' Shows the framework's open-file dialog; FileName is the chosen file, unchanged on Cancel.
        Public Sub ShowOpen()
            Using d As New OpenFileDialog With {.Title = DialogTitle, .Filter = Filter, .FilterIndex = FilterIndex, .CheckFileExists = True}
                d.FileName = FileName
                If d.ShowDialog(FindForm()) = DialogResult.OK Then FileName = d.FileName
            End Using
        End Sub
    End Class
End Namespace

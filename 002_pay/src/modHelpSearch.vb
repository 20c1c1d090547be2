Option Strict Off
Option Explicit On

''' <summary>
''' Context help: opens the 4PAY help file at the index entry for a topic.
''' </summary>
Module modHelpSearch
    Public Const HelpFile As String = "c:\4pay\4PAY4CleverDummies.chm"

    ''' <summary>
    ''' Opens the help file's index at strTopic (intType 1), or its table of contents for any other
    ''' type. A missing help file shows the same message as Help ▸ Show Help when blnShowErrors.
    ''' </summary>
    Public Sub PerformSearch(ByVal intType As Integer, ByVal strTopic As String, Optional ByVal blnShowErrors As Boolean = True)
        If Not IO.File.Exists(HelpFile) Then
            If blnShowErrors Then MsgBox("Please copy the 4PAY4CleverDummies.chm to the c:\4pay folder")
            Exit Sub
        End If
        If intType = 1 Then
            Help.ShowHelp(Nothing, HelpFile, HelpNavigator.KeywordIndex, strTopic)
        Else
            Help.ShowHelp(Nothing, HelpFile, HelpNavigator.TableOfContents)
        End If
    End Sub
End Module

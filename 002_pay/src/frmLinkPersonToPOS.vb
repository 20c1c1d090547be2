' Shows a modal list of people and returns the id of the one picked. getPersonID shows the form as
' a dialog. Its Load handler fills the list with every person whose Person_DISABLED is 0 except
' PersonID 1, sorted by full name. Each edit to txtSearch requeries the list by first-name prefix.
' A double-click stores the row's PersonID and text and closes the dialog, and getPersonID then
' returns that id. Closing through the exit button leaves gID as it was, which is 0 on a new
' instance.
Option Strict Off
Option Explicit On
Imports ADODB
Friend Class frmLinkPersonToPOS
    Inherits System.Windows.Forms.Form
#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As frmLinkPersonToPOS
    ''' <summary>
    ''' Is True only while DefInstance is building the object, so New registers it as the shared
    ''' instance.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As frmLinkPersonToPOS
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmLinkPersonToPOS()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmLinkPersonToPOS)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region
    Private PersonID As Integer
    ''' <summary>
    ''' Is set only by the double-click handler, and getPersonID returns it.
    ''' </summary>
    Private gID As Integer
    ''' <summary>
    ''' Holds the text of the chosen row, which is first and last name joined by a space. It is
    ''' public so the caller can read it after the dialog closes.
    ''' </summary>
    Public strPersonName As String

    Public Sub New()
        MyBase.New()
        ' The first instance becomes the shared one if DefInstance is creating it or if this form
        ' type declares the program's entry point. Any exception from that lookup is swallowed.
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

    ''' <summary>
    ''' Closes without choosing anyone, so getPersonID returns gID unchanged.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Column 2 in the ORDER BY is the joined name, so the list is alphabetical by first name and
    ''' then by last name. When the result is empty, the empty recordset is still bound and the
    ''' control is refreshed, which leaves the list empty.
    ''' </summary>
    Public Sub LoadPerson()
        Dim rsPer As New Recordset
        Dim strSQL As String
        strSQL = " Select PersonID,Person_FirstName+' '+Person_LastName as FirstName from Person where Person_DISABLED = 0 AND PersonID <> 1 Order by 2 "
        rsPer = getRS1(strSQL)
        ' Any nonzero RecordCount counts as True here.
        If rsPer.RecordCount Then
            datalistPosPersonnel.ListField = "FirstName"
            datalistPosPersonnel.BoundColumn = "PersonID"
            'UPGRADE_WARNING: Couldn't resolve default property of object datalistPosPersonnel.RowSource. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            datalistPosPersonnel.RowSource = rsPer
        Else
            'UPGRADE_WARNING: Couldn't resolve default property of object datalistPosPersonnel.RowSource. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            datalistPosPersonnel.RowSource = rsPer
            datalistPosPersonnel.Refresh()
        End If
    End Sub

    Private Sub datalistPosPersonnel_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles datalistPosPersonnel.DblClick
        ' Errors in this handler are ignored and execution moves on to the next line.
        On Error Resume Next
        If datalistPosPersonnel.BoundText = "" Then
            Exit Sub
        End If
        ' BoundText holds the PersonID of the clicked row because BoundColumn was set to PersonID.
        gID = CInt(datalistPosPersonnel.BoundText)
        strPersonName = datalistPosPersonnel.CtlText
        ' Closing the form ends ShowDialog inside getPersonID, which then reads gID.
        Me.Close()
    End Sub

    Private Sub frmLinkPersonToPOS_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        LoadPerson()
    End Sub

    ''' <summary>
    ''' Unlike LoadPerson, this clears the list on no match by setting RowSource to Nothing. For
    ''' example, typing "Jo" queries LIKE 'Jo%' and lists both John and Joan.
    ''' </summary>
    Public Sub SelectPerson(ByRef strPerson As String)
        Dim rsPer As New Recordset
        Dim strSQL As String
        ' Prefix match on first name with quotes doubled. Empty search text matches every active
        ' person except PersonID 1.
        strSQL = " Select PersonID,Person_FirstName+' '+Person_LastName as FirstName from Person where Person_DISABLED = 0 AND PersonID <> 1 AND Person_FirstName LIKE '" & Replace(strPerson, "'", "''") & "%' Order by 2 "
        rsPer = getRS1(strSQL)
        If rsPer.RecordCount Then
            datalistPosPersonnel.ListField = "FirstName"
            datalistPosPersonnel.BoundColumn = "PersonID"
            'UPGRADE_WARNING: Couldn't resolve default property of object datalistPosPersonnel.RowSource. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            datalistPosPersonnel.RowSource = rsPer
        Else
            'UPGRADE_WARNING: Couldn't resolve default property of object datalistPosPersonnel.RowSource. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            datalistPosPersonnel.RowSource = Nothing
            datalistPosPersonnel.Refresh()
        End If
    End Sub

	Private Sub txtSearch_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSearch.TextChanged
		' Requeries the database on every text change.
		SelectPerson(txtSearch.Text)
	End Sub
	
    ''' <summary>
    ''' A non-empty sTitle replaces the form caption. The call blocks until the dialog closes, and
    ''' focusMdi runs both before and after it.
    ''' </summary>
    Function getPersonID(Optional ByRef sTitle As String = "") As Integer
        If sTitle <> "" Then Me.Text = sTitle
        focusMdi()
        Me.ShowDialog(pay.frmLogin1)
        focusMdi()
        getPersonID = gID
    End Function
End Class

' Lets the user choose which Addition records form the base for the earning or deduction given by
' CodeID. Callers set CodeID, CallInt and blnAdd before the form loads. Load fills the checked
' list with every other Addition and then, unless blnAdd is True, ticks the ones already linked in
' EarnDeduct. CallInt 1 maps to AddSubID 1 and any other value maps to 2, both when loading and
' when saving. Save deletes the stored links for that pair and inserts one row per checked item.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Friend Class frmBaseEarnDeduct
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Identifies the code being edited. It is also left out of the list by matching AdditionID, so
    ''' a code cannot be its own base.
    ''' </summary>
    Public CodeID As Short
    ''' <summary>
    ''' A value of 1 selects AddSubID 1 rows; every other value selects AddSubID 2.
    ''' </summary>
    Public CallInt As Short
    Public blnAdd As Boolean
    Public Sub New()
        MyBase.New()
        ' The first instance becomes the shared default only while DefInstance is building it, or
        ' when this form is the entry point's class. Errors from that lookup are ignored.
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
    Public Shared Property DefInstance() As frmBaseEarnDeduct
        Get
            ' A missing or disposed default is rebuilt, so after Close the next access returns a
            ' fresh form whose public fields are back to their defaults.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmBaseEarnDeduct()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmBaseEarnDeduct)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmBaseEarnDeduct
	Private Shared m_InitializingDefInstance As Boolean
#End Region 
    Private Sub LoadEarnDeduct()
        Dim rsTemp As New ADODB.Recordset
        Dim rsChecked As New ADODB.Recordset
        Dim strQuery As String
        strQuery = "SELECT * FROM Addition"
        strQuery = strQuery & " Where AdditionID <> " & CodeID
        rsTemp = getRS(strQuery, False)
        lstBaseEarnDeduct.Items.Clear()
        If Not rsTemp.EOF Then rsTemp.MoveFirst()
        Do While Not rsTemp.EOF
            ' Each item shows "Code-Name" and carries AdditionID as its item data. Saving writes
            ' that value as EarnDeductID, and LoadCodeEarnDeduct matches stored rows against it.
            lstBaseEarnDeduct.Items.Add(New VB6.ListBoxItem(CStr(rsTemp.Fields("Addition_Code").Value & "-" & rsTemp.Fields("Addition_Name").Value), CInt(rsTemp.Fields("AdditionID").Value)))
            rsTemp.MoveNext()
        Loop
    End Sub
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        Dim intCounter As Short
        Dim intCount As Short
        Dim nField As Object
        If CallInt = 1 Then
            ' Deleting first makes the save a full replacement, so items left unchecked lose their
            ' links.
            cnnDB.Execute("DELETE FROM EarnDeduct WHERE CodeID=" & CodeID & " AND AddSubID = 1")
        Else
            cnnDB.Execute("DELETE FROM EarnDeduct WHERE CodeID=" & CodeID & " AND AddSubID = 2")
        End If
        If CallInt = 1 Then
            intCounter = 1
        Else
            intCounter = 2
        End If
        ' For example, with CallInt 2 and items 0 and 3 checked, two rows are inserted, each with
        ' AddSubID 2.
        For intCount = 0 To lstBaseEarnDeduct.Items.Count - 1
            If lstBaseEarnDeduct.GetItemChecked(CInt(intCount)) Then
                cnnDB.Execute("INSERT INTO EarnDeduct(EarnDeductID,CodeID,AddSubID) VALUES(" & Compatibility.VB6.GetItemData(lstBaseEarnDeduct, intCount) & ", " & CInt(CodeID) & "," & intCounter & ")  ")
            End If
        Next intCount
        Me.Close()
    End Sub
    Private Sub frmBaseEarnDeduct_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' The list has to be filled before LoadCodeEarnDeduct runs, because ticking looks up
        ' existing items.
        LoadEarnDeduct()
        If blnAdd = True Then
        Else
            LoadCodeEarnDeduct()
        End If
    End Sub
    Private Sub LoadCodeEarnDeduct()
        Dim rsTemp As New ADODB.Recordset
        Dim rsChecked As New ADODB.Recordset
        Dim intCount As Short
        If CallInt = 1 Then
            rsTemp = getRS("SELECT * from EarnDeduct Where CodeID= " & CStr(CodeID) & " AND AddSubID =  1", False)
        Else
            rsTemp = getRS("SELECT * from EarnDeduct Where CodeID= " & CStr(CodeID) & " AND AddSubID =  2", False)
        End If
        ' Each stored EarnDeductID is compared against every item's data. A stored id that has no
        ' item in the list, such as CodeID itself, ticks nothing.
        If rsTemp.RecordCount <> 0 Then
            rsTemp.MoveFirst()
            Do While Not rsTemp.EOF
                For intCount = 0 To CShort(lstBaseEarnDeduct.Items.Count - 1)
                    If Compatibility.VB6.GetItemData(lstBaseEarnDeduct, intCount) = rsTemp.Fields("EarnDeductID").Value Then
                        lstBaseEarnDeduct.SetItemChecked(CInt(intCount), True)
                    End If
                Next intCount
                rsTemp.MoveNext()
            Loop
        End If
    End Sub
End Class

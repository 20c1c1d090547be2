' Dialog for adding a new remark for a person or editing an existing one. Before showing it, the
' caller sets blnAdd, plus PersonID when adding or RemarkID when editing. On load, the date
' defaults to now only when adding. On save, the remark text must be non-empty; the form then runs
' a parameterized INSERT or UPDATE on REMARKS through cnnDB, refreshes frmRemarks' grid and
' disposes itself.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmRemarksAE
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True selects the INSERT path; False selects the UPDATE path keyed by RemarkID.
    ''' </summary>
    Public blnAdd As Boolean
    Public PersonID As Integer
    Public RemarkID As Integer

	Public Sub New()
		MyBase.New()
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

#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmRemarksAE
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmRemarksAE
		Get
			' A disposed instance is replaced, so after a save disposes the form, the next
			' DefInstance access builds a fresh one.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmRemarksAE()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmRemarksAE)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	
    Private Sub cmdRemarks_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemarks.Click
		
		On Error GoTo L1
		
        If txtRemarks.Text = "" Then
            MsgBox(" Please enter the remarks of the person", MsgBoxStyle.Information)
            txtRemarks.Focus()

            Exit Sub
        End If

        Dim cmdSql As New ADODB.Command
        cmdSql.ActiveConnection = cnnDB
        ' ADO binds "?" markers by position, so parameters are appended in placeholder order: for
        ' an insert, PersonID, date, notes, username; for an update, date, notes, username,
        ' RemarkID.
        If blnAdd = True Then
            cmdSql.CommandText = "INSERT INTO REMARKS(Remark_PersonID,DateOfremarks,Notes,Username) " & " Values(?,?,?,?) "
            cmdSql.Parameters.Append(cmdSql.CreateParameter("Remark_PersonID", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , PersonID))
        Else
            cmdSql.CommandText = "UPDATE REMARKS set " & "DateOfremarks =?," & "Notes =?," & "Username = ? " & " Where RemarkID = ?"
        End If
        cmdSql.Parameters.Append(cmdSql.CreateParameter("DateOfremarks", ADODB.DataTypeEnum.adDate, ADODB.ParameterDirectionEnum.adParamInput, , dtDateofremarks.Value))
        cmdSql.Parameters.Append(cmdSql.CreateParameter("Notes", ADODB.DataTypeEnum.adLongVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Len(txtRemarks.Text), txtRemarks.Text))
        cmdSql.Parameters.Append(cmdSql.CreateParameter("Username", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Len(Myname) + 1, Myname))
        ' RemarkID goes last because it fills the WHERE placeholder after the three SET values.
        If Not blnAdd Then
            cmdSql.Parameters.Append(cmdSql.CreateParameter("RemarkID", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , RemarkID))
        End If
        cmdSql.Execute()
        frmRemarks.RefreshGrid()
        Me.Dispose()
L0:
        Exit Sub
' Any ADO or runtime error shows its number and description, then exits without disposing, so the
' form stays open.
L1: 
		MsgBox(Err.Number & "-" & Err.Description)
		Resume L0
	End Sub
	
	Private Sub frmRemarksAE_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
        ' When editing, the date picker keeps whatever value it already holds.
        If blnAdd Then
            dtDateofremarks.Value = VB.DateAndTime.Now
        End If
		
	End Sub
End Class

' Shows an approval prompt that asks for a scan access ID and, optionally, a logout date and time,
' then checks the ID against enabled Person records. Callers set the public flags, message and
' last-login date after construction and before the form loads, because Load reads them to choose
' which controls are visible. On a match, one line is appended to a daily log file, mblnApproved
' is set and the form is disposed, so callers read mblnApproved and mdtLogoutDate afterwards. The
' buttons end the form with Dispose, because Closing always cancels.
Option Strict Off
Option Explicit On
Imports ADODB
Imports Microsoft.VisualBasic.Compatibility

Friend Class frmOverRide
	Inherits System.Windows.Forms.Form

    Private Shared m_vb6FormDefInstance As frmOverRide
    Private Shared m_InitializingDefInstance As Boolean

    Public mblnShowDate As Boolean
	Public mblnShowScanID As Boolean
	Public mdtLogoutDate As Date
    Public mstrMessage As String
    Public mblnApproved As Boolean
    Public mdtLastLogIn As Date

    ''' <summary>
    ''' Makes itself the default instance when built through DefInstance, or when this form's type
    ''' holds the program's entry point.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        InitializeComponent()
        Form_Initialize_Renamed()
    End Sub

    ''' <summary>
    ''' Builds a new form when none exists or the last one was disposed, so each use after a Dispose
    ''' starts again from the defaults in Form_Initialize_Renamed.
    ''' </summary>
    Public Shared Property DefInstance() As frmOverRide
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmOverRide()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmOverRide)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    Private Sub cmdApprove_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdApprove.Click
        On Error GoTo ErrorHandler
        Dim rsEmployee As ADODB.Recordset

        Dim mnuFileNumber As Integer

        ' Doubling single quotes keeps the typed ID inside one SQL literal, and only rows with
        ' Person_Disabled false can match.
        rsEmployee = modRecordSet.getRS("select * from Person where Person_Disabled = false and Person_QuickAccess = '" & Replace(txtScanID.Text, "'", "''") & "'", False)

        If modRecordSet.TestRs(rsEmployee) Then

            ' The date is required only while the date fields are shown; text that is not a date
            ' gives a message and returns with the form still open.
            If mblnShowDate And IsDate(txtlogout.Text) Then
                mdtLogoutDate = CDate(txtlogout.Text)
            ElseIf mblnShowDate Then
                MsgBox("Logout date/time is required.", MsgBoxStyle.Information, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name)
                Exit Sub
            End If

            mnuFileNumber = FreeFile()
            ' Creates the Log folder on first use. The file name ends with today's date as
            ' yyyymmdd, so each day gets its own file and entries are appended.
            If Len(Dir(VB6.GetPath & "\Log", FileAttribute.Directory)) = 0 Then MkDir(VB6.GetPath & "\Log")
            FileOpen(mnuFileNumber, VB6.GetPath & "\Log\" & "4PAYError" & VB6.Format(Now, "yyyymmdd") & ".txt", OpenMode.Append)

            ' Exactly one of these two lines runs, and the logout text is added only when the date
            ' was asked for.
            If mblnShowDate Then WriteLine(mnuFileNumber, VB6.Format(Now, "yyyymmddHHnnss") & " " & mstrMessage & " approved by " & modRecordSet.GetFieldValueString(rsEmployee, "Person_FirstName") & " " & modRecordSet.GetFieldValueString(rsEmployee, "Person_LastName") & " using " & txtlogout.Text)
            If Not mblnShowDate Then WriteLine(mnuFileNumber, VB6.Format(Now, "yyyymmddHHnnss") & " " & mstrMessage & " approved by " & modRecordSet.GetFieldValueString(rsEmployee, "Person_FirstName") & " " & modRecordSet.GetFieldValueString(rsEmployee, "Person_LastName"))

            mblnApproved = True

            Me.Dispose()

        Else
            MsgBox("Invalid scan access ID", MsgBoxStyle.Information, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name)
            txtScanID.Focus()
            Exit Sub
        End If
' A successful approval also reaches this point; with Err.Number zero no message appears and only
' the file is closed.
ErrorHandler:
        If Err.Number Then MsgBox(Err.Description, MsgBoxStyle.Critical, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name)
        ' The file number is still zero when the error came before FreeFile, so the close is
        ' skipped.
        If mnuFileNumber Then FileClose(mnuFileNumber)
    End Sub
	
	Private Sub cmdback_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBack.Click
        On Error GoTo ErrorHandler
        Me.Dispose()
        Exit Sub
ErrorHandler:
        If Err.Number Then MsgBox(Err.Description, MsgBoxStyle.Critical, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name)
    End Sub

    Private Sub cmddatetime_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmddatetime.Click
        modRecordSet.MfordtPicker = 1
        Call focusMdi()
        frmdatepicker.ShowDialog()
        Call focusMdi()
        ' The picked date is stored as text and checked again with IsDate when Approve is pressed.
        txtlogout.Text = CStr(frmdatepicker.mdtDate)
    End Sub

    Private Sub Form_Initialize_Renamed()
        On Error GoTo ErrorHandler
        ' These defaults show both inputs and start unapproved; a caller that hides a section must
        ' change the flag before Load runs.
        mblnShowDate = True
        mblnShowScanID = True
        mblnApproved = False
        Exit Sub
ErrorHandler:
        If Err.Number Then MsgBox(Err.Description, MsgBoxStyle.Critical, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name)
    End Sub

    Private Sub frmOverRide_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrorHandler
        lbllogout.Visible = mblnShowDate
        lblScanID.Visible = mblnShowScanID
        txtlogout.Visible = mblnShowDate
        txtScanID.Visible = mblnShowScanID
        cmddatetime.Visible = mblnShowDate
        lblDate.Visible = mblnShowDate
        ' The Back button copies the enabled state of frmlogout's Command1, but only while that
        ' form reports itself loaded.
        If frmlogout.mblnisLoaded = True Then
            cmdBack.Enabled = frmlogout.Command1.Enabled
        End If
        If mblnShowDate Then lblDate.Text = "Last date loged in was " & CStr(mdtLastLogIn)
        Exit Sub
ErrorHandler:
        If Err.Number Then MsgBox(Err.Description, MsgBoxStyle.Critical, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name)
    End Sub

    Private Sub frmOverRide_Closing(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim Cancel As Short = eventArgs.Cancel
        MsgBox("Can't cancel this operation.", MsgBoxStyle.Information, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name)
        ' The Short value 1 becomes True when assigned back, so every close request is refused
        ' after the message.
        Cancel = 1

        eventArgs.Cancel = Cancel
    End Sub

End Class

' Lists the distinct year and week periods in ClockSum and lets the user pick one, either for a
' single person or for all employees who are not disabled. ShowDialog_Renamed first shows the form
' so that the Load handler builds the grid header and resets the selection fields, then calls
' LoadPeriods to fill the rows, and reopens the form modally only when rows were found. Picking a
' row, or a date when the date controls are visible, stores mlngYear, mlngWeek and mdtDate in
' public fields that the caller reads after the form closes. mblnShowDate has to be set before
' ShowDialog_Renamed runs, because Load reads it.
Option Strict Off
Option Explicit On
Imports ADODB
Imports Microsoft.VisualBasic.Compatibility.VB6
Friend Class frmReportSelection
    Inherits System.Windows.Forms.Form
    Private mblnShowReport As Boolean
    Private mblnHasData As Boolean
    Public mlngYear As Integer
    Public mlngWeek As Integer
    Public mblnUseDate As Boolean
    Public mdtDate As Date
    Public mblnShowDate As Boolean

    Function ShowDialog_Renamed(Optional ByRef strPersonQuickAccessID As String = "", Optional ByRef lngPersonID As Integer = -1, Optional ByRef owner_Renamed As System.Windows.Forms.Form = Nothing) As Boolean

        ' Showing the form raises Load, so SetupGrid has run before LoadPeriods writes rows from
        ' row 1 onward. The form is hidden again until it is known whether there is any data.
        Me.Show(frmLogin1)
        Me.Hide()

        LoadPeriods(strPersonQuickAccessID, lngPersonID)


        If mblnHasData Then
            Me.Hide()
            Me.ShowDialog()
        End If

        ' The result is True on every path. Whether a period was chosen shows only in mlngYear and
        ' mlngWeek, which Load sets to 0.
        ShowDialog_Renamed = True

    End Function

    Sub LoadPeriods(Optional ByRef strPersonQuickAccessID As String = "", Optional ByRef lngPersonID As Integer = -1)

        Dim lngRowCounter As Integer
        Dim rs As ADODB.Recordset = Nothing
        Dim rsPerson As ADODB.Recordset
        Dim strSQL As String


        mblnHasData = False


        ' A PersonID takes precedence over the quick-access code. Only the quick-access lookup
        ' excludes disabled people.
        If Len(strPersonQuickAccessID) > 0 Or lngPersonID <> -1 Then
            If lngPersonID <> -1 Then
                'lngPersonID is valid
                rsPerson = getRS("Select * from person where PersonID = '" & lngPersonID & "'", False)
            Else
                'lngPersonID is invalid
                rsPerson = getRS("Select * from person where Person_QuickAccess = '" & Replace(strPersonQuickAccessID, "'", "''") & "' and Person_Disabled = 0", False)
            End If

            ' When no person matches, rs stays Nothing and the "No Data" branch below runs.
            If rsPerson.RecordCount <> 0 Then

                Me.Text = "All Periods for " & rsPerson.Fields("Person_FirstName").Value & " " & rsPerson.Fields("Person_LastName").Value

                ' ClockSum is filtered on the person's POSPersonID, and a null value becomes 0.
                ' Periods whose year or week is 0 are excluded.
                strSQL = "SELECT distinct ClockSum.Tina_Year, ClockSum.Tina_WeekOfYear " & _
                         "FROM  ClockSum " & _
                         " WHERE (((ClockSum.Tina_Year)<>0) and ((ClockSum.Tina_WeekOfYear) <>0) " & _
                         " AND ((ClockSum.PersonID)=" & IIf(IsDBNull(rsPerson.Fields("POSPersonID").Value), 0, rsPerson.Fields("POSPersonID").Value) & _
                         ") ) ORDER BY ClockSum.Tina_Year, ClockSum.Tina_WeekOfYear;"
                rs = getRS1(strSQL)


            End If

        Else

            'query to collect periods
            Me.Text = "All Periods for all Employees"

            ' Here ClockSum.PersonID is joined to Person.PersonID, and only people who are not
            ' disabled are counted.
            strSQL = "SELECT distinct ClockSum.Tina_Year, ClockSum.Tina_WeekOfYear " & _
                     "FROM  ClockSum INNER JOIN Person ON ClockSum.PersonID = Person.PersonID " & _
                     "WHERE (((ClockSum.Tina_Year)<>0) AND ((ClockSum.Tina_WeekOfYear) <>0) AND ((Person.Person_Disabled)=0)) " & _
                     " ORDER BY ClockSum.Tina_Year, ClockSum.Tina_WeekOfYear;"
            rs = getRS1(strSQL)

        End If

        'place all of the weeks into the Reporting form
        lngRowCounter = 0

        If Not rs Is Nothing AndAlso rs.RecordCount <> 0 Then

            mblnHasData = True

            Do While Not rs.EOF
                lngRowCounter = lngRowCounter + 1
                With Me.grdDetail
                    ' This grows the grid by one row per record, keeping row 0 as the header. For
                    ' example, the third record finds Rows = 3, so Rows becomes 4.
                    If .Rows + 1 > lngRowCounter Then
                        .Rows = lngRowCounter + 1
                    End If

                    .set_TextMatrix(lngRowCounter, 0, rs.Fields("Tina_Year").Value)
                    .set_TextMatrix(lngRowCounter, 1, rs.Fields("Tina_WeekOfYear").Value)
                End With
                rs.MoveNext()
            Loop
            ' ShowDialog_Renamed hides the form again and reopens it modally.
            Me.Show()
        Else
            MsgBox("No Data for Report.", MsgBoxStyle.Information)
            ' Because mblnHasData stays False, ShowDialog_Renamed skips the modal display.
            Me.Dispose()
        End If

    End Sub

	Private Sub SetupGrid()
		With Me.grdDetail

            .Cols = 2
            .Rows = 1
            ' Each column gets 45% of the grid width, converted from pixels to twips for the
            ' grid's width units.
            .set_ColWidth(0, PixelsToTwipsX(.Width) * 0.45)
            .set_ColWidth(1, PixelsToTwipsX(.Width) * 0.45)


			.set_TextMatrix(0, 0, "Year")
			.set_TextMatrix(0, 1, "Week")
		End With
	End Sub

	Private Sub chkUseDate_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkUseDate.CheckStateChanged
        On Error GoTo Err_Handler

        dtpDate.Enabled = chkUseDate.CheckState = System.Windows.Forms.CheckState.Checked
        mblnUseDate = chkUseDate.CheckState = System.Windows.Forms.CheckState.Checked

' In normal flow the code falls through to this label with Err.Number at 0, so a message appears
' only after a runtime error.
Err_Handler:
        If Err.Number <> 0 Then
            MsgBox(Err.Description, MsgBoxStyle.Critical)
        End If

	End Sub

	Private Sub cmdshow_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdShow.Click
        On Error GoTo Err_Handler
        dim intRow as Integer
		With Me.grdDetail

            intRow = .Row

            ' Row 0 is the header, so it means no period is selected unless a date is used
            ' instead.
            If intRow = 0 And chkUseDate.CheckState = System.Windows.Forms.CheckState.Unchecked Then

                MsgBox("No Period selected.", MsgBoxStyle.Information)
			Else
				'determine which option user chose
				'get year and week of year
				mblnShowReport = True

				If chkUseDate.CheckState = System.Windows.Forms.CheckState.Checked Then
					mdtDate = dtpDate.Value
					' The year and week come from the chosen date, with gdowDayofWeek as the first
					' day of the week and the system's first-week rule.
					mlngYear = DatePart(DateInterval.Year, mdtDate, gdowDayofWeek, FirstWeekOfYear.System)
					mlngWeek = DatePart(DateInterval.WeekOfYear, mdtDate, gdowDayofWeek, FirstWeekOfYear.System)
				Else
                    ' Year and week are parsed back from the grid text, with column 0 holding the
                    ' year and column 1 the week.
                    mlngWeek = CInt(.get_TextMatrix(intRow, 1))
                    mlngYear = CInt(.get_TextMatrix(intRow, 0))
				End If

                Me.Close()
			End If
		End With

Err_Handler:
        If Err.Number <> 0 Then
            MsgBox(Err.Description, MsgBoxStyle.Critical)
        End If

	End Sub

	Private Sub dtpDate_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles dtpDate.Change
        On Error GoTo Err_Handler

        ' Ticking the box raises CheckStateChanged, which enables dtpDate and sets mblnUseDate.
        chkUseDate.CheckState = CheckState.Checked

Err_Handler:
        If Err.Number <> 0 Then
            MsgBox(Err.Description, MsgBoxStyle.Critical, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name)
        End If

	End Sub

    Private Sub Form_Initialize_Renamed()
        On Error GoTo Err_Handler

        mblnShowDate = False

Err_Handler:
        If Err.Number <> 0 Then
            MsgBox(Err.Description, MsgBoxStyle.Critical)
        End If

    End Sub

	Private Sub frmReportSelection_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error GoTo Err_Handler

        SetupGrid()
        mblnShowReport = False
        mlngWeek = 0
        mlngYear = 0

        dtpDate.Value = Now
        chkUseDate.CheckState = CheckState.Unchecked
        ' The date controls are hidden unless the caller set mblnShowDate to True before the form
        ' loaded.
        chkUseDate.Visible = mblnShowDate
        dtpDate.Visible = mblnShowDate

Err_Handler:
        If Err.Number <> 0 Then
            MsgBox(Err.Description, MsgBoxStyle.Critical)
        End If

	End Sub

    Private Sub grdDetail_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grdDetail.DblClick
        ' A double-click on a row runs the same selection logic as the Show button.
        cmdshow_Click(cmdShow, New System.EventArgs())
    End Sub
End Class

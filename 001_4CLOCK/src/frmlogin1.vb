' Runs a staff time clock keyed on each person's quick-access code, which is either typed into
' txtaccesscode or taken from DataList1's selected value when the list is shown. Logging in checks
' the code against Person, creates first Clock and ClockSum rows if none exist, sets the person's
' Clock flags to logged in, and copies that row into Clock1. Logging out, maintenance and the
' detail reports hand the chosen code on through the shared lIDc to other forms. Month end writes
' ClockSum totals to a dated CSV first, then resets Clock and ClockSum and empties Clock1.
' DataList1.Visible together with the text box decides which source of the code each handler
' trusts, and txtaccesscode_Enter switches back to the typed source.
#Region "Imports Block"
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
#End Region

Friend Class frmLogin1
	Inherits System.Windows.Forms.Form
	Private cnnDB As New ADODB.Connection
	Private rs As ADODB.Recordset
	Public HoldTitle As String
	Public HoldName As String
	Public LoginSucceeded As Boolean
	Public HTemp As Integer
    Private colourArray(2) As Short
    Private Sub cmdcancel_Click()
        ' Set cancel parameter to true
        LoginSucceeded = False
        Me.Hide()
    End Sub
    Private Sub cmdall_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdall.Click
        frmdetail.ForallStaff()
    End Sub
    Private Sub cmdback_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdback.Click
        Me.Close()
    End Sub
    Private Sub cmddetail_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmddetail.Click

        frmdetail.DisplayOneRec()
    End Sub
    Private Sub cmdexit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdexit.Click
        End
    End Sub
    Private Sub cmdexport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdexport.Click

        ExportF()
    End Sub
    ''' <summary>
    ''' Login path: reject an empty, unknown or disabled code, seed Clock and ClockSum rows on first
    ''' use, then mark the person logged in and copy the Clock row into Clock1. Because of On Error
    ''' Resume Next, a failing statement is skipped and the next one runs, so a failed query does
    ''' not stop the handler.
    ''' </summary>
    Private Sub cmdlogin_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdlogin.Click
        On Error Resume Next
        Dim TimeIn As String
        ' Now is assigned to a String, so the login time is stored as text in the current date
        ' format and later written into Tina_LoginDate.
        TimeIn = Now
        Dim TimeOut As String
        TimeOut = " "
        Dim HoldDate As String
        HoldDate = " "

        ' An empty box only matters when the list is hidden; when the list is shown, its selected
        ' value replaces the box text below.
        If txtaccesscode.Text = "" And DataList1.Visible = False Then
            MsgBox("Please enter Access ID!", MsgBoxStyle.OkOnly, "4CLOCK")
            txtaccesscode.Focus()
            Exit Sub
        End If

        Dim rs As ADODB.Recordset
        Dim rsA As ADODB.Recordset
        rsA = New ADODB.Recordset

        If DataList1.Visible = False Then

        ElseIf DataList1.Visible = True Then
            ' With the list shown, the highlighted name's code replaces whatever is in the box.
            ' Every query below keys on txtaccesscode.Text.
            txtaccesscode.Text = DataList1.SelectedValue
        End If

        ' Apostrophes are doubled so the code stays inside the SQL literal: a code of ab'c is sent
        ' as 'ab''c'.
        rsA = getRS("SELECT * FROM Person WHERE Person.Person_QuickAccess='" & Replace(txtaccesscode.Text, "'", "''") & "'")

        ' An unknown code and a disabled code get the same message. In both cases the box is
        ' cleared and the handler stops before anything is written.
        If rsA.RecordCount > 0 Then
            If rsA.Fields("Person_QuickAccess").Value = txtaccesscode.Text And rsA.Fields("Person_Disabled").Value = True _
            Then
                MsgBox("The Access Scan ID you entered is not valid. Please contact your system administrator!", MsgBoxStyle.Information, "4CLOCK")
                txtaccesscode.Text = ""
                txtaccesscode.Focus()
                Exit Sub
            End If
        Else
            MsgBox("The Access Scan ID you entered is not valid. Please contact your system administrator!", MsgBoxStyle.Information, "4CLOCK")
            txtaccesscode.Text = ""
            txtaccesscode.Focus()
            Exit Sub
        End If

        rsA = getRS("SELECT * FROM Person WHERE Person.Person_QuickAccess='" & Replace(txtaccesscode.Text, "'", "''") & "'")
        ' rs holds this person's Clock rows. An empty result means the person has never clocked
        ' in, which the next block handles.
        rs = getRS("SELECT * FROM Clock WHERE PersonID=" & rsA.Fields("PersonID").Value & "")


        ' First use: seeds one Clock row and one ClockSum row with blank dates, LoginCheck 0,
        ' LogoutCheck 1 and zero hours. Month end restores exactly these logged-out values.
        If rs.RecordCount < 1 Then
            Dim DalretoIDA As Integer
            Dim DalretoDate As String
            Dim DalretoLoginDate As String
            Dim DalretoLoginCheck As Double
            Dim DalretoLogoutCheck As Double
            Dim DalretoHrsWorked As String
            Dim DalretoTotalHrsWorked As String
            Dim ReasonsA As String

            DalretoIDA = rsA.Fields("PersonID").Value
            DalretoDate = " "
            DalretoLoginDate = " "
            ReasonsA = " "
            ' These are String variables, so assigning 0 stores the text "0", which is then quoted
            ' in the INSERTs.
            DalretoHrsWorked = 0
            DalretoTotalHrsWorked = 0
            DalretoLoginCheck = 0
            DalretoLogoutCheck = 1
            Dim rs1 As ADODB.Recordset
            rs1 = New ADODB.Recordset
            Dim rsV As ADODB.Recordset
            rsV = New ADODB.Recordset
            rs1 = getRS("INSERT INTO Clock (PersonID,Tina_LoginDate,Tina_LogoutDate,Tina_LoginCheck,Tina_LogoutCheck,Tina_Reason,Tina_HrsWorked,Tina_TotalHrsWorked) values (" & DalretoIDA & ",'" & DalretoDate & "','" & DalretoLoginDate & "','" & DalretoLoginCheck & "','" & DalretoLogoutCheck & "','" & ReasonsA & "','" & DalretoHrsWorked & "','" & DalretoTotalHrsWorked & "')")

            '===========================================================================================================
            rsV = getRS("INSERT INTO ClockSum (PersonID,Tina_LoginDates,Tina_LogoutDates,Tina_LoginChecks,Tina_LogoutChecks,Tina_Reasons,Tina_HrsWorkeds,Tina_TotalHrsWorkeds) values (" & DalretoIDA & ",'" & DalretoDate & "','" & DalretoLoginDate & "','" & DalretoLoginCheck & "','" & DalretoLogoutCheck & "','" & ReasonsA & "','" & DalretoHrsWorked & "','" & DalretoTotalHrsWorked & "')")

        End If
        ' Clock is re-read after a possible insert so that rs also contains a row seeded just
        ' above.
        rs = getRS("SELECT * FROM Clock WHERE PersonID=" & rsA.Fields("PersonID").Value & "")
        rsA = getRS("SELECT * FROM Person WHERE Person_QuickAccess='" & Replace(txtaccesscode.Text, "'", "''") & "'")

        rs = getRS("SELECT * FROM Clock WHERE PersonID=" & rsA.Fields("PersonID").Value & "")

        Dim DalretoID As Integer
        rs.MoveLast()
        DalretoID = rs.Fields("TinaID").Value 'retrieves last ID
        DalretoID = DalretoID + 1 'adds 1 to last id

        If DataList1.Visible = False And txtaccesscode.Text = "" Then
            MsgBox("Please enter Access ID!", MsgBoxStyle.Information, "4CLOCK")
            txtaccesscode.Focus()
        End If

        rs.MoveFirst()
        ' Both inner branches leave the Sub, so the first Clock row's Tina_LoginCheck decides the
        ' outcome. MoveNext is reached only when the code comparison fails.
        While Not rs.EOF
            If txtaccesscode.Text = rsA.Fields("Person_QuickAccess").Value Then
                ' Already logged in: nothing is written, and focus moves to the logout button.
                If rs.Fields("Tina_LoginCheck").Value = True Then
                    MsgBox("You are already Logged In. If you want to logout use Logout button.", MsgBoxStyle.Information, "4CLOCK")
                    txtaccesscode.Text = ""
                    cmdlogout.Focus()
                    Exit Sub

                ElseIf rs.Fields("Tina_LoginCheck").Value = False Then
                    '====================================================================================================
                    'UPDATE THE MAIN TABLE
					rs = getRS("UPDATE Clock SET Tina_LoginCheck = '" & 1 & "',Tina_LogoutCheck='" & 0 & "',Tina_LoginDate= '" & TimeIn & "',Tina_LogoutDate='" & TimeOut & "',Tina_HrsWorked='" & 0 & "',Tina_TotalHrsWorked='" & 0 & "' WHERE PersonID=" & rsA.Fields("PersonID").Value & "")
                    '=================================================================================================
                    'COPY CURRENT AND PUT IN HISTORY 
                    'GET CLOCK TABLE VALUES FOR HISTORYTABLE
                    rs = getRS("SELECT * FROM Clock WHERE PersonID=" & rsA.Fields("PersonID").Value & "")
                    ' The Clock row just updated is read back into locals. Its two flags become 1
                    ' or 0 so they can be written as text into the Clock1 history row that
                    ' follows.
                    Dim A, B As Double
                    Dim msgare As String
                    A = CDbl(rs.Fields("TinaID").Value)
                    B = CDbl(rs.Fields("PersonID").Value)
                    msgare = CStr(rs.Fields("Tina_LoginDate").Value)
                    Dim msgarg As String
                    msgarg = CStr(rs.Fields("Tina_LogoutDate").Value)
                    Dim CDB1, CDB2 As Double
                    CDB1 = CDbl(IIf(rs.Fields("Tina_LoginCheck").Value = True, 1, 0))
                    CDB2 = CDbl(IIf(rs.Fields("Tina_LogoutCheck").Value = True, 1, 0))
                    Dim msgThree As String
                    msgThree = CStr(rs.Fields("Tina_Reason").Value)
                    Dim msgC As String
                    msgC = CStr(rs.Fields("Tina_HrsWorked").Value)
                    Dim msgD As String
                    msgD = CStr(rs.Fields("Tina_TotalHrsWorked").Value)

                    ' Tina_Date holds only today's date, while Tina_LoginDate1 holds the
                    ' full Now text taken when the handler started.
                    rs = getRS("INSERT INTO Clock1 (Tina1_TinaID,PersonID,Tina_Date,Tina_LoginDate1,Tina_LogoutDate1,Tina_LoginCheck1,Tina_LogoutCheck1,Tina_Reason1,Tina_HrsWorked1,Tina_TotalHrsWorked1)VALUES(" & A & "," & B & ",'" & Today & "','" & Replace(msgare, "'", "''") & "','" & Replace(msgarg, "'", "''") & "','" & CDB1 & "','" & CDB2 & "','" & Replace(msgThree, "'", "''") & "','" & Replace(msgC, "'", "''") & "','" & Replace(msgD, "'", "''") & "')")


                    ' Clearing the box raises TextChanged, which enables the buttons again for the
                    ' next person.
                    txtaccesscode.Text = ""
                    MsgBox("You are successfully Logged In. Enjoy your day!", MsgBoxStyle.Information, "4CLOCK")

                    Exit Sub
                End If

            End If
            rs.MoveNext()
        End While
    End Sub

    ''' <summary>
    ''' Logout does not write anything here. It stores the chosen quick-access code in lIDc, sets
    ''' LoID to 3 and opens frmlogout modally, so frmlogout receives the person through these shared
    ''' values.
    ''' </summary>
    Private Sub cmdlogout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdlogout.Click
        On Error Resume Next
        Dim rsL As ADODB.Recordset
        rsL = New ADODB.Recordset

        ' List mode: the box is empty and an item is selected, so the list's ValueMember
        ' (Person_QuickAccess) becomes lIDc.
        If DataList1.Visible = True And txtaccesscode.Text = "" And Convert.ToString(DataList1.SelectedItem) <> "" Then
            lIDc = DataList1.SelectedValue
            LoID = 3
            frmlogout.ShowDialog(Me)

        ElseIf DataList1.Visible = False And txtaccesscode.Text = "" Then
            MsgBox("Please enter Access ID!", MsgBoxStyle.Information, "4CLOCK")
            txtaccesscode.Focus()
            Exit Sub

        ElseIf DataList1.Visible = False And txtaccesscode.Text <> "" Then
            rsL = getRS("SELECT * FROM Person WHERE Person_QuickAccess ='" & Replace(txtaccesscode.Text, "'", "''") & "'")

            If rsL.RecordCount > 0 Then
                ' A disabled person is refused here, before frmlogout is opened.
                If rsL.Fields("Person_Disabled").Value = True And rsL.Fields("Person_QuickAccess").Value = txtaccesscode.Text _
                Then
                    MsgBox("The Access Scan ID you entered is not valid. Please contact your system administrator!", MsgBoxStyle.Information, "4CLOCK")
                    txtaccesscode.Text = ""
                    txtaccesscode.Focus()
                    Exit Sub
                ElseIf rsL.Fields("Person_Disabled").Value = False Then
                    ' The typed text is the same kind of value as the list's ValueMember, so
                    ' frmlogout receives a quick-access code in either mode.
                    lIDc = txtaccesscode.Text
                    LoID = 3
                    frmlogout.ShowDialog(Me)
                End If

            ElseIf rsL.RecordCount < 1 Then
                MsgBox("The Access Scan ID you entered is incorrect. Please enter the correct ID!", MsgBoxStyle.Information, "4CLOCK")
                txtaccesscode.Text = ""
                txtaccesscode.Focus()

            End If
        ElseIf DataList1.Visible = True And txtaccesscode.Text = "" Then
            MsgBox("You should either select a name from the List or type the Access Scan ID in the text box to Logout.", MsgBoxStyle.Information, "4CLOCK")
        End If
    End Sub
    ''' <summary>
    ''' Opens frmmaintaindb only for a quick-access code that exists in Person. The Person_Disabled
    ''' flag is not checked here.
    ''' </summary>
    Private Sub cmdmaintaindb_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdmaintaindb.Click
        Dim rsM As ADODB.Recordset
        rsM = New ADODB.Recordset


        If DataList1.Visible = False Then
            If txtaccesscode.Text = "" Then
                ' The OkCancel result is not read, so either button only returns focus to the box.
                MsgBox("Please enter Scan Access ID!", MsgBoxStyle.OkCancel, "4CLOCK")
                txtaccesscode.Focus()
                Exit Sub
            End If
            ' In list mode lIDc is not set here; it keeps the value stored by the last DataList1
            ' click.
            lIDc = txtaccesscode.Text


        ElseIf DataList1.Visible = True Then
        End If
        rsM = getRS("SELECT * FROM Person WHERE Person_QuickAccess ='" & Replace(lIDc, "'", "''") & "'")

        If rsM.RecordCount > 0 Then

            frmmaintaindb.ShowDialog(Me)
        ElseIf rsM.RecordCount < 1 Then
            MsgBox("The Scan Access ID you entered is incorrect. Please enter the correct Scan Access ID!", MsgBoxStyle.OkCancel, "4CLOCK")
            txtaccesscode.Focus()

        End If
    End Sub
    ''' <summary>
    ''' Month end runs in a fixed order: export first, then reset. ExportFL only selects totals
    ''' greater than '0', so zeroing ClockSum before the export would produce no file.
    ''' </summary>
    Private Sub cmdmonthend_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdmonthend.Click

        Dim rsE As ADODB.Recordset
        rsE = New ADODB.Recordset

        Dim A1 As Short
        ' Only Yes acts. Cancel and No both leave every table unchanged.
        A1 = MsgBox("Are you sure you wish to Run Month End!", MsgBoxStyle.YesNoCancel, "4CLOCK")


        If A1 = vbYes Then
            ExportFL()
            '...................................
            rsE = getRS("UPDATE Clock SET Tina_LoginDate=' ',Tina_LogoutDate =' ',Tina_LoginCheck =0,Tina_LogoutCheck=1,Tina_Reason=' ',Tina_HrsWorked='" & 0 & "',Tina_TotalHrsWorked='" & 0 & "' ")

            ' All rows of Clock and ClockSum get the seeded logged-out values, even for people
            ' still logged in, and Clock1 history is then deleted, so each person starts the next
            ' period logged out.
            rsE = getRS("UPDATE ClockSum SET Tina_LoginDates=' ',Tina_LogoutDates=' ',Tina_LoginChecks='" & 0 & "',Tina_LogoutChecks='" & 1 & "',Tina_Reasons=' ',Tina_HrsWorkeds='" & 0 & "',Tina_TotalHrsWorkeds='" & 0 & "'")
            rsE = getRS("Delete FROM Clock1")

            '..........................................
        ElseIf A1 = vbNo Then
            Exit Sub
        End If
    End Sub
    Private Sub cmdsel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdsel.Click
        frmdetail.CSumary()

    End Sub
    Private Sub cmdshow_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdshow.Click
        frmshow.ShowDialog(Me)
    End Sub
    Private Sub cmdSummaryReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSummaryReport.Click

        frmdetail.Csums()
    End Sub

    ''' <summary>
    ''' Shows and fills the pick list. Login and logout are enabled because a selection can now
    ''' stand in for a typed code.
    ''' </summary>
    Private Sub cmdview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdview.Click
        DataList1.Visible = True
        cmdlogin.Enabled = True
        cmdlogout.Enabled = True

        Dim rs1 As ADODB.Recordset
        rs1 = New ADODB.Recordset
        Dim rs As ADODB.Recordset


        Dim blah As String
        blah = "AND Person_Disabled=0"
        ' Produces " WHERE PersonID <> 1 AND Person_Disabled=0", so PersonID 1 and disabled people
        ' are never listed.
        blah = " WHERE PersonID <> 1 " & blah


        rs = getRS("SELECT DISTINCT * FROM Person " & blah & "")

        ' With chkenable checked, the first query is replaced by a join that lists only people
        ' whose Clock row has Tina_LoginCheck=1, meaning those currently logged in.
        If chkenable.CheckState = System.Windows.Forms.CheckState.Checked Then
            rs = getRS("SELECT * FROM Person  INNER JOIN Clock ON Person.PersonID = Clock.PersonID WHERE ((Clock.Tina_LoginCheck=1) AND (Person.PersonID <> 1) and (Person.Person_Disabled=0))")
            If chkenable.CheckState = System.Windows.Forms.CheckState.Checked Then

                DataList1.DataSource = RsToDataTable(rs, "temp")

                ' The list shows first names, but SelectedValue returns Person_QuickAccess, which
                ' is the value every handler compares and stores.
                DataList1.DisplayMember = "Person_FirstName"
                DataList1.ValueMember = "Person_QuickAccess"
            End If
        ElseIf chkenable.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            If rs.RecordCount > 0 Then

            End If
            DataList1.DataSource = RsToDataTable(rs, "temp")
            DataList1.DisplayMember = "Person_FirstName"
            DataList1.ValueMember = "Person_QuickAccess"
        End If

    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click

        Dim rsV As ADODB.Recordset
        rsV = getRS("SELECT * FROM Clock1 INNER JOIN Person ON Clock1.PersonID = Person.PersonID WHERE Clock1.Person_QuickAccess='" & Replace(lIDc, "'", "''") & "'")

    End Sub

#Region "ALL Buttons the code is needed to be in subs"
    ''' <summary>
    ''' Sets the shared ManaLres to 0 and RtBack to 2 before closing. The Closed handler sets the
    ''' same values, so every way of closing leaves them alike.
    ''' </summary>
    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        ManaLres = 0
        RtBack = 2
        Me.Close()
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Exit guard: if any Clock row has Tina_LoginCheck=1, Yes opens frmformaintenaicenew modally
    ''' and the program is not ended afterwards. With nobody logged in, cmdexit_Click ends the
    ''' application through End.
    ''' </summary>
    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        Dim rs4 As ADODB.Recordset
        Dim Aa As Short
        rs4 = New ADODB.Recordset

        rs4 = getRS("SELECT * FROM Clock WHERE Tina_LoginCheck=1")


        If rs4.RecordCount > 0 Then
            Aa = MsgBox("There are employees still logged in. Would you like to log them out?", MsgBoxStyle.YesNo, "4CLOCK")
            If Aa = vbYes Then
                If rs4.RecordCount > 0 Then
                    frmformaintenaicenew.ShowDialog(Me)
                ElseIf rs4.RecordCount < 1 Then
                    Exit Sub
                End If

            ElseIf Aa = vbNo Then
                Exit Sub
            End If
        ElseIf rs4.RecordCount < 1 Then

            ManaLres = 0
            cmdexit_Click(cmdexit, New System.EventArgs())

        End If
    End Sub
    ''' <summary>
    ''' Reuses the login handler, so both buttons follow the same checks.
    ''' </summary>
    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
        cmdlogin_Click(cmdlogin, New System.EventArgs())
    End Sub
    Private Sub Command5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command5.Click
        cmdlogout_Click(cmdlogout, New System.EventArgs())
    End Sub

#End Region

    ''' <summary>
    ''' Stores the clicked person's quick-access code in lIDc, which cmdmaintaindb relies on in list
    ''' mode, and enables the buttons that use it.
    ''' </summary>
    Private Sub DataList1_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DataList1.Click

        On Error Resume Next

        lIDc = DataList1.SelectedValue

        cmddetail.Enabled = True
        cmdmaintaindb.Enabled = True
        cmdsel.Enabled = True

    End Sub
    Private Sub DataList1_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        On Error Resume Next
        Dim TimeIn As DateTime
        Dim TimeOut As String

        Dim rs1 As ADODB.Recordset
        Dim strText1 As String

        ' Loads every Clock row joined to Person, with the person's code aliased as
        ' Tina_QuickAccess, then scans them for the code in txtaccesscode.
        rs1 = getRS("SELECT p.Person_QuickAccess AS Tina_QuickAccess,  c.* FROM Clock C INNER JOIN person p ON p.PersonID=c.PersonID")
        Dim DalretoID As Integer
        rs1.MoveLast()
        DalretoID = rs1.Fields("TinaID").Value 'retrieves last ID

        DalretoID = DalretoID + 1 'adds 1 to last id


        rs1.MoveFirst()
        While Not rs1.EOF
            If txtaccesscode.Text = rs1.Fields("Tina_QuickAccess").Value Then

                ' LCase turns a True field into "true", and VB converts that text back to True for
                ' the If, so the test follows the stored flag.
                If LCase(rs1.Fields("Tina_LoginCheck").Value) Then
                    MsgBox("You are already Logged In. If you want to logout use Logout button.", MsgBoxStyle.Information, "4CLOCK")
                    txtaccesscode.Text = ""
                    DataList1.Refresh()
                    cmdlogout.Focus()
                    Exit Sub

                ElseIf Not CBool(LCase(rs1.Fields("Tina_LoginCheck").Value)) Then

                    'UPDATE MAIN TABLENAME
                    rs1.NextRecordset()
                    ' This update goes through cnnDB.Execute rather than getRS and targets the
                    ' single Clock row found by its TinaID.
                    cnnDB.Execute("Update Clock SET TinaID ='" & DalretoID & "',Tina_LoginCheck = true,Tina_LogoutCheck=0,Tina_LoginDate= '" & TimeIn & "',Tina_LogoutDate='" & TimeOut & "',Tina_HrsWorked='" & 0 & "',Tina_QuickAccess='" & Replace(Convert.ToString(rs1.Fields("Tina_QuickAccess").Value), "'", "''") & " ',Tina_TotalHrsWorked='" & 0 & "' WHERE (TinaID) = " & rs1.Fields("TinaID").Value)
                    strText1 = rs1.Fields("TinaID").Value

                    txtaccesscode.Text = ""
                    DataList1.Refresh()
                    Exit Sub
                End If

            End If
            rs1.MoveNext()

        End While

    End Sub
    ''' <summary>
    ''' Greets the user with the shared Myname. setShortDateFormat runs on load, before any handler
    ''' turns Now or Today into text.
    ''' </summary>
    Private Sub frmLogin1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
      lblname.Text = "Hi " & Myname
      setShortDateFormat()


    End Sub
    Private Sub txtPassword_Change()
    End Sub
    Private Sub txtPassword_LostFocus()
    End Sub
    Private Sub tmrtimer_Timer()
    End Sub
    Private Sub List1_Click()
    End Sub

    Private Sub frmLogin1_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
        ManaLres = 0
        RtBack = 2
        Me.Close()

    End Sub
    ''' <summary>
    ''' Any edit to the code box enables the buttons that act on a typed code.
    ''' </summary>
    Private Sub txtaccesscode_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtaccesscode.TextChanged
        cmdlogout.Enabled = True
        cmdlogin.Enabled = True
        cmddetail.Enabled = True
        cmdSummaryReport.Enabled = True

    End Sub
    ''' <summary>
    ''' Focusing the box always switches to typed-code mode, so the next login or logout cannot use
    ''' an old list selection.
    ''' </summary>
    Private Sub txtaccesscode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtaccesscode.Enter
        '..............this helps when textbox is clicked it is cleared.........
        DataList1.Visible = False
        txtaccesscode.Text = ""
    End Sub
    Private Sub txtaccesscode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtaccesscode.Leave
        On Error Resume Next
    End Sub
    Public Function OpenFormCon()
    End Function
    Public Function RefreshRS()
    End Function
    ''' <summary>
    ''' Writes a CSV of first name, last name and ClockSum total hours for enabled people whose
    ''' total is above '0', then reports the file path. ExportFL repeats this without the messages
    ''' for month end.
    ''' </summary>
    Public Function ExportF()
        Dim mes As String = Nothing
        Dim iLoop As Short
        Dim rs4, rs5 As ADODB.Recordset
        rs4 = New ADODB.Recordset
        rs5 = New ADODB.Recordset
        rs4 = getRS("SELECT Person.Person_FirstName,Person.Person_LastName, ClockSum.Tina_TotalHrsWorkeds FROM Person INNER JOIN ClockSum ON Person.PersonID = ClockSum.PersonID WHERE ((ClockSum.Tina_TotalHrsWorkeds > '" & 0 & "') and (Person.Person_Disabled=0))")


        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Dim mfiledate, yname, mfilename, mfilepath As String
        ' Str leaves room for a sign, so Str(7) gives " 7". Trim makes it "7", which has length 1
        ' and becomes "07", while day 15 stays "15".
        If Len(Trim(Str(Microsoft.VisualBasic.DateAndTime.Day(Today)))) = 1 Then
            mfiledate = "0" & Trim(Microsoft.VisualBasic.DateAndTime.Day(Today))
        Else
            mfiledate = Microsoft.VisualBasic.DateAndTime.Day(Today)
        End If
        If Len(Trim(Str(Microsoft.VisualBasic.DateAndTime.Month(Today)))) = 1 Then
            mfilename = "0" & Trim(Microsoft.VisualBasic.DateAndTime.Month(Today))
        Else
            mfilename = Str(Microsoft.VisualBasic.DateAndTime.Month(Today))
        End If

        ' Month text from Str keeps its leading space, so it is trimmed here. Day 5 of month 3
        ' ends the name in 0305 after the four-digit year, giving one file per day.
        mfilepath = serverPath & "4CLOCK" & Trim(Microsoft.VisualBasic.DateAndTime.Year(Today)) & Trim(mfilename) & Trim(mfiledate)
        ' OpenMode.Output creates or empties the file. A second export on the same day replaces
        ' the first; an empty result leaves the file as it was.
        If Not (rs4.BOF Or rs4.EOF) Then FileOpen(1, mfilepath & ".csv", OpenMode.Output, OpenAccess.Default, OpenShare.Default) 'open file for output
        If rs4.BOF Or rs4.EOF Then
            MsgBox("There are no recods to export.", MsgBoxStyle.Information, "Export 4CLOCK")
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            FileClose(1)
            Exit Function
        End If
        ' The header quotes each column name and keeps its trailing comma, for example
        ' "Person_FirstName","Person_LastName","Tina_TotalHrsWorkeds",
        For iLoop = 0 To rs4.Fields.Count - 1
            mes = mes & """" & rs4.Fields(iLoop).Name & ""","
        Next
        PrintLine(1, mes)

        Dim i As Short
        While Not rs4.EOF
            mes = ""
            For iLoop = 0 To rs4.Fields.Count - 1
                If IsNothing(rs4.Fields(iLoop).Type) Then
                    mes = mes & """" & rs4.Fields(iLoop).Value & Chr(34) & ","
                Else
                    mes = mes & rs4.Fields(iLoop).Value & ","
                End If
            Next
            ' Drops the comma added after the last field, so a row built as a,b,12, is written as
            ' a,b,12.
            mes = Microsoft.VisualBasic.Left(mes, Len(mes) - 1)
            PrintLine(1, mes)
            rs4.MoveNext()
        End While
        FileClose(1)

        MsgBox("4CLOCK CSV File was successfully exported to : " & mfilepath & ".csv", MsgBoxStyle.OkOnly, "4CLOCK")
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Function
    ''' <summary>
    ''' Silent copy of ExportF used by month end. An empty result gives no message, and a successful
    ''' export writes the same dated file, replacing any ExportF output from the same day.
    ''' </summary>
    Public Function ExportFL()
        Dim mes As String = Nothing
        Dim iLoop As Short
        Dim rs4, rs5 As ADODB.Recordset
        rs4 = New ADODB.Recordset
        rs5 = New ADODB.Recordset
        rs4 = getRS("SELECT Person.Person_FirstName,Person.Person_LastName, ClockSum.Tina_TotalHrsWorkeds FROM Person INNER JOIN ClockSum ON Person.PersonID = ClockSum.PersonID WHERE ((ClockSum.Tina_TotalHrsWorkeds > '" & 0 & "') AND (Person.Person_Disabled=0))")
        If rs4.RecordCount > 0 Then
        End If
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim mfiledate, yname, mfilename, mfilepath As String
        If Len(Trim(Str(Microsoft.VisualBasic.DateAndTime.Day(Today)))) = 1 Then
            mfiledate = "0" & Trim(Microsoft.VisualBasic.DateAndTime.Day(Today))
        Else
            mfiledate = Microsoft.VisualBasic.DateAndTime.Day(Today)
        End If
        If Len(Trim(Str(Microsoft.VisualBasic.DateAndTime.Month(Today)))) = 1 Then
            mfilename = "0" & Trim(Microsoft.VisualBasic.DateAndTime.Month(Today))
        Else
            mfilename = Str(Microsoft.VisualBasic.DateAndTime.Month(Today))
        End If

        mfilepath = serverPath & "4CLOCK" & Trim(Microsoft.VisualBasic.DateAndTime.Year(Today)) & Trim(mfilename) & Trim(mfiledate)
        If Not (rs4.BOF Or rs4.EOF) Then FileOpen(1, mfilepath & ".csv", OpenMode.Output, OpenAccess.Default, OpenShare.Default) 'open file for output
        If rs4.BOF Or rs4.EOF Then

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            FileClose(1)
            Exit Function
        End If
        For iLoop = 0 To rs4.Fields.Count - 1
            mes = mes & """" & rs4.Fields(iLoop).Name & ""","
        Next
        PrintLine(1, mes)

        Dim i As Short
        While Not rs4.EOF
            mes = ""
            For iLoop = 0 To rs4.Fields.Count - 1
                If IsNothing(rs4.Fields(iLoop).Type) Then
                    mes = mes & """" & rs4.Fields(iLoop).Value & Chr(34) & ","
                Else
                    mes = mes & rs4.Fields(iLoop).Value & ","
                End If
            Next
            mes = Microsoft.VisualBasic.Left(mes, Len(mes) - 1)
            PrintLine(1, mes)
            rs4.MoveNext()
        End While
        FileClose(1)
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Function
End Class

' Lets a user pick a staff status from the cmbshow drop-down and passes it on to frmdetail for
' display. On load, the list is filled with a fixed "Logged In" entry plus the reasons read from
' the LogoutReason table, each placed by its LogoutID. The show button then either calls
' frmdetail.TheLogins, only records "Logged Out", or hands any other text to frmdetail.ForReasons.
' State is shared with other code through module-level variables (MDHold, MHoldShow, LabelfForRep,
' SelShowRep, Myname). cmbshow_LostFocus__ maps the combo text to a category routine on frmdetail
' by keyword.
Option Strict Off
Option Explicit On

Friend Class frmshow
	Inherits System.Windows.Forms.Form
	
	
	Private Sub cmblogout_Click()
		
	End Sub
	
	''' <summary>
	''' The only lasting effect is copying the chosen position into the shared MDHold, which is -1
	''' when nothing is selected.
	''' </summary>
	Private Sub cmbshow_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbshow.SelectedIndexChanged
		Dim StrReason As String
		Dim rsTracker As ADODB.Recordset
		StrReason = " "
		rsTracker = New ADODB.Recordset
		MDHold = cmbshow.SelectedIndex
	End Sub
	
	
	''' <summary>
	''' Each keyword test takes as many leading characters of the combo text as the keyword has,
	''' trims them, and proper-cases them before comparing. For example, "lunch break" gives
	''' Mid(..., 1, 5) = "lunch", which becomes "Lunch" and selects ForLunches.
	''' </summary>
	Private Sub cmbshow_LostFocus__()
		
		Dim strlunch As String = "lunch"
		Dim Strfind As String
		Dim strhome As String = "Home"
        Dim Str7 As String
		Dim strtea As String = "Tea"
		Dim strdelivery As String = "Delivery"
		Dim strsmoking As String = "Smoking"
		Dim strcustomer As String = "Customer"
		Dim strmeeting As String = "Meeting"
		
		' LabelfForRep receives the raw combo text, before any trimming or case change below.
		LabelfForRep = cmbshow.Text
		
		Dim strsick As String = "Sick"
        Dim strdemo As String = "Demo"
        Dim strtest As String = "test"
		Strfind = "Support"
		Str7 = "collection"
		' When the text is shorter than the keyword, Mid returns the whole text, so "Ho" stays
		' "Ho" and can never match "Home".
		strlunch = Trim(Mid(cmbshow.Text, 1, Len(strlunch)))
		strhome = Trim(Mid(cmbshow.Text, 1, Len(strhome)))
		strtea = Trim(Mid(cmbshow.Text, 1, Len(strtea)))
		strdelivery = Trim(Mid(cmbshow.Text, 1, Len(strdelivery)))
		strsmoking = Trim(Mid(cmbshow.Text, 1, Len(strsmoking)))
		strcustomer = Trim(Mid(cmbshow.Text, 1, Len(strcustomer)))
		strmeeting = Trim(Mid(cmbshow.Text, 1, Len(strmeeting)))
		strsick = Trim(Mid(cmbshow.Text, 1, Len(strsick)))
		strdemo = Trim(Mid(cmbshow.Text, 1, Len(strdemo)))
		strtest = Trim(Mid(cmbshow.Text, 1, Len(strtest)))
		Strfind = Trim(Mid(cmbshow.Text, 1, Len(Strfind)))
		Str7 = Trim(Mid(cmbshow.Text, 1, Len(Str7)))
		' ProperCase upper-cases the first letter of each word and lower-cases the rest, so the
		' prefix tests ignore letter case: "SICK LEAVE" gives "Sick".
		strlunch = StrConv(strlunch, VbStrConv.ProperCase)
		strhome = StrConv(strhome, VbStrConv.ProperCase)
        strtea = StrConv(strtea, VbStrConv.ProperCase)
        strdelivery = StrConv(strdelivery, VbStrConv.ProperCase)
        strsmoking = StrConv(strsmoking, VbStrConv.ProperCase)
        strcustomer = StrConv(strcustomer, VbStrConv.ProperCase)
        strmeeting = StrConv(strmeeting, VbStrConv.ProperCase)
        strsick = StrConv(strsick, VbStrConv.ProperCase)
        strdemo = StrConv(strdemo, VbStrConv.ProperCase)
        strtest = StrConv(strtest, VbStrConv.ProperCase)
        Strfind = StrConv(Strfind, VbStrConv.ProperCase)
		Str7 = StrConv(Str7, VbStrConv.ProperCase)
		
		' The first matching branch wins, and every branch sets MHoldShow to 2 before calling the
		' frmdetail routine. Order matters: "Meeting customer" reaches Meeting() because that test
		' comes before the customer test.
		If strlunch = "Lunch" Then
			MHoldShow = 2
			frmdetail.ForLunches()
		ElseIf strtest = "Test" Then 
			MHoldShow = 2
			frmdetail.Fortest()
		ElseIf Str7 = "Collection" Then 
			MHoldShow = 2
			frmdetail.Forcollection()
		ElseIf cmbshow.Text = "COLLECTION" Then 
			MHoldShow = 2
			frmdetail.Forcollection()
		ElseIf cmbshow.Text = "WENT TO COLLECT" Then 
			MHoldShow = 2
			frmdetail.Forcollection()
		ElseIf cmbshow.Text = "went to collect" Then 
			MHoldShow = 2
			frmdetail.Forcollection()
		ElseIf cmbshow.Text = "went for collection" Then 
			MHoldShow = 2
			frmdetail.Forcollection()
		ElseIf cmbshow.Text = "going to collect" Then 
			MHoldShow = 2
			frmdetail.Forcollection()
		ElseIf cmbshow.Text = "Going to collect" Then 
			MHoldShow = 2
			frmdetail.Forcollection()
		ElseIf cmbshow.Text = "GOING TO COLLECT" Then 
			MHoldShow = 2
			frmdetail.Forcollection()
		ElseIf strtest = "TEST" Then 
			MHoldShow = 2
			frmdetail.Fortest()
		ElseIf strfind = "Support" Then 
			MHoldShow = 2
			frmdetail.ForSupport()
		ElseIf cmbshow.Text = "Support call" Then 
			MHoldShow = 2
			frmdetail.ForSupport()
		ElseIf cmbshow.Text = "Support Call" Then 
			MHoldShow = 2
			frmdetail.ForSupport()
		ElseIf cmbshow.Text = "support call" Then 
			MHoldShow = 2
			frmdetail.ForSupport()
		ElseIf cmbshow.Text = "SUPPORT CALL" Then 
			MHoldShow = 2
			frmdetail.ForSupport()
		ElseIf cmbshow.Text = "TEST" Then 
			MHoldShow = 2
			frmdetail.Fortest()
			
			
		ElseIf strdemo = "Demo" Then 
			MHoldShow = 2
			frmdetail.ForDemo()
		ElseIf cmbshow.Text = "DEMO" Then 
			MHoldShow = 2
			frmdetail.ForDemo()
		ElseIf cmbshow.Text = "demos" Then 
			MHoldShow = 2
			frmdetail.ForDemo()
		ElseIf cmbshow.Text = "DEMOS" Then 
			MHoldShow = 2
			frmdetail.ForDemo()
			
		ElseIf strsick = "Sick" Then 
			MHoldShow = 2
			frmdetail.ForSick()
		ElseIf cmbshow.Text = "SICK" Then 
			MHoldShow = 2
			frmdetail.ForSick()
		ElseIf cmbshow.Text = "sick" Then 
			MHoldShow = 2
			frmdetail.ForSick()
			
		ElseIf strmeeting = "Meeting" Then 
			MHoldShow = 2
			frmdetail.Meeting()
		ElseIf strmeeting = "meeting" Then 
			MHoldShow = 2
			frmdetail.Meeting()
		ElseIf cmbshow.Text = "MEETING" Then 
			MHoldShow = 2
			frmdetail.Meeting()
		ElseIf cmbshow.Text = "meetings" Then 
			MHoldShow = 2
			frmdetail.Meeting()
		ElseIf cmbshow.Text = "Going to Meeting" Then 
			MHoldShow = 2
			frmdetail.Meeting()
		ElseIf cmbshow.Text = "Going To Meeting" Then 
			MHoldShow = 2
			frmdetail.Meeting()
		ElseIf cmbshow.Text = "going to meeting" Then 
			MHoldShow = 2
			frmdetail.Meeting()
			
		ElseIf strhome = "Home" Then 
			MHoldShow = 2
			frmdetail.Goinghome()
		ElseIf cmbshow.Text = "going home" Then 
			MHoldShow = 2
			frmdetail.Goinghome()
		ElseIf cmbshow.Text = "Going home" Then 
			MHoldShow = 2
			frmdetail.Goinghome()
			
		ElseIf strcustomer = "Customer" Then 
			MHoldShow = 2
			frmdetail.ForCustomer()
		ElseIf cmbshow.Text = "Went to customer" Then 
			MHoldShow = 2
			frmdetail.ForCustomer()
		ElseIf cmbshow.Text = "Went To Customers" Then 
			MHoldShow = 2
			frmdetail.ForCustomer()
		ElseIf cmbshow.Text = "Customers" Then 
			MHoldShow = 2
			frmdetail.ForCustomer()
		ElseIf cmbshow.Text = "WENT TO CUSTOMER" Then 
			MHoldShow = 2
			frmdetail.ForCustomer()
		ElseIf cmbshow.Text = "To Customers" Then 
			MHoldShow = 2
			frmdetail.ForCustomer()
		ElseIf cmbshow.Text = "to customer" Then 
			MHoldShow = 2
			frmdetail.ForCustomer()
		ElseIf cmbshow.Text = "to Customers" Then 
			MHoldShow = 2
			frmdetail.ForCustomer()
		ElseIf cmbshow.Text = "To Customer" Then 
			MHoldShow = 2
			frmdetail.ForCustomer()
			
		ElseIf cmbshow.Text = "Going Home" Then 
			MHoldShow = 2
			frmdetail.Goinghome()
		ElseIf cmbshow.Text = "Lunch Time" Then 
			MHoldShow = 2
			frmdetail.ForLunches()
		ElseIf cmbshow.Text = "Time for lunch" Then 
			MHoldShow = 2
			frmdetail.ForLunches()
		ElseIf cmbshow.Text = "Time For lunch" Then 
			MHoldShow = 2
			frmdetail.ForLunches()
		ElseIf cmbshow.Text = "Time For Lunch" Then 
			MHoldShow = 2
			frmdetail.ForLunches()
		ElseIf cmbshow.Text = "TIME FOR LUNCH" Then 
			MHoldShow = 2
			frmdetail.ForLunches()
			
		ElseIf strtea = "Tea" Then 
			MHoldShow = 2
			frmdetail.Fortea()
		ElseIf cmbshow.Text = "Tea Time" Then 
			MHoldShow = 2
			frmdetail.Fortea()
			
		ElseIf strdelivery = "Delivery" Then 
			MHoldShow = 2
			frmdetail.ForDelivery()
		ElseIf strdelivery = "DELIVERY" Then 
			MHoldShow = 2
			frmdetail.ForDelivery()
		ElseIf strdelivery = "DELIVERY TIME" Then 
			MHoldShow = 2
			frmdetail.ForDelivery()
			
		ElseIf strsmoking = "Smoking" Then 
			MHoldShow = 2
			frmdetail.Forsmoking()
		ElseIf cmbshow.Text = "smoking" Then 
			MHoldShow = 2
			frmdetail.Forsmoking()
		ElseIf cmbshow.Text = "Busy Smoking" Then 
			MHoldShow = 2
			frmdetail.Forsmoking()
		ElseIf cmbshow.Text = "Busy Smoking" Then 
			MHoldShow = 2
			frmdetail.Forsmoking()
		ElseIf cmbshow.Text = "out smoking" Then 
			MHoldShow = 2
			frmdetail.Forsmoking()
		ElseIf cmbshow.Text = "outside smoking" Then 
			MHoldShow = 2
			frmdetail.Forsmoking()
		ElseIf cmbshow.Text = "Out Smoking" Then 
			MHoldShow = 2
			frmdetail.Forsmoking()
		ElseIf cmbshow.Text = "OUT SMOKING" Then 
			MHoldShow = 2
			frmdetail.Forsmoking()
		ElseIf cmbshow.Text = "SMOKING" Then 
			MHoldShow = 2
			frmdetail.Forsmoking()
		ElseIf cmbshow.Text = "busy smoking" Then 
			MHoldShow = 2
			frmdetail.Forsmoking()
		ElseIf cmbshow.Text = "busy Smoking" Then 
			MHoldShow = 2
			frmdetail.Forsmoking()
		ElseIf cmbshow.Text = "Busy smoking" Then 
			MHoldShow = 2
			frmdetail.Forsmoking()
		ElseIf cmbshow.Text = "Time To Smoke " Then 
			MHoldShow = 2
			frmdetail.Forsmoking()
		ElseIf cmbshow.Text = "Time to smoke" Then 
			MHoldShow = 2
			frmdetail.Forsmoking()
		ElseIf cmbshow.Text = "time to smoke" Then 
			MHoldShow = 2
			frmdetail.Forsmoking()
		ElseIf cmbshow.Text = "TIME TO SMOKE" Then 
			MHoldShow = 2
			frmdetail.Forsmoking()
			
		ElseIf cmbshow.Text = "Clockout time" Then 
			MHoldShow = 2
			frmdetail.Goinghome()
		ElseIf cmbshow.Text = "ClockOut time" Then 
			MHoldShow = 2
			frmdetail.Goinghome()
		ElseIf cmbshow.Text = "ClockOut Time" Then 
			MHoldShow = 2
			frmdetail.Goinghome()
		ElseIf cmbshow.Text = "CLOCKOUT TIME" Then 
			MHoldShow = 2
			' If no branch matches, nothing else changes; LabelfForRep still holds the text.
			frmdetail.Goinghome()
		End If
	End Sub
	
	''' <summary>
	''' The form is closed first and then disposed, so this instance cannot be shown again
	''' afterwards.
	''' </summary>
	Private Sub cmdback_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdback.Click
		Me.Close()
		Me.Dispose()
	End Sub
	
	Private Sub cmdlogout_Click()
		
	End Sub
	
	''' <summary>
	''' An empty selection only shows a prompt. Otherwise the exact text decides which frmdetail
	''' routine, if any, runs.
	''' </summary>
	Private Sub cmdshow_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdshow.Click
		Dim rsTracker As ADODB.Recordset
		rsTracker = New ADODB.Recordset
		If cmbshow.Text = "" Then
			MsgBox("Please select status you want to view for staff from drop down menu.", MsgBoxStyle.Information, "4CLOCK")
		ElseIf cmbshow.Text <> "" And cmbshow.Text = "Logged In" Then 
			SelShowRep = cmbshow.Text
			frmdetail.TheLogins()
		ElseIf cmbshow.Text <> "" And cmbshow.Text = "Logged Out" Then 
			SelShowRep = cmbshow.Text
		ElseIf cmbshow.Text <> "" Then 
			' Any other text, such as a reason loaded from LogoutReason, is passed unchanged to
			' ForReasons.
			frmdetail.ForReasons((cmbshow.Text))
		End If
	End Sub
	
	''' <summary>
	''' Leaves the form through the same close-and-dispose path as the back button.
	''' </summary>
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		Myname = Myname
		cmdback_Click(cmdback, New System.EventArgs())
	End Sub
	
	''' <summary>
	''' Runs exactly the same checks as the show button.
	''' </summary>
	Private Sub Command5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command5.Click
		cmdshow_Click(cmdshow, New System.EventArgs())
	End Sub
	
	Private Sub frmshow_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		
		' Any error in the rest of Load is skipped silently. A LogoutID beyond the current item
		' count (after a deleted reason) puts that reason at the end.
		On Error Resume Next
		
		' The connection is opened before the LogoutReason query below runs.
		OpenConnection()
		
		
		Dim rsTracker As ADODB.Recordset
		Dim iCount As Short
		Dim ilogid As Integer
		
		rsTracker = New ADODB.Recordset
		iCount = 0
		' The greeting uses Myname before it is proper-cased, so the label shows the stored casing
		' while the shared variable is changed afterwards.
		lblname.Text = "Hi " & Myname
		Myname = StrConv(Myname, VbStrConv.ProperCase)
		
		' Selecting index 0 raises SelectedIndexChanged, which sets MDHold to 0.
		cmbshow.Items.Add("Logged In")
		cmbshow.SelectedIndex = 0
		
		rsTracker = getRS("SELECT * FROM LogoutReason")
		Do Until rsTracker.EOF
			ilogid = rsTracker.Fields("LogoutID").Value
			' Each reason is inserted at its LogoutID, capped at the current count. With only
			' "Logged In" present (count 1), ID 1 goes after it, ID 5 goes to position 1 (the
			' end), and ID 0 goes before "Logged In". Final positions therefore depend on the
			' order in which rows arrive.
			cmbshow.Items.Insert(System.Math.Min(ilogid, cmbshow.Items.Count), rsTracker.Fields("Logoutreason").Value)
			iCount = iCount + 1
			' Without MoveNext the EOF test would never become true and the loop would not end.
			rsTracker.MoveNext()
		Loop 
		
	End Sub
End Class

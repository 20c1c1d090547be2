Option Strict Off
Option Explicit On
Partial Friend Class frmWages
	' The layout of the controls declared in frmWages.vb and frmWages.Designer.vb, after
	' frmWageHist's, which shows the same fields.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.SuspendLayout()
		Me.txtTax = Place(Me, New TextBox, 835, 406, 98, 19) : Me.txtTax.ReadOnly = True
		Me.txtUIF = Place(Me, New TextBox, 833, 384, 98, 19) : Me.txtUIF.ReadOnly = True
		Me.txtTotHRPay = Place(Me, New TextBox, 833, 297, 98, 19) : Me.txtTotHRPay.ReadOnly = True
		Me.txtNSHrsIncome = Place(Me, New TextBox, 833, 269, 98, 19) : Me.txtNSHrsIncome.ReadOnly = True
		Me.txtHrsNS = Place(Me, New TextBox, 142, 173, 77, 19)
		Me.txtTotGIncome = Place(Me, New TextBox, 834, 349, 98, 19) : Me.txtTotGIncome.ReadOnly = True
		Me.txt20HrsIncome = Place(Me, New TextBox, 834, 248, 98, 19) : Me.txt20HrsIncome.ReadOnly = True
		Me.txt15HrsIncome = Place(Me, New TextBox, 834, 227, 98, 19) : Me.txt15HrsIncome.ReadOnly = True
		Me.txt13HrsIncpme = Place(Me, New TextBox, 834, 206, 98, 19) : Me.txt13HrsIncpme.ReadOnly = True
		Me.txtHrsIncome = Place(Me, New TextBox, 834, 185, 98, 19) : Me.txtHrsIncome.ReadOnly = True
		Me.txtHrs = Place(Me, New TextBox, 142, 93, 77, 19)
		Me.txtHrs13 = Place(Me, New TextBox, 142, 113, 77, 19)
		Me.txtHrs15 = Place(Me, New TextBox, 142, 133, 77, 19)
		Me.txtHrs20 = Place(Me, New TextBox, 142, 153, 77, 19)
		Me.txtFirstName = Place(Me, New TextBox, 218, 22, 121, 19)
		Me.txtLastName = Place(Me, New TextBox, 341, 22, 121, 19)
		Me.txtLoan = Place(Me, New TextBox, 833, 81, 104, 19)
		Me.txtPersonID = Place(Me, New TextBox, 586, 25, 105, 19) : Me.txtPersonID.ReadOnly = True
		Me.cmdAdd_Addition = Place(Me, New Button, 125, 349, 37, 19, "Add")
		Me.cmdAdd_Subtraction = Place(Me, New Button, 376, 349, 37, 19, "Add")
		Me.cmdBM = Place(Me, New Button, 833, 533, 81, 57, "&Back To Main")
		Me.Command1 = Place(Me, New Button, 739, 526, 81, 57, "&Preview Wage Slip")
		Me.txtGPay = Place(Me, New TextBox, 834, 154, 98, 19) : Me.txtGPay.ReadOnly = True
		Me.txtToTAdd = Place(Me, New TextBox, 833, 318, 98, 19) : Me.txtToTAdd.ReadOnly = True
		Me.txtToTSub = Place(Me, New TextBox, 834, 437, 98, 19) : Me.txtToTSub.ReadOnly = True
		Me.txtNetPay = Place(Me, New TextBox, 834, 456, 98, 19) : Me.txtNetPay.ReadOnly = True
		Me.grdAdd = Place(Me, New AxMSFlexGridLib.AxMSFlexGrid, 10, 376, 225, 209)
		Me.grdSub = Place(Me, New AxMSFlexGridLib.AxMSFlexGrid, 247, 377, 225, 209)
		Me.grdCurrAdd = Place(Me, New AxMSFlexGridLib.AxMSFlexGrid, 252, 116, 225, 187)
		Me.grdCurrSub = Place(Me, New AxMSFlexGridLib.AxMSFlexGrid, 491, 116, 225, 187)
		Me.txtUIFTAX = Place(Me, New TextBox, 844, 456, 14, 19) : Me.txtUIFTAX.ReadOnly = True
		Me.Label23 = Place(Me, New Label, 745, 405, 78, 20, "TAX")
		Me.Label20 = Place(Me, New Label, 744, 383, 78, 20, "UIF")
		Me.Label17 = Place(Me, New Label, 743, 297, 85, 20, "Hourly Pay")
		Me.Label15 = Place(Me, New Label, 743, 270, 85, 20, "Night Shift")
		Me.Label14 = Place(Me, New Label, 12, 173, 120, 20, "Night Shift")
		Me.Label13 = Place(Me, New Label, 744, 351, 85, 20, "Tot Gross")
		Me.Label12 = Place(Me, New Label, 744, 249, 85, 20, "Hours x2")
		Me.Label11 = Place(Me, New Label, 744, 228, 85, 20, "Hours x1.5")
		Me.Label10 = Place(Me, New Label, 744, 207, 85, 20, "Hours x1.3")
		Me.Label9 = Place(Me, New Label, 744, 186, 85, 20, "Hours x1")
		Me.lblCurrSub = Place(Me, New Label, 492, 88, 66, 17, "Deduction")
		Me.lblCurrAdd = Place(Me, New Label, 252, 88, 54, 17, "Addition")
		Me.Label8 = Place(Me, New Label, 11, 94, 117, 20, "Hours Worked")
		Me.Label7 = Place(Me, New Label, 11, 114, 118, 20, "Overtime 1.3ph")
		Me.Label6 = Place(Me, New Label, 12, 133, 118, 20, "Overtime 1.5ph")
		Me.Label5 = Place(Me, New Label, 11, 153, 120, 20, "Overtime 2.0ph")
		Me.Label4 = Place(Me, New Label, 15, 349, 104, 17, "Addition")
		Me.Label1 = Place(Me, New Label, 250, 349, 97, 20, "Deductions")
		Me.Label3 = Place(Me, New Label, 356, 63, 219, 20, "Current Additions and Deductions")
		Me.Label2 = Place(Me, New Label, 14, 322, 219, 20, "Extra Additions and Deductions")
		Me.lblname = Place(Me, New Label, 15, 18, 203, 23, "Employee Details of: ")
		Me.Label18 = Place(Me, New Label, 742, 82, 85, 16, "Current Loan")
		Me.Label29 = Place(Me, New Label, 587, 6, 128, 20, "Employee Number")
		Me.Label16 = Place(Me, New Label, 743, 155, 77, 20, "Gross Pay")
		Me.Label19 = Place(Me, New Label, 744, 319, 85, 20, "Tot Addition")
		Me.Label21 = Place(Me, New Label, 745, 436, 78, 20, "Tot Deduct")
		Me.Label22 = Place(Me, New Label, 744, 456, 81, 20, "Net Pay")
		Me.lblAddition = Place(Me, New Label, 14, 593, 220, 20, "Tot Addition: ")
		Me.lblDeduction = Place(Me, New Label, 255, 595, 218, 20, "Tot Deduction: ")
		Me.txtUIFTAX.Visible = False
		Me.Label27 = Place(Me, New Label, 720, 6, 100, 20, "Employee No")
		Me.txtEmployeeNo = Place(Me, New TextBox, 720, 25, 105, 19) : Me.txtEmployeeNo.ReadOnly = True
		Me.Label24 = Place(Me, New Label, 12, 240, 120, 20, "Pay Period")
		Me.txtPayPeriod = Place(Me, New TextBox, 142, 240, 77, 19) : Me.txtPayPeriod.ReadOnly = True
		Me.Label25 = Place(Me, New Label, 12, 262, 120, 20, "Cash")
		Me.txtCash = Place(Me, New TextBox, 142, 262, 77, 19) : Me.txtCash.ReadOnly = True
		Me.Label26 = Place(Me, New Label, 12, 284, 120, 20, "Bank Transfer")
		Me.txtBankTransfer = Place(Me, New TextBox, 142, 284, 77, 19) : Me.txtBankTransfer.ReadOnly = True
		Me.cmdAddDell = Place(Me, New Button, 165, 349, 50, 19, "Delete")
		Me.cmdSubRemove = Place(Me, New Button, 416, 349, 50, 19, "Delete")
		Me.Frame1 = Place(Me, New GroupBox, 490, 330, 240, 50)
		Me.cmd_First = Place(Me.Frame1, New Button, 6, 18, 30, 24, "<<")
		Me.cmd_Previous = Place(Me.Frame1, New Button, 38, 18, 30, 24, "<")
		Me.lbl_rec = Place(Me.Frame1, New Label, 72, 22, 96, 20)
		Me.cmd_Next = Place(Me.Frame1, New Button, 170, 18, 30, 24, ">")
		Me.cmd_Last = Place(Me.Frame1, New Button, 202, 18, 30, 24, ">>")
		Me.ClientSize = New System.Drawing.Size(981, 657)
		Me.Font = New System.Drawing.Font("Arial", 8!)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.KeyPreview = True
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Wages"
		Me.ResumeLayout(False)
	End Sub
End Class

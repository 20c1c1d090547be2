Imports System.Drawing.Printing
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Imports pay.CPayrollClass
Imports System.Management
Imports Microsoft.VisualBasic.Compatibility
Imports _cyreTiaBackoffice.NET

Partial Friend Class frmLogin1
	Inherits System.Windows.Forms.Form
	
#Region "Menu Declarations"
#End Region
End Class

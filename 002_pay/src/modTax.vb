' Maps a pay-interval name to a tax table name and interval code in shared fields.
Option Strict Off
Option Explicit On
Module modTax
	
	Public tblName As String
	Public lastMax1 As Integer
	Public lastMax2 As Integer
	Public lngInterval As Integer
	
	''' <summary>
	''' Only Weekly, Monthly or FortNightly match; any other text, including empty, leaves tblName
	''' and lngInterval unchanged.
	''' </summary>
	Public Function Interval(ByRef PayInterval As String)
		Dim rs As ADODB.Recordset
		rs = New ADODB.Recordset
		
		
		If PayInterval = "Weekly" Then
			tblName = "taxWeekly"
			lngInterval = 1
		End If
		
		
		If PayInterval = "Monthly" Then
			tblName = "taxMonthly"
			lngInterval = 3
		End If
		
		
		If PayInterval = "FortNightly" Then
			tblName = "taxBiWeekly"
			lngInterval = 2
		End If
		
	End Function
End Module

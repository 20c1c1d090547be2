Imports CrystalDecisions.CrystalReports.Engine
' The payroll reports that the code names. Their layouts (.rpt) are not part of the project; the
' report stand-in takes their tables, subreports and text objects by the names the code hands it.
Public Class cryAdditionsDetail
    Inherits ReportClass
End Class
Public Class cryAdditionsSummary
    Inherits ReportClass
End Class
Public Class cryAggreement
    Inherits ReportClass
End Class
Public Class cryContributions
    Inherits ReportClass
End Class
Public Class cryContributionsSummary
    Inherits ReportClass
End Class
Public Class cryContributionsYearlyReport
    Inherits ReportClass
End Class
Public Class cryContributionsYearlySummary
    Inherits ReportClass
End Class
Public Class cryDeductionsDetail
    Inherits ReportClass
End Class
Public Class cryDeductionsSummary
    Inherits ReportClass
End Class
Public Class cryEmployeeDetails
    Inherits ReportClass
End Class
Public Class cryFinalSettlement
    Inherits ReportClass
End Class
Public Class cryIRP5YTD
    Inherits ReportClass
End Class
Public Class cryLeaveForm
    Inherits ReportClass
End Class
Public Class cryLeaveTran
    Inherits ReportClass
End Class
Public Class cryLoanTransaction
    Inherits ReportClass
End Class
Public Class cryPayAdviceIndividual
    Inherits ReportClass
End Class
Public Class cryPayAdviceWOAdd
    Inherits ReportClass
End Class
Public Class cryPayAdviceWOSub
    Inherits ReportClass
End Class
Public Class cryPayAdviceWOSubAdd
    Inherits ReportClass
End Class
Public Class cryStockDeductions
    Inherits ReportClass
End Class
Public Class cryWageBank
    Inherits ReportClass
End Class
Public Class cryWeeklyTax
    Inherits ReportClass
End Class
Public Class cryWeeklyUIF
    Inherits ReportClass
End Class
Public Class cryYearlyTotals
    Inherits ReportClass
End Class
Public Class crydetailreport
    Inherits ReportClass
End Class

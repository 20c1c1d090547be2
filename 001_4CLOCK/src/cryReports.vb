Imports CrystalDecisions.CrystalReports.Engine
' The clocking reports. Their layouts (.rpt) are not part of the project; the report stand-in
' takes their tables and text objects by the names the code hands it.
Public Class crydetailsreport
    Inherits ReportClass
End Class
Public Class crydetailsreportin
    Inherits ReportClass
End Class
Public Class cryselSumary
    Inherits ReportClass
End Class
Public Class cryselSumaryall
    Inherits ReportClass
End Class
Public Class crydetailsreportall
    Inherits ReportClass
End Class
Public Class crydetailsreportlunch
    Inherits ReportClass
End Class
Public Class crydetailsreportHome
    Inherits ReportClass
End Class

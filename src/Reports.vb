' Strongly typed reports. Visual Studio generates these classes from the .rpt files, which are missing; only the declarations are kept.

Public Class rptAttestationOfActivities
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rptCompanies
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rptDailyRests
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rptEvaluationWarnings
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rptProtocolControllerSlovak
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rptProtocolControllerSlovak2
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class rptReportsDrivers
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

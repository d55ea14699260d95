' The report classes that CachedReportSources.Designer.vb's cached report sources One to Ten create. Their .rpt
' layouts are not in this repository and no class of src stands for them, so each is a Crystal
' report with no layout of its own.
Public Class TertiaryReport2
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class QuaternaryReport
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class QuinaryReport
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class ReportOne
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class ReportTwo
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class ReportThree
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class ReportFour
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class ReportFive
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class ReportSix
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

Public Class ReportSeven
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

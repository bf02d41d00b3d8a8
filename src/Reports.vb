' The four reports that the print buttons show; each names its report file.
Public Class SUMMARY_1
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Each report class overrides the base ResourceName, and the viewer's RefreshReport prints
    ''' this value on its "Report:" line, so that line is what tells the four reports apart.
    ''' </summary>
    Public Overrides Property ResourceName As String = "SUMMARY_1.rpt"
End Class

Public Class SUMMARY_2
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName As String = "SUMMARY_2.rpt"
End Class

Public Class DETAILED_1
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName As String = "DETAILED_1.rpt"
End Class

Public Class DETAILED_2
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName As String = "DETAILED_2.rpt"
End Class

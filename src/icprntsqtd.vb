' The Sales Quotation list's detail report, a line per quotation line. Its parameters, in order:
' company name, menu description, period text, user id.
Public Class icprntsqtd
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

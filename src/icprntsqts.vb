' The Sales Quotation list's summary report, a line per quotation. Its parameters, in order:
' company name, menu description, period text, user id.
Public Class icprntsqts
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class

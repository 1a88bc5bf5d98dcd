' The report window: the viewer shows the report handed to it in ReportSource.
Public Class ShowCrystal
End Class

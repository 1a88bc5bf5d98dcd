' The read-only window of the document behind a listed row, opened by ShowSourceDoc: its header
' in lblHead and its lines in the grid.
Public Class SourceDoc
End Class

' Crystal Reports stand-in: the runtime is a Windows-only renderer and is not rebuilt. A report is
' rendered as plain text from what it was given: the parameter values in index order as heading
' lines, then the data source's column names and one line per row.
Namespace CrystalDecisions.CrystalReports.Engine
    Public Class ReportClass
        Private mTable As DataTable
        Private mParams As New SortedDictionary(Of Integer, Object)

        Public Sub SetDataSource(ByVal table As DataTable)
            mTable = table
        End Sub

        Public Sub SetParameterValue(ByVal index As Integer, ByVal value As Object)
            mParams(index) = value
        End Sub

        Public Overrides Function ToString() As String
            Dim sb As New System.Text.StringBuilder
            For Each v As Object In mParams.Values
                sb.Append(v & vbCrLf)
            Next
            sb.Append(String.Join(vbTab, mTable.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName)) & vbCrLf)
            For Each r As DataRow In mTable.Rows
                sb.Append(String.Join(vbTab, r.ItemArray) & vbCrLf)
            Next
            Return sb.ToString
        End Function
    End Class
End Namespace

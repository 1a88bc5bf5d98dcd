' Crystal Reports stand-in: the report viewer shows the stand-in report's text; PrintReport stands
' in for the printer and writes that text to standard output.
Namespace CrystalDecisions.Windows.Forms
    Public Class CrystalReportViewer
        Inherits Global.System.Windows.Forms.TextBox
        Private mSource As Object

        Public Sub New()
            Multiline = True
            [ReadOnly] = True
            WordWrap = False
            ScrollBars = Global.System.Windows.Forms.ScrollBars.Both
        End Sub

        Public Property ReportSource As Object
            Get
                Return mSource
            End Get
            Set(ByVal value As Object)
                mSource = value
                Text = value.ToString
            End Set
        End Property

        Public Sub PrintReport()
            Console.Write(mSource.ToString)
        End Sub
    End Class
End Namespace

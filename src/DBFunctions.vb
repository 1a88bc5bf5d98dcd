Imports System.Data.Common

' The company database: its provider and connection string, set by Sub Main, and the queries
' that the windows run on it.
Module DBFunctions
    Public dsnCompType As String
    Public dsnCompStr As String

    ' Returns the rows of sQuery; args are passed as its parameters @p0, @p1 and on. On a database
    ' error the message is shown and an empty table comes back.
    Public Function getdataseq(ByVal dsnType As String, ByVal dsnStr As String, ByVal sQuery As String, ByVal ParamArray args() As Object) As DataTable
        Dim dt As New DataTable
        Try
            Dim factory As DbProviderFactory = DbProviderFactories.GetFactory(dsnType)
            Using conn As DbConnection = factory.CreateConnection()
                conn.ConnectionString = dsnStr
                Dim cmd As DbCommand = conn.CreateCommand()
                cmd.CommandText = sQuery
                For i As Integer = 0 To args.Length - 1
                    Dim prm As DbParameter = cmd.CreateParameter()
                    prm.ParameterName = "p" & i
                    prm.Value = IIf(args(i) Is Nothing, DBNull.Value, args(i))
                    cmd.Parameters.Add(prm)
                Next
                Dim da As DbDataAdapter = factory.CreateDataAdapter()
                da.SelectCommand = cmd
                da.Fill(dt)
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
            dt = New DataTable
        End Try
        Return dt
    End Function

    Public Function getprojects() As DataTable
        Return getdataseq(dsnCompType, dsnCompStr, "select projcode,projdesc from projmast order by projdesc")
    End Function
End Module

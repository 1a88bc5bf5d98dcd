' The program's start, the globals that its windows read (the session's company, user, branch,
' menu and rights, the working date range, the date formats) and the windows that they share.
Module Globals
    Public sCompName As String
    Public sUserId As String
    Public sBranCode As String
    Public sMenudesc As String
    Public sAccess As String
    Public sFormpara As String
    Public sStartupPath As String
    Public mdatefm As Date
    Public mdateto As Date
    Public sDtFormatMMM As String = "dd/MMM/yyyy"
    Public sDtQuery As String = "yyyy-MM-dd"

    Sub Main()
        InitGlobals()
        Application.Run(New OEViewSQT)
    End Sub

    ' Sets the globals from App.config, the default date range (the first of this month to today)
    ' and the parameters folder where the last range is kept.
    Public Sub InitGlobals()
        With System.Configuration.ConfigurationManager.AppSettings
            sCompName = .Item("CompName")
            sUserId = .Item("UserId")
            sBranCode = .Item("BranCode")
            sMenudesc = .Item("Menudesc")
            sAccess = .Item("Access")
            sFormpara = .Item("Formpara")
            dsnCompType = .Item("dsnCompType")
            dsnCompStr = .Item("dsnCompStr")
        End With
        sStartupPath = Application.StartupPath
        IO.Directory.CreateDirectory(sStartupPath & "\parameters")
        mdateto = Today
        mdatefm = DateSerial(Year(Today), Month(Today), 1)
    End Sub

    ' The pick list behind the > buttons and F2: the rows of sList whose code or description holds
    ' sText. Returns sRetField of the picked row, else sText as it was.
    Public Function HelpShow(ByVal sList As String, ByVal sForm As String, ByVal sText As String, ByVal sRetField As String, ByVal sWhere As String) As String
        Dim frm As New HelpList
        Dim sLike As String = "%" & Trim(sText) & "%"
        If UCase(sList) = "QT_CUSTCODE" Then
            frm.DataGridView1.DataSource = getdataseq(dsnCompType, dsnCompStr, "select acctcode,acctdesc from glaccts where brancode=@p0 and (acctcode like @p1 or acctdesc like @p1) order by acctcode", Val(sBranCode), sLike)
        Else
            frm.DataGridView1.DataSource = getdataseq(dsnCompType, dsnCompStr, "select itemcode,itemdesc,pkngunit from icitems where itemcode like @p0 or itemdesc like @p0 order by itemcode", sLike)
        End If
        frm.Text = sList
        HelpShow = sText
        If frm.ShowDialog() = DialogResult.OK AndAlso frm.DataGridView1.CurrentRow IsNot Nothing Then
            HelpShow = frm.DataGridView1.CurrentRow.Cells(sRetField).Value
        End If
        frm.Dispose()
    End Function

    ' Opens the quotation sType sNo of branch sBran, read-only: its header and its lines. Where no
    ' such document exists nothing opens.
    Public Sub ShowSourceDoc(ByVal sBran As String, ByVal sType As String, ByVal sNo As String)
        Dim dtHead As DataTable = getdataseq(dsnCompType, dsnCompStr, "select a.vochdate,a.corrcode,c.acctdesc,a.refno,a.sordno,a.entruser from glmast a left join glaccts c on c.brancode=a.brancode and c.acctcode=a.corrcode where a.brancode=@p0 and a.vochtype=@p1 and a.vochno=@p2", Val(sBran), sType, sNo)
        If dtHead.Rows.Count <= 0 Then Exit Sub
        Dim frm As New SourceDoc
        frm.Text = sType & " " & sNo
        With dtHead.Rows(0)
            frm.lblHead.Text = "Date: " & Format(.Item("vochdate"), sDtFormatMMM) & "    Customer: " & .Item("corrcode") & " " & .Item("acctdesc") & vbCrLf & _
                "P/O No.: " & .Item("refno") & "    Sales Order: " & .Item("sordno") & "    Entered By: " & .Item("entruser")
        End With
        frm.DataGridView1.DataSource = getdataseq(dsnCompType, dsnCompStr, "select b.tranno,b.itemcode,d.itemdesc,b.qty,b.amount,b.discamnt,b.staxamnt,b.netamnt from ictran b left join icitems d on d.itemcode=b.itemcode where b.brancode=@p0 and b.vochtype=@p1 and b.vochno=@p2 order by b.tranno", Val(sBran), sType, sNo)
        frm.Show()
    End Sub
End Module

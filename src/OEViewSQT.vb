' Lets the user pick a date range and optional filters, builds a SQL query over SQT vouchers of
' the current branch, shows the rows in a grid with quantity and net-amount totals, and passes the
' same rows to a Crystal report for preview or print. Load reads the access flags and the last
' used dates from parameter files, and cmdShowReport_Click writes the dates back before it fills
' dtTable. RefrPrnt and the report buttons work from that dtTable, so they rely on Show Report
' having run first. The Detail/Summary choice sets both the grouping of the query and which report
' class RefrPrnt picks.
Imports System.IO

Public Class OEViewSQT
    ''' <summary>
    ''' Guard flag so the setup in Load runs only once, even if Load fires again.
    ''' </summary>
    Dim ActiInit As Integer = 0
    ''' <summary>
    ''' Error flag checked against zero before a query or report is built. VariantType.Empty has the
    ''' value 0.
    ''' </summary>
    Dim misErrors As VariantType
    ''' <summary>
    ''' SQL text built fresh on each Show Report click, then passed to getdataseq.
    ''' </summary>
    Dim mQuery As String
    Dim mErrMessage As String
    ''' <summary>
    ''' Permission flags taken from positions 1 to 4 of sAccess in Load.
    ''' </summary>
    Dim AlowAdd As Boolean
    Dim AlowEdt As Boolean
    Dim AlowDel As Boolean
    Dim AlowPrnt As Boolean
    ''' <summary>
    ''' Result of the last Show Report. It is the source for the grid, the totals and the report.
    ''' </summary>
    Dim dtTable As DataTable

    ''' <summary>
    ''' Turns Enter into Tab when focus is in a TextBox, ComboBox or DateTimePicker, so Enter moves
    ''' to the next control. Returning True swallows the Enter key. The match is on the exact
    ''' runtime type name, so a control derived from these types falls through to the base handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Dim pKeyCode As Keys = CType(msg.WParam.ToInt32(), Keys)
        Select Case pKeyCode
            Case Keys.Enter
                Select Case Me.ActiveControl.GetType().Name.Trim().ToUpper()
                    Case "TextBox".ToUpper()
                        SendKeys.Send("{tab}")
                        Return True
                    Case "ComboBox".ToUpper()
                        SendKeys.Send("{tab}")
                        Return True
                    Case "DateTimePicker".ToUpper()
                        SendKeys.Send("{tab}")
                        Return True
                End Select
            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub OEViewSQT_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Stops a second Load from rebinding projects and resetting the filters.
        If ActiInit > 0 Then Exit Sub
        ActiInit = 1

        Me.Text = sMenudesc & " @ " & sCompName & " (" & sUserId & ") "
        Me.Tag = sFormpara

        ' Each position of sAccess is "1" for allowed. For example, "1101" allows add, edit and
        ' print but not delete. Mid past the end of a shorter string returns "", which gives
        ' False.
        AlowAdd = IIf(Mid(sAccess, 1, 1) = "1", True, False)
        AlowEdt = IIf(Mid(sAccess, 2, 1) = "1", True, False)
        AlowDel = IIf(Mid(sAccess, 3, 1) = "1", True, False)
        AlowPrnt = IIf(Mid(sAccess, 4, 1) = "1", True, False)

        ' A missing file or unparsable text leaves mdatefm/mdateto at their previous values. The
        ' files hold dates in sDtQuery format, written by cmdShowReport_Click, so CDate must be
        ' able to read that format back.
        On Error Resume Next
        If File.Exists(sStartupPath & "\parameters\datefm.txt") Then
            mdatefm = CDate(File.ReadAllText(sStartupPath & "\parameters\datefm.txt"))
        End If
        If File.Exists(sStartupPath & "\parameters\dateto.txt") Then
            mdateto = CDate(File.ReadAllText(sStartupPath & "\parameters\dateto.txt"))
        End If
        On Error GoTo 0

        ' Dates pass through the same sDtFormatMMM round trip used in cmdShowReport_Click, so what
        ' the pickers show matches what gets queried.
        datefm.Value = CDate(Format(mdatefm, sDtFormatMMM))
        dateto.Value = CDate(Format(mdateto, sDtFormatMMM))


        ' binding project
        bindProjects()
        detail_summary.Text = "DETAIL"
        all_open_close.Text = "ALL"

    End Sub

    ''' <summary>
    ''' Fills the project combo from getprojects, showing projdesc and holding projcode.
    ''' SelectedIndex -1 plus empty Text leave nothing chosen. The query treats blank combo text as
    ''' "no project filter".
    ''' </summary>
    Private Sub bindProjects()

        Dim dt As DataTable = getprojects()
        projdesc.DisplayMember = "projdesc"
        projdesc.ValueMember = "projcode"
        projdesc.DataSource = dt.DefaultView
        projdesc.SelectedIndex = -1
        projdesc.Text = ""

    End Sub
    ''' <summary>
    ''' Builds either the detail or the summary query from the filters, loads it into dtTable and
    ''' the grid, fills the totals and enables printing only when rows came back.
    ''' </summary>
    Private Sub cmdShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShowReport.Click

        mdatefm = CDate(Format(datefm.Value, sDtFormatMMM))
        mdateto = CDate(Format(dateto.Value, sDtFormatMMM))
        On Error Resume Next
        ' Saves the range for the next Load. Write failures are ignored, so the report still runs.
        File.WriteAllText(sStartupPath & "\parameters\datefm.txt", Format(mdatefm, sDtQuery))
        File.WriteAllText(sStartupPath & "\parameters\dateto.txt", Format(mdateto, sDtQuery))
        On Error GoTo 0

        misErrors = VariantType.Empty

        If misErrors > 0 Then Exit Sub


        ' Blank or DETAIL gives one row per voucher line item. Any other text gives the summary
        ' query, with one row per voucher.
        If Len(Trim(detail_summary.Text)) <= 0 Or UCase(Trim(detail_summary.Text)) = "DETAIL" Then

            mQuery = "select a.VochDate,a.VochType,a.Vochno,a.corrcode as PrtyCode,c.acctdesc as PrtyName,"
            mQuery = mQuery & "b.TranNo,b.ItemCode,d.ItemDesc,d.PkngUnit,"
            mQuery = mQuery & "sum(isnull(b.qty,0)) as Qty,"
            mQuery = mQuery & "sum(isnull(b.amount,0)) as Amount,"
            mQuery = mQuery & "sum(isnull(b.discamnt,0)) as DiscAmnt,"
            mQuery = mQuery & "sum(isnull(b.staxamnt,0)) as StaxAmnt,"
            mQuery = mQuery & "sum(isnull(b.NetAmnt,0)) as NetAmnt,"
            mQuery = mQuery & "a.sordno as SalesOrder,"
            mQuery = mQuery & "a.entruser as EnteredBy "
            ' Left joins keep a voucher header even when it has no ictran lines. Its b columns are
            ' then null, so each isnull-wrapped sum comes out as 0 rather than null.
            mQuery = mQuery & "from ((((glmast a "
            mQuery = mQuery & "left join ictran b on b.brancode=a.brancode and b.vochtype=a.vochtype and b.vochno=a.vochno) "
            mQuery = mQuery & "left join glaccts c on c.brancode=a.brancode and c.acctcode=a.corrcode) "
            mQuery = mQuery & "left join icitems d on d.itemcode=b.itemcode) "
            mQuery = mQuery & "left join icloca e on e.brancode=a.brancode and e.locacode=b.locacode) "
            ' Keeps only vouchers whose iscancel is null, zero or negative.
            mQuery = mQuery & "where (a.iscancel is null or a.iscancel<=0) "
            ' BETWEEN includes both end dates.
            mQuery = mQuery & "and a.vochdate between '" & Format(mdatefm, sDtQuery) & "' and '" & Format(mdateto, sDtQuery) & "' "
            If Len(Trim(projdesc.Text)) > 0 Then
                ' Compares the combo's projcode value numerically through Val. A voucher with a
                ' null projcode counts as project 0.
                mQuery = mQuery & "and isnull(a.projcode,0)=" & Val(projdesc.SelectedValue) & " "
            End If
            mQuery = mQuery & "and a.vochtype in('SQT') and a.brancode=" & sBranCode & " "
            ' A nonzero Len is treated as True. Single quotes are doubled so the value stays
            ' inside the SQL literal.
            If Len(Trim(itemcdfm.Text)) Then mQuery = mQuery & "and b.itemcode='" & Replace(itemcdfm.Text, "'", "''") & "'  "
            If Len(Trim(corrcode.Text)) Then mQuery = mQuery & "and a.corrcode='" & Replace(Trim(corrcode.Text), "'", "''") & "' "
            ' Matches refno anywhere in the text, not just at the start.
            If Len(Trim(refno.Text)) Then mQuery = mQuery & "and a.refno like '%" & Replace(Trim(refno.Text), "'", "''") & "%' "

            ' ALL or blank adds no filter and OPEN keeps quotations with no sales order. Any other
            ' text, such as CLOSED, keeps those with a sales order.
            If Len(Trim(all_open_close.Text)) <= 0 Or UCase(Trim(all_open_close.Text)) = "ALL" Then

            ElseIf UCase(Trim(all_open_close.Text)) = "OPEN" Then
                mQuery = mQuery & "and len(ltrim(rtrim(isnull(a.sordno,''))))<=0 "
            Else
                mQuery = mQuery & "and len(ltrim(rtrim(isnull(a.sordno,''))))>0 "
            End If
            ' The group by lists every non-summed column of the select. A column added to the
            ' select must also be added here.
            mQuery = mQuery & "group by a.vochtype,a.vochno,a.vochdate,a.corrcode,c.acctdesc,b.TranNo,b.ItemCode,d.ItemDesc,d.PkngUnit,a.entruser,a.sordno "
            mQuery = mQuery & "order by a.vochdate,a.vochtype,a.vochno,a.corrcode "


        Else
            ' The summary select leaves out TranNo and the item columns. RefrPrnt relies on the
            ' missing TranNo to choose the summary report.
            mQuery = "select a.VochDate,a.VochType,a.Vochno,a.corrcode as PrtyCode,c.acctdesc as PrtyName,"
            mQuery = mQuery & "sum(isnull(b.qty,0)) as Qty,"
            mQuery = mQuery & "sum(isnull(b.amount,0)) as Amount,"
            mQuery = mQuery & "sum(isnull(b.discamnt,0)) as DiscAmnt,"
            mQuery = mQuery & "sum(isnull(b.staxamnt,0)) as StaxAmnt,"
            mQuery = mQuery & "sum(isnull(b.NetAmnt,0)) as NetAmnt,"
            mQuery = mQuery & "a.sordno as SalesOrder,"
            mQuery = mQuery & "a.entruser as EnteredBy "
            mQuery = mQuery & "from ((((glmast a "
            mQuery = mQuery & "left join ictran b on b.brancode=a.brancode and b.vochtype=a.vochtype and b.vochno=a.vochno) "
            mQuery = mQuery & "left join glaccts c on c.brancode=a.brancode and c.acctcode=a.corrcode) "
            mQuery = mQuery & "left join icitems d on d.itemcode=b.itemcode) "
            mQuery = mQuery & "left join icloca e on e.brancode=a.brancode and e.locacode=b.locacode) "
            mQuery = mQuery & "where (a.iscancel is null or a.iscancel<=0) "
            mQuery = mQuery & "and a.vochtype in('SQT') and a.brancode=" & sBranCode & " "
            mQuery = mQuery & "and a.vochdate between '" & Format(mdatefm, sDtQuery) & "' and '" & Format(mdateto, sDtQuery) & "' "
            If Len(Trim(projdesc.Text)) > 0 Then
                mQuery = mQuery & "and isnull(a.projcode,0)=" & Val(projdesc.SelectedValue) & " "
            End If
            ' With an item code set, the summary still totals only that item's lines for each
            ' voucher.
            If Len(Trim(itemcdfm.Text)) Then mQuery = mQuery & "and b.itemcode='" & Replace(itemcdfm.Text, "'", "''") & "'  "
            If Len(Trim(corrcode.Text)) Then mQuery = mQuery & "and a.corrcode='" & Replace(Trim(corrcode.Text), "'", "''") & "' "
            If Len(Trim(refno.Text)) Then mQuery = mQuery & "and a.refno like '%" & Replace(Trim(refno.Text), "'", "''") & "%' "

            If Len(Trim(all_open_close.Text)) <= 0 Or UCase(Trim(all_open_close.Text)) = "ALL" Then


            ElseIf UCase(Trim(all_open_close.Text)) = "OPEN" Then
                mQuery = mQuery & "and len(ltrim(rtrim(isnull(a.sordno,''))))<=0 "
            Else
                mQuery = mQuery & "and len(ltrim(rtrim(isnull(a.sordno,''))))>0 "
            End If

            mQuery = mQuery & "group by a.vochtype,a.vochno,a.vochdate,a.corrcode,c.acctdesc,a.entruser,a.sordno "
            mQuery = mQuery & "order by a.vochdate,a.vochtype,a.vochno,a.corrcode "
        End If
        ' Runs the query against the company connection given by the DBFunctions settings.
        dtTable = getdataseq(DBFunctions.dsnCompType, DBFunctions.dsnCompStr, mQuery)

        ' Binding through DefaultView lets the grid sort without changing dtTable's row order.
        DataGridView1.DataSource = dtTable.DefaultView
        DataGridView1.ReadOnly = True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.CellSelect

        ' Compute sums over every row of dtTable. For rows with Qty 3 and 5, tqty shows 8. The
        ' amount total is NetAmnt, not Amount. An empty or failed result leaves both boxes blank.
        tqty.Text = ""
        tamount.Text = ""
        On Error Resume Next
        tqty.Text = dtTable.Compute("sum(qty)", "")
        tamount.Text = dtTable.Compute("sum(netamnt)", "")
        On Error GoTo 0


        ' Preview and print follow the grid's row count, so an empty result disables both.
        If DataGridView1.RowCount > 0 Then
            cmdPrvw.Enabled = True
            cmdPrnt.Enabled = True
        Else
            cmdPrvw.Enabled = False
            cmdPrnt.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' 1 means preview in RefrPrnt.
    ''' </summary>
    Private Sub cmdPrvw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrvw.Click
        RefrPrnt(1)
    End Sub
    ''' <summary>
    ''' 2 means print directly.
    ''' </summary>
    Private Sub cmdPrnt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrnt.Click
        RefrPrnt(2)
    End Sub


    ''' <summary>
    ''' Loads the matching report class with dtTable and four header parameters, then either shows
    ''' the viewer or prints through it.
    ''' </summary>
    Private Sub RefrPrnt(ByVal destout As Integer)

        misErrors = VariantType.Empty

        If (misErrors > 0) Then
            Exit Sub
        End If

        ' An empty result stops here with a message and opens no report.
        If dtTable.Rows.Count <= 0 Then
            Me.Cursor = Cursors.Default
            MsgBox("Data not exist for selected criteria")
            Exit Sub
        End If

        ' Declared as Object, so SetDataSource and SetParameterValue are bound late at run time
        ' for either report class.
        Dim icRepDtl As Object
        ' The report follows the rows that were fetched: only the detail query returns TranNo.
        If dtTable.Columns.Contains("TranNo") Then
            icRepDtl = New icprntsqtd
        Else
            icRepDtl = New icprntsqts
        End If

        icRepDtl.SetDataSource(dtTable)
        ' Parameter positions 0 to 3 must match the parameter order defined in both report
        ' classes.
        icRepDtl.SetParameterValue(0, sCompName)
        icRepDtl.SetParameterValue(1, sMenudesc)
        ' The period text is the range that was fetched.
        icRepDtl.SetParameterValue(2, "For the Period " & Format(mdatefm, "dd MMM, yyyy") & " - " & Format(mdateto, "dd MMM, yyyy"))
        icRepDtl.SetParameterValue(3, "UserId: " & sUserId)

        Me.Cursor = Cursors.Default


        Dim rptF As New ShowCrystal
        With rptF
            .CrystalReportViewer1.ReportSource = icRepDtl
            ' A destout of 1 previews the report. Any other value prints it without showing the
            ' viewer, which is then disposed.
            If destout = 1 Then
                .Show()
            Else
                .CrystalReportViewer1.PrintReport()
                .Dispose()
            End If

        End With

    End Sub

    Private Sub OEViewSQT_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        ' Puts the cursor back to default when the form goes away.
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub cmdExt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExt.Click
        Me.Close()
    End Sub
    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub
    ''' <summary>
    ''' Opens the source voucher for the double-clicked row using its VochType and vochno cells.
    ''' Errors while reading the cells are ignored.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick

        Dim vVochtype As String
        Dim vVochno As String
        On Error Resume Next
        With Me.DataGridView1
            vVochtype = .Rows(e.RowIndex).Cells("VochType").Value
            vVochno = .Rows(e.RowIndex).Cells("vochno").Value
        End With

        ShowSourceDoc(sBranCode, vVochtype, vVochno)
    End Sub
    Private Sub DataGridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.DoubleClick

    End Sub
    ''' <summary>
    ''' Opens the item lookup seeded with the current text and puts the chosen itemcode back in the
    ''' box. F2 does the same in itemcdfm_KeyDown.
    ''' </summary>
    Private Sub h_itemcdfm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles h_itemcdfm.Click
        itemcdfm.Text = HelpShow("itemcode", Me.Name, itemcdfm.Text, "itemcode", "")
        itemcdfm.Focus()
    End Sub

    Private Sub itemcdfm_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles itemcdfm.KeyDown
        If e.KeyCode = Keys.F2 Then
            itemcdfm.Text = HelpShow("itemcode", Me.Name, itemcdfm.Text, "itemcode", "")
            itemcdfm.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The QT_CUSTCODE lookup returns an acctcode, which filters a.corrcode in the query. F2 in
    ''' corrcode_KeyDown opens the same lookup.
    ''' </summary>
    Private Sub h_corrcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles h_corrcode.Click
        corrcode.Text = HelpShow("QT_CUSTCODE", Me.Name, corrcode.Text, "acctcode", "")
        corrcode.Focus()
    End Sub
    Private Sub corrcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles corrcode.KeyDown
        If e.KeyCode = Keys.F2 Then
            corrcode.Text = HelpShow("QT_CUSTCODE", Me.Name, corrcode.Text, "acctcode", "")
            corrcode.Focus()
        End If
    End Sub

    Private Sub DataGridView1_CellContentClick_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
End Class

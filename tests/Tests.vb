' One test a job of the Sales Quotation list, and the rules that the listing rests on, through
' OEViewSQT on the data of data.sql (November 2026, branch 1).
Module Tests
    ''' <summary>
    ''' Holds the first cells of the last pick list that Answer saw, joined with commas; the lookup
    ''' tests read it after the list has closed.
    ''' </summary>
    Private listed As String

    ' A window as Sub Main opens it, set to November 2026 and to mode.
    Private Function Listing(Optional ByVal mode As String = "DETAIL") As OEViewSQT
        ' Show and Pump come first so that whatever the window sets as it opens is already in
        ' place before the November range and the mode are put over it.
        Dim f As New OEViewSQT
        f.Show()
        Pump()
        f.datefm.Value = #11/1/2026#
        f.dateto.Value = #11/30/2026#
        f.detail_summary.Text = mode
        Return f
    End Function

    ' Clicks Show and returns the listed quotation numbers, one per row.
    Private Function Shown(ByVal f As OEViewSQT) As String
        f.cmdShowReport.PerformClick()
        ' An empty grid joins to "", and a quotation repeats once per listed row; for example,
        ' DETAIL mode gives "Q001,Q001,Q002".
        Return String.Join(",", f.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("vochno").Value))
    End Function

    Private Sub Check(ByVal ok As Boolean, ByVal what As String)
        ' The exception ends the test, and RunAll counts it as failed and prints what.
        If Not ok Then Throw New Exception(what)
    End Sub

    ' Sends keys to the focused control and waits while the message loop handles them.
    Private Async Function SendAndWait(ByVal sKeys As String) As Task
        ' SendKeys.Send returns before the keys are handled, so the wait yields to the message
        ' loop, where ProcessCmdKey and focus moves run.
        SendKeys.Send(sKeys)
        Await Task.Delay(300)
    End Function

    ' Lets the windows handle what is pending, the window manager's answers too.
    Private Sub Pump()
        ' About 200 ms in all: ten rounds of a 20 ms sleep, each followed by handling what is
        ' queued.
        For i = 1 To 10
            Threading.Thread.Sleep(20)
            Application.DoEvents()
        Next
    End Sub

    ' Answers the next pick list as a user would: Enter on the row whose first cell is sPick, or
    ' closing it where sPick is "". The first cells of its rows are kept in listed.
    Private Sub Answer(ByVal sPick As String)
        ' Answer must be called before the click or key that opens the list, because ShowDialog
        ' blocks the test. The timer ticks inside the dialog's own loop and skips each tick until
        ' a HelpList is active.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               If Not TypeOf Form.ActiveForm Is HelpList Then Exit Sub
                               Dim frm As HelpList = Form.ActiveForm
                               t.Stop()
                               ' The rows are read before any pick, so listed shows what the
                               ' search found.
                               listed = String.Join(",", frm.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value))
                               For Each r As DataGridViewRow In frm.DataGridView1.Rows
                                   ' Where no row matches, the current row stays as the list
                                   ' opened it.
                                   If r.Cells(0).Value = sPick Then frm.DataGridView1.CurrentCell = r.Cells(0)
                               Next
                               ' Closing leaves HelpShow to return the text unchanged, while Enter
                               ' reaches HelpList.ProcessCmdKey and answers OK.
                               If sPick = "" Then frm.Close() Else SendKeys.Send("{ENTER}")
                           End Sub
        t.Start()
    End Sub

    ' Double-clicks the grid's first column on row, or on the column header where row is -1.
    Private Sub DoubleClick(ByVal grid As DataGridView, ByVal row As Integer)
        ' With row -1, the rectangle is the column header's. The cursor goes 5 pixels inside it
        ' before the grid's protected OnDoubleClick is raised through reflection.
        Dim cell As Drawing.Rectangle = grid.GetCellDisplayRectangle(0, row, False)
        Cursor.Position = grid.PointToScreen(New Drawing.Point(cell.X + 5, cell.Y + 5))
        GetType(DataGridView).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {EventArgs.Empty})
    End Sub

    ' Presses key in box as a user would, where SendKeys can't: Mono sends no function keys.
    Private Sub Press(ByVal box As TextBox, ByVal key As Keys)
        ' Raises the box's KeyDown handlers through the protected OnKeyDown.
        GetType(TextBox).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {New KeyEventArgs(key)})
    End Sub

    Private Function Report() As ShowCrystal
        ' Nothing where no report window is open; PrintReport relies on that.
        Return Application.OpenForms.OfType(Of ShowCrystal).FirstOrDefault()
    End Function

    Public Sub OpenWindow()
        ' Deleting the saved range and reading the globals again makes the window open on the
        ' default range.
        IO.File.Delete(sStartupPath & "\parameters\datefm.txt")
        IO.File.Delete(sStartupPath & "\parameters\dateto.txt")
        InitGlobals()
        Dim f As New OEViewSQT
        f.Show()
        Check(f.Text = "Sales Quotation List @ Test Trading Co. (TESTER) ", "title: " & f.Text)
        Check(f.datefm.Value = DateSerial(Year(Today), Month(Today), 1) And f.dateto.Value = Today, "default range")
        ' Two projects are loaded, and none is selected.
        Check(f.projdesc.Items.Count = 2 And f.projdesc.Text = "", "projects: " & f.projdesc.Items.Count & " " & f.projdesc.Text)
        Check(f.detail_summary.Text = "DETAIL" And f.all_open_close.Text = "ALL", "modes")
    End Sub

    Public Sub ListLines()
        Dim f As OEViewSQT = Listing()
        ' Preview and Print stay off until a Show finds rows.
        Check(Not f.cmdPrvw.Enabled And Not f.cmdPrnt.Enabled, "Preview before Show")
        ' Q003 is cancelled, Q004 of branch 2, Q005 of October.
        Check(Shown(f) = "Q001,Q001,Q002", "rows")
        Check(Val(f.tqty.Text) = 10 And Val(f.tamount.Text) = 619.5, "totals: " & f.tqty.Text & " " & f.tamount.Text)
        Check(f.cmdPrvw.Enabled And f.cmdPrnt.Enabled, "Preview and Print after rows")
        f.itemcdfm.Text = "NONE"
        ' An item code that matches nothing empties the grid, blanks the totals and turns Preview
        ' and Print off again.
        Check(Shown(f) = "", "no rows")
        Check(f.tqty.Text = "" And f.tamount.Text = "", "totals of no rows: " & f.tqty.Text & " " & f.tamount.Text)
        Check(Not f.cmdPrvw.Enabled And Not f.cmdPrnt.Enabled, "Preview and Print after no rows")
    End Sub

    Public Sub ListQuotations()
        Dim f As OEViewSQT = Listing("SUMMARY")
        Check(Shown(f) = "Q001,Q002", "rows")
        ' In SUMMARY mode, each quotation's lines are summed into one row: Q001 gives qty 8 and
        ' net 409.5.
        Check(f.DataGridView1.Rows(0).Cells("qty").Value = 8 And f.DataGridView1.Rows(0).Cells("netamnt").Value = 409.5, "sums of Q001")
        f.itemcdfm.Text = "ITM1"
        f.all_open_close.Text = "CLOSED"
        ' The filters apply together in SUMMARY mode too.
        Check(Shown(f) = "Q002", "summary filtered")
    End Sub

    Public Sub FilterList()
        Dim f As OEViewSQT = Listing()
        f.itemcdfm.Text = "ITM2"
        Check(Shown(f) = "Q001", "item")
        f.itemcdfm.Text = ""
        f.corrcode.Text = "C002"
        Check(Shown(f) = "Q002", "customer")
        f.corrcode.Text = ""
        f.refno.Text = "9000"
        Check(Shown(f) = "Q002", "P/O number")
        f.refno.Text = ""
        f.projdesc.Text = "North Tower"
        Check(Shown(f) = "Q001,Q001", "project")
        ' Index -1 clears the project, so it no longer filters.
        f.projdesc.SelectedIndex = -1
        f.all_open_close.Text = "OPEN"
        Check(Shown(f) = "Q001,Q001", "open")
        f.all_open_close.Text = "CLOSED"
        Check(Shown(f) = "Q002", "closed")
    End Sub

    Public Sub RememberRange()
        ' A Show keeps the November range; InitGlobals then resets the globals to this month.
        Shown(Listing())
        InitGlobals()
        Dim f As New OEViewSQT
        f.Show()
        ' The new window still opens on November, so the range comes from the kept parameters, not
        ' from the globals.
        Check(f.datefm.Value = #11/1/2026# And f.dateto.Value = #11/30/2026#, "range: " & f.datefm.Value & " " & f.dateto.Value)
    End Sub

    Public Sub PreviewReport()
        Dim f As OEViewSQT = Listing()
        Shown(f)
        f.cmdPrvw.PerformClick()
        Dim viewer = Report().CrystalReportViewer1
        Check(TypeOf viewer.ReportSource Is icprntsqtd, "detail report")
        Check(viewer.Text.StartsWith("Test Trading Co." & vbCrLf & "Sales Quotation List" & vbCrLf & "For the Period 01 Nov, 2026 - 30 Nov, 2026" & vbCrLf & "UserId: TESTER" & vbCrLf), "headings: " & viewer.Text)
        Check(viewer.Text.Contains("Q002"), "rows")
        Report().Dispose()
        ' The report follows the fetched rows and range, not the pickers as they are now.
        f.detail_summary.Text = "SUMMARY"
        Shown(f)
        f.detail_summary.Text = "DETAIL"
        ' The range is changed after the fetch; the report must still print November.
        f.dateto.Value = #12/31/2026#
        f.cmdPrvw.PerformClick()
        Check(TypeOf Report().CrystalReportViewer1.ReportSource Is icprntsqts, "summary report")
        Check(Report().CrystalReportViewer1.Text.Contains("01 Nov, 2026 - 30 Nov, 2026"), "fetched period")
    End Sub

    Public Sub PrintReport()
        Dim f As OEViewSQT = Listing("SUMMARY")
        Shown(f)
        Dim printed As New IO.StringWriter
        Dim stdout As IO.TextWriter = Console.Out
        Console.SetOut(printed)
        f.cmdPrnt.PerformClick()
        Console.SetOut(stdout)
        Check(printed.ToString.StartsWith("Test Trading Co." & vbCrLf) And printed.ToString.Contains("Q002"), "printed: " & printed.ToString)
        ' Print renders without opening the report window.
        Check(Report() Is Nothing, "no report window")
    End Sub

    Public Sub OpenSourceQuotation()
        Dim f As OEViewSQT = Listing()
        Shown(f)
        ' The header row (-1) must open nothing.
        DoubleClick(f.DataGridView1, -1)
        Check(Not Application.OpenForms.OfType(Of SourceDoc).Any(), "header opened a document")
        ' Row 2 is the third listed row, Q002; its title is the type and number, "SQT Q002".
        DoubleClick(f.DataGridView1, 2)
        Dim doc As SourceDoc = Application.OpenForms.OfType(Of SourceDoc).Single()
        Check(doc.Text = "SQT Q002", "title: " & doc.Text)
        Check(doc.lblHead.Text.Contains("C002 Beta Stores") And doc.lblHead.Text.Contains("SO-5"), "header: " & doc.lblHead.Text)
        Check(doc.DataGridView1.RowCount = 1 And doc.DataGridView1.Rows(0).Cells("netamnt").Value = 210, "lines")
    End Sub

    Public Sub LookUpItem()
        Dim f As OEViewSQT = Listing()
        Answer("ITM2")
        ' The item code is blank, so the search pattern is "%%" and every item is listed.
        f.h_itemcdfm.PerformClick()
        Check(f.itemcdfm.Text = "ITM2" And listed = "ITM1,ITM2", "picked: " & f.itemcdfm.Text & " of " & listed)
        f.itemcdfm.Text = "ITM"
        Answer("")
        ' F2 opens the same list; closing it keeps "ITM".
        Press(f.itemcdfm, Keys.F2)
        Check(f.itemcdfm.Text = "ITM", "cancelled: " & f.itemcdfm.Text)
    End Sub

    Public Sub LookUpCustomer()
        Dim f As OEViewSQT = Listing()
        Answer("C002")
        ' The customer list holds only accounts of branch 1, the session's branch.
        Press(f.corrcode, Keys.F2)
        Check(f.corrcode.Text = "C002" And listed = "C001,C002", "picked: " & f.corrcode.Text & " of " & listed)
    End Sub

    ''' <summary>
    ''' Async because the Enter keys are handled only inside the message loop.
    ''' </summary>
    Public Async Function EnterMovesOn() As Task
        Dim f As OEViewSQT = Listing()
        f.itemcdfm.Focus()
        Await SendAndWait("{ENTER}")
        ' Enter in a text box moves focus on to the next control.
        Check(f.ActiveControl Is f.datefm, "Enter in Item Code: " & f.ActiveControl.Name)
        Await SendAndWait("{ENTER}")
        Check(f.ActiveControl Is f.dateto, "Enter in a date picker: " & f.ActiveControl.Name)
        f.projdesc.Focus()
        Await SendAndWait("{ENTER}")
        Check(f.ActiveControl Is f.all_open_close, "Enter in Project: " & f.ActiveControl.Name)
    End Function

    Public Sub CloseWindow()
        Dim f As OEViewSQT = Listing()
        f.cmdExt.PerformClick()
        ' Exit closes the window and disposes of it.
        Check(f.IsDisposed, "window still open")
    End Sub
End Module

Imports System.Linq
Public Class ShowTests
    ''' <summary>
    ''' IT1: 100 in at 15, then 20 sold of which 5 despatched; IT2 sold out; IT3 in branch 10
    ''' only, with a CSL stored with a negative qtydsp; one cancelled row.
    ''' </summary>
    Private Shared Sub Stock()
        Masters()
        Tran(1, 1, "IT1", "PUR", #1/5/2026#, 100, 0, 15, 1)
        Tran(1, 2, "IT1", "SLS", #2/1/2026#, 20, 5, 15, -1)
        ' The cancelled purchase of 50 must never count, which is why IT1 stays at 80 or 95 rather
        ' than 130 or 145.
        Tran(1, 1, "IT1", "PUR", #2/2/2026#, 50, 0, 15, 1, iscancel:=1)
        Tran(1, 1, "IT2", "PUR", #1/5/2026#, 10, 0, 5, 1)
        Tran(1, 1, "IT2", "SLS", #2/1/2026#, 10, 10, 5, -1)
        Tran(10, 1, "IT3", "PUR", #1/5/2026#, 4, 0, 2.5D, 1)
        ' The CSL's qtydsp of -1 still lowers IT3 by 1 under the second stock method, which gives
        ' 3.
        Tran(10, 1, "IT3", "CSL", #2/1/2026#, 1, -1, 2.5D, -1)
    End Sub

    <Fact>
    Public Sub ShowUnderEachStockMethodListsBalancesRatesAndTotals()
        Stock()
        Using frm = Open()
            frm.cmdShowReport.PerformClick()
            ' Under the default method, IT1 is 100 in less 20 sold, which is 80 at rate 15. IT2
            ' nets to 0 and drops out, and IT3 sits in branch 10, which is not checked.
            Assert.Equal({"IT1 80 15 1200"}, Rows(frm))
            Assert.Equal(80, Val(frm.tbalqty.Text))
            Assert.Equal(1200, Val(frm.tbalamnt.Text))
            frm.RadioButton2.Checked = True
            frm.BranAll.PerformClick()
            frm.cmdShowReport.PerformClick()
            ' The second method deducts only the despatched qty. IT1 is 100 - 5 = 95, and 95 × 15
            ' = 1425. IT3 is 4 - 1 = 3, and 3 × 2.5 = 7.5.
            Assert.Equal({"IT1 95 15 1425", "IT3 3 2.5 7.5"}, Rows(frm))
            ' The total amount adds both rows: 1425 + 7.5 = 1432.5.
            Assert.Equal(1432.5, Val(frm.tbalamnt.Text))
        End Using
    End Sub

    <Fact>
    Public Sub ShowFiltersByItemBrandLocationAndDate()
        Stock()
        Using frm = Open()
            frm.BranAll.PerformClick()
            frm.itemcdfm.Text = "IT1"
            frm.cmdShowReport.PerformClick()
            Assert.Equal({"IT1 80 15 1200"}, Rows(frm))
            frm.itemcdfm.Text = ""
            frm.brandcdfm.Text = "B2"
            frm.cmdShowReport.PerformClick()
            ' All branches are still checked, so IT3 in branch 10 shows, and it is the only item
            ' of brand B2.
            Assert.Equal({"IT3 3 2.5 7.5"}, Rows(frm))
            frm.brandcdfm.Text = ""
            frm.localist.SetItemChecked(1, True)
            frm.cmdShowReport.PerformClick()
            ' With SHOP checked alone, only the sale is left, so the grid lists a negative
            ' balance: -20 × 15 = -300.
            Assert.Equal({"IT1 -20 15 -300"}, Rows(frm))
            frm.localist.SetItemChecked(1, False)
            frm.calcdate.Value = #1/31/2026#
            frm.cmdShowReport.PerformClick()
            ' When no location is checked, every location counts. Rows dated after 31 Jan drop
            ' out, so each item shows only its opening purchase.
            Assert.Equal({"IT1 100 15 1500", "IT2 10 5 50", "IT3 4 2.5 10"}, Rows(frm))
        End Using
    End Sub

    <Fact>
    Public Sub ShowRefusesNoBranchAndADateBeyondTheLimit()
        Stock()
        Using frm = Open(limitDays:=30)
            frm.BranchList.SetItemChecked(0, False)
            Assert.Equal("Invalid Branch Selection!", Modal(AddressOf frm.cmdShowReport.PerformClick))
            Assert.Equal(0, frm.DataGridView1.RowCount)
            frm.BranchList.SetItemChecked(0, True)
            frm.calcdate.Value = Today.AddDays(-40)
            ' A 30-day limit makes Today - 29 the earliest date allowed, so today counts as one of
            ' the days.
            Assert.Equal("Please dont use date beyond { " & Format(Today.AddDays(-29), "dd/MMM/yyyy") & " } ", Modal(AddressOf frm.cmdShowReport.PerformClick))
            Assert.Equal(0, frm.DataGridView1.RowCount)
            ' The refusal also moves the date to that earliest day, so the next click passes
            ' without a message.
            Assert.Equal(Today.AddDays(-29), frm.calcdate.Value.Date)
            Assert.Null(Modal(AddressOf frm.cmdShowReport.PerformClick))
            Assert.Equal(1, frm.DataGridView1.RowCount)
        End Using
    End Sub

    <Fact>
    Public Sub TheDateThatShowSavedComesBackOnTheNextLoad()
        Stock()
        Using frm = Open()
            frm.calcdate.Value = #1/31/2026#
            frm.cmdShowReport.PerformClick()
        End Using
        ' The global is reset first, so the restored date has to come from what Show stored and
        ' not from mcalcdate.
        mcalcdate = Today
        Using frm = Open()
            Assert.Equal(#1/31/2026#, frm.calcdate.Value.Date)
        End Using
    End Sub

    <Fact>
    Public Sub LookupsReturnThePickedCodeOrTheTypedOne()
        Stock()
        Using frm = Open()
            Modal(Sub() Raise(frm.itemcdfm, "OnKeyDown", New KeyEventArgs(Keys.F2)),
                  Sub(dlg)
                      Dim grid = CType(dlg, GridShow).DataGridView1
                      ' In the item list ordered by itemcode, row 1 is IT2.
                      grid.CurrentCell = grid.Rows(1).Cells(0)
                      ' Enter goes through ProcessCmdKey, which picks the current row and closes
                      ' the lookup.
                      dlg.GetType.GetMethod("ProcessCmdKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dlg, {New Message, Keys.Enter})
                  End Sub)
            Assert.Equal("IT2", frm.itemcdfm.Text)
            Modal(AddressOf frm.h_brandcdfm.PerformClick, Sub(dlg) Raise(CType(dlg, GridShow).DataGridView1, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 1)))
            Assert.Equal("B2", frm.brandcdfm.Text)
            ' When the lookup closes without a pick, HelpShow returns the typed value, so B2
            ' stays.
            Modal(AddressOf frm.h_brandcdfm.PerformClick)
            Assert.Equal("B2", frm.brandcdfm.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DoubleClickOpensTheItemLedgerWithTheRunningBalance()
        Stock()
        ' This later IT1 purchase in branch 10 must stay out of the ledger, because the ledger
        ' follows the checked branch 1.
        Tran(10, 1, "IT1", "PUR", #3/1/2026#, 7, 0, 15, 1)
        Dim ledger As String() = Nothing
        Using frm = Open()
            frm.cmdShowReport.PerformClick()
            Modal(Sub() Raise(frm.DataGridView1, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0)),
                  Sub(dlg) ledger = CType(dlg, GridShow).DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Format("{0} {1:0} {2:0} {3:0}", r.Cells("vochtype").Value, r.Cells("qty").Value, r.Cells("amount").Value, r.Cells("balqty").Value)).ToArray)
        End Using
        ' The cancelled row is left out. The running balance goes 100, then 100 - 20 = 80, and the
        ' sale's amount is -20 × 15 = -300.
        Assert.Equal({"PUR 100 1500 100", "SLS -20 -300 80"}, ledger)
    End Sub

    <Fact>
    Public Sub SelectButtonsCheckTheDefaultBranchAndAllOrNoLocations()
        Masters()
        Using frm = Open()
            frm.BranAll.PerformClick()
            frm.BranDefault.PerformClick()
            Assert.Equal({"1 - MAIN"}, frm.BranchList.CheckedItems.Cast(Of Object).Select(Function(x) x.ToString))
            sBranCode = 10
            ' BranDefault reads sBranCode at click time, so changing the global moves its choice
            ' to branch 10.
            frm.BranDefault.PerformClick()
            Assert.Equal({"10 - TENTH"}, frm.BranchList.CheckedItems.Cast(Of Object).Select(Function(x) x.ToString))
            frm.locaall.PerformClick()
            ' Only the two live locations are listed, so select all checks exactly 2.
            Assert.Equal(2, frm.localist.CheckedItems.Count)
            frm.locanone.PerformClick()
            Assert.Equal(0, frm.localist.CheckedItems.Count)
        End Using
    End Sub

    <Fact>
    Public Sub ExportSavesThePrintedReportWithTheTotalsUnderTheirColumns()
        Stock()
        Dim file = Folder & "/export.xls"
        IO.File.Delete(file)
        Dim totals As String() = Nothing
        Using frm = Open()
            Assert.Equal("No Data Exist to Export!", Modal(AddressOf frm.ExportToExcelToolStripMenuItem.PerformClick))
            frm.cmdShowReport.PerformClick()
            ' The save dialog is the first window that Export opens. SaveAs types the path into it
            ' and presses Save.
            Modal(AddressOf frm.ExportToExcelToolStripMenuItem.PerformClick, Sub(dlg) SaveAs(dlg, file))
            totals = {"", "", "", "Total : ", frm.tbalqty.Text, "", frm.tbalamnt.Text}
        End Using
        Dim html = IO.File.ReadAllText(file)
        Assert.Contains(">Widget<", html)
        ' The last table row holds the totals in seven cells: the label is in the fourth, and the
        ' qty and amount totals sit under their columns in the fifth and seventh.
        Dim cells = Text.RegularExpressions.Regex.Matches(html.Substring(html.LastIndexOf("<tr")), "<td[^>]*>([^<]*)</td>")
        Assert.Equal(totals, cells.Cast(Of Text.RegularExpressions.Match).Select(Function(m) m.Groups(1).Value))
    End Sub

    <Fact>
    Public Sub PrintOpensTheReportAndRefusesAnEmptyGrid()
        Stock()
        Using frm = Open()
            Assert.Equal("Data not exist for selected criteria", Modal(AddressOf frm.cmdPrnt.PerformClick))
            frm.cmdShowReport.PerformClick()
            Dim shown As Form = Nothing
            Modal(AddressOf frm.cmdPrnt.PerformClick, Sub(dlg) shown = dlg)
            ' Once the grid has rows, Print opens the HTML report viewer.
            Assert.IsType(Of ShowHTMLRpt)(shown)
        End Using
    End Sub
End Class

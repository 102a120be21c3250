' Shows, for each item, the stock balance and its cost value as on a chosen date, filtered by the
' checked branches and locations and optionally by one item code and one brand. Load fills the
' branch and location check lists and restores the last date used from a parameters file. Show
' Report saves that date and checks it against a day limit. It then builds a grouped SQL query
' over the year-tagged transaction tables, binds the result to the grid and fills the rate column
' row by row. Print and Excel export both render the grid and the two total boxes through one HTML
' builder, so they reflect the last report shown. Double-clicking a row opens that item's ledger
' through ShowSource.
Imports MySql.Data.MySqlClient
Public Class ICViewSmry
    Dim misErrors As VariantType
    ''' <summary>
    ''' mQuery is rebuilt from an empty start by each load and each report, so no SQL text carries
    ''' over between them.
    ''' </summary>
    Dim mQuery, mErrMessage As String
    ''' <summary>
    ''' Each flag is set at load from one character of sAccess, where "1" grants the right; the
    ''' print flag drives the Print button.
    ''' </summary>
    Dim AlowAdd, AlowEdt, AlowDel, AlowPrnt As Boolean
    ''' <summary>
    ''' Holds the result of the last Show Report; the grid is bound to its DefaultView and the
    ''' totals are computed from it.
    ''' </summary>
    Dim dtTable As System.Data.DataTable
    Dim AlowExport, AlowEmail As Boolean
    ''' <summary>
    ''' Turns Enter into Tab for text boxes, combo boxes and date pickers, so entry moves from field
    ''' to field; other controls and keys get the default handling. The key is read from WParam,
    ''' which holds the bare key code, so Shift+Enter is handled like Enter. The match is on the
    ''' exact type name, so a control derived from these types keeps its normal Enter behaviour.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Dim keyCode As Keys = CType(msg.WParam.ToInt32, Keys)
        Select Case keyCode
            Case Keys.Enter
                Dim cntlName As String = Me.ActiveControl.GetType.Name.Trim.ToUpper
                If cntlName = "TextBox".ToUpper Then
                    ' Returning True marks the key as handled, so the Enter is not processed any
                    ' further.
                    SendKeys.Send("{tab}")
                    Return True
                ElseIf cntlName = "ComboBox".ToUpper Then
                    SendKeys.Send("{tab}")
                    Return True
                ElseIf cntlName = "DateTimePicker".ToUpper Then
                    SendKeys.Send("{tab}")
                    Return True
                Else
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End If
            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select
    End Function

    Private Sub ICViewSmry_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim tmpFileVersion As String
        Dim tmpAssemblyName As String
        Dim tmpFileInfo As Object
        Dim ctrlindx, ctrlCount As Integer
        Dim dtX As DataTable

        tmpFileVersion = ""
        ' The release shown in the title is read from this component's own .dll under
        ' sComponentPath; if that file is absent, the title ends with an empty release.
        tmpAssemblyName = Me.GetType.Assembly.GetName.Name
        tmpAssemblyName = tmpAssemblyName + ".dll"
        If System.IO.File.Exists(sComponentPath & "\" & tmpAssemblyName) = True Then
            tmpFileInfo = FileVersionInfo.GetVersionInfo(sComponentPath & "\" & tmpAssemblyName)
            tmpFileVersion = tmpFileInfo.FileVersion.ToString
        End If
        Me.Text = sMenudesc & " @ " & sCompName & " (" & sUserId & ") Rel. " & tmpFileVersion
        ' Each right is one character of sAccess: positions 1 to 4 are add, edit, delete and
        ' print, 6 is export and 7 is email. Mid past the end of the string returns an empty
        ' string, so a short sAccess leaves the later rights False.
        AlowAdd = (Mid(sAccess, 1, 1) = "1")
        AlowEdt = (Mid(sAccess, 2, 1) = "1")
        AlowDel = (Mid(sAccess, 3, 1) = "1")
        AlowPrnt = (Mid(sAccess, 4, 1) = "1")
        AlowExport = (Mid(sAccess, 6, 1) = "1")
        AlowEmail = (Mid(sAccess, 7, 1) = "1")

        cmdPrnt.Visible = AlowPrnt
        cmdPrnt.Enabled = AlowPrnt

        ' The last date used is kept in parameters\calcdate.txt; if the file is missing or
        ' unreadable, mcalcdate stays as it was.
        On Error Resume Next
        If System.IO.File.Exists(sStartupPath & "\parameters\calcdate.txt") = True Then
            mcalcdate = System.IO.File.ReadAllText(sStartupPath & "\parameters\calcdate.txt")
        End If
        On Error GoTo 0
        calcdate.Value = mcalcdate
        BranchList.Enabled = True
        ' The list is cleared first, so each item's index equals its row index in dtbranches,
        ' which SetItemCheckState relies on.
        BranchList.Items.Clear()
        dtX = dtbranches
        For ctrlindx = 0 To dtX.Rows.Count - 1
            BranchList.Items.Add(dtX.Rows(ctrlindx)("brancode") & " - " & dtX.Rows(ctrlindx)("brandesc"))
            ' Only the user's current branch starts checked, so by default the report covers that
            ' branch alone.
            If dtX.Rows(ctrlindx)("brancode") = sBranCode Then
                BranchList.SetItemCheckState(ctrlindx, CheckState.Checked)
            End If
        Next
        ' With a single branch the branch controls are hidden, but the list is still filled and
        ' its branch checked, so the report's branch filter still gets a value.
        BranchList.Visible = (snoofbranches > 1)
        BranAll.Visible = (snoofbranches > 1)
        BranDefault.Visible = (snoofbranches > 1)

        localist.Enabled = True
        localist.Items.Clear()
        ' Cancelled locations (iscancel above zero) are left out. No location starts checked, and
        ' an empty location selection means the report applies no location filter.
        mQuery = "select locacode,locadesc from icloca where isnull(iscancel,0)<=0 order by locacode "
        dtX = getdata(dsnCompType, dsnCompStr, mQuery)
        For ctrlCount = 0 To dtX.Rows.Count - 1
            localist.Items.Add(dtX.Rows(ctrlCount)("locacode") & " - " & dtX.Rows(ctrlCount)("locadesc"))
        Next
    End Sub
    Private Sub h_itemcdfm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles h_itemcdfm.Click
        ' The lookup's result replaces the field text; pressing F2 in the field opens the same
        ' lookup.
        itemcdfm.Text = HelpShow("itemcode", Me.Name, itemcdfm.Text, "itemcode", sBranCode, "")
        itemcdfm.Focus()
    End Sub
    Private Sub itemcdfm_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles itemcdfm.KeyDown
        If e.KeyCode = Keys.F2 Then
            itemcdfm.Text = HelpShow("itemcode", Me.Name, itemcdfm.Text, "itemcode", sBranCode, "")
            itemcdfm.Focus()
        End If
    End Sub
    Private Sub h_brandcdfm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles h_brandcdfm.Click
        brandcdfm.Text = HelpShow("itembrand", Me.Name, brandcdfm.Text, "brandcode", sBranCode, "")
        brandcdfm.Focus()
    End Sub
    Private Sub brandcdfm_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles brandcdfm.KeyDown
        If e.KeyCode = Keys.F2 Then
            brandcdfm.Text = HelpShow("itembrand", Me.Name, brandcdfm.Text, "brandcode", sBranCode, "")
            brandcdfm.Focus()
        End If
    End Sub
    Private Sub cmdShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShowReport.Click
        Dim mlocalist As String
        Dim checkeditem As Object
        Dim arrbranchitems() As String
        Dim arrbranch As String
        Dim arrlocaitems() As String
        Dim arrloca As String
        Dim branchinstance As String
        Dim locainstance As String
        Dim dtrow As DataRow
        Dim diffdays As Integer = 0

        ' The picked date is saved before the day-limit check, so even a date the limit rejects is
        ' restored at the next load.
        mcalcdate = calcdate.Value
        On Error Resume Next
        System.IO.File.WriteAllText(sStartupPath & "\parameters\calcdate.txt", Format(mcalcdate, sDtQuery))
        On Error GoTo 0
        If sReportLimitDays <> 0 Then
            ' diffdays counts the days from the picked date to today, both ends included. For
            ' example, with a limit of 30 and a date 40 days back, diffdays is 41, so the date
            ' moves to today minus 29 days and the user must press Show Report again. A future
            ' date gives a negative count and passes.
            diffdays = DateDiff(DateInterval.Day, mcalcdate, Now())
            diffdays = diffdays + 1
            If diffdays > sReportLimitDays Then
                mcalcdate = Now.AddDays((sReportLimitDays - 1) * -1)
                MsgBox("Please dont use date beyond { " & Format(mcalcdate, sDTDefaultFMT) & " } ")
                calcdate.Value = mcalcdate
                Exit Sub
            End If
        End If
        ' sbranlist is rebuilt here as a comma list of the checked branch codes.
        sbranlist = ""
        For Each checkeditem In BranchList.CheckedItems
            If Len(Trim(sbranlist)) <> 0 Then
                sbranlist = sbranlist & ","
            End If
            ' Each entry reads "code - description"; splitting on "-" and keeping only the first
            ' piece takes the code. For example, "01 - MAIN" adds "01 ". The codes go into the SQL
            ' without quotes, so they act as numbers there.
            branchinstance = UCase(checkeditem.ToString)
            arrbranchitems = branchinstance.Split(New String() {"-"}, _
            StringSplitOptions.RemoveEmptyEntries)
            For Each arrbranch In arrbranchitems
                sbranlist = sbranlist & arrbranch
                Exit For
            Next
        Next
        ' At least one branch must be checked before a report runs.
        If Len(Trim(sbranlist)) <= 0 Then
            MsgBox("Invalid Branch Selection!")
            Exit Sub
        End If
        mlocalist = ""
        For Each checkeditem In localist.CheckedItems
            If Len(Trim(mlocalist)) <> 0 Then
                mlocalist = mlocalist & ","
            End If
            ' Built the same way as the branch list; an empty result leaves the report without a
            ' location filter.
            locainstance = UCase(checkeditem.ToString)
            arrlocaitems = locainstance.Split(New String() {"-"}, _
            StringSplitOptions.RemoveEmptyEntries)
            For Each arrloca In arrlocaitems
                mlocalist = mlocalist & arrloca
                Exit For
            Next
        Next

        misErrors = 0
        If misErrors > 0 Then
            Exit Sub
        End If

        ' The query sums every stock transaction up to the date, per item, giving the balance
        ' quantity and its cost value.
        Me.Cursor = Cursors.WaitCursor
        mQuery = "select a.itemcode,"
        mQuery = mQuery & "c.itemdesc,"
        mQuery = mQuery & "e.branddesc,"
        mQuery = mQuery & "c.pkngunit,"
        ' The item's branch when all its rows share one, else 0 (all branches), for the ledger.
        mQuery = mQuery & "case when min(a.brancode)=max(a.brancode) then min(a.brancode) else 0 end as brancode,"
        ' RadioButton1 sums the signed qty of every row. The other mode uses qtydsp in place of
        ' qty for SLS and CSL vouchers. drcrsign gives each row its sign; for example, a receipt
        ' of 10 with sign 1 and an issue of 4 with sign -1 give 6.
        If RadioButton1.Checked = True Then
            mQuery = mQuery & "sum(abs(isnull(a.qty,0))*isnull(a.drcrsign,0)) as qty,"
        Else
            mQuery = mQuery & "sum((case a.vochtype when 'SLS' then abs(a.qtydsp) "
            mQuery = mQuery & "when 'CSL' then abs(a.qtydsp) else abs(isnull(a.qty,0)) end)*a.drcrsign) as qty,"
        End If
        ' Placeholder column, so the result table has a rate field that is filled per row after
        ' loading.
        mQuery = mQuery & "0.0000 as rate,"
        If RadioButton1.Checked = True Then
            mQuery = mQuery & "sum(abs(isnull(a.costamnt,0))*isnull(a.drcrsign,0)) as amount "
        Else
            ' In this mode, SLS and CSL rows are valued at qtydsp times costrate instead of
            ' costamnt, matching the quantity chosen above.
            mQuery = mQuery & "sum((case a.vochtype when 'SLS' then abs(a.qtydsp)*a.costrate "
            mQuery = mQuery & "when 'CSL' then abs(a.qtydsp)*a.costrate else abs(isnull(a.costamnt,0)) end)*isnull(a.drcrsign,0)) as amount "
        End If
        ' sYearTag picks the year's set of tables; the brand table carries no tag.
        mQuery = mQuery & "from ictran" & sYearTag & " a "
        mQuery = mQuery & "left join icloca" & sYearTag & " b on b.brancode=a.brancode and b.locacode=a.locacode "
        mQuery = mQuery & "left join icitems" & sYearTag & " c on c.itemcode=a.itemcode "
        mQuery = mQuery & "left join icitemctrl" & sYearTag & " d on d.ctrlcode=c.ctrlcode "
        mQuery = mQuery & "left join icitembrands e on e.brandcode=c.brandcode "
        ' Only rows that are not cancelled and are flagged as stock transactions count.
        mQuery = mQuery & "where (a.iscancel is null or a.iscancel<=0) and a.stcktran>=1 "
        If Len(Trim(itemcdfm.Text)) > 0 Then
            ' A between with the same value at both ends acts as an exact match; single quotes are
            ' doubled so the text stays inside the SQL string.
            mQuery = mQuery & "and (a.itemcode between '" & Replace(Trim(itemcdfm.Text), "'", "''") & "' and '" & Replace(Trim(itemcdfm.Text), "'", "''") & "') "
        End If
        If Len(Trim(brandcdfm.Text)) <> 0 Then
            mQuery = mQuery & "and (c.brandcode between '" & Replace(brandcdfm.Text, "'", "''") & "' and '" & Replace(brandcdfm.Text, "'", "''") & "') "
        End If
        ' Every transaction up to and including the date counts, which makes the figures balances
        ' as on that date.
        mQuery = mQuery & "and a.vochdate<='" & Format(mcalcdate, sDtQuery) & "' "
        If Len(Trim(sbranlist)) > 0 Then
            mQuery = mQuery & "and a.brancode in(" & sbranlist & ") "
        End If
        If Len(Trim(mlocalist)) > 0 Then
            mQuery = mQuery & "and a.locacode in(" & mlocalist & ") "
        End If
        ' brancode is not grouped, so an item's rows from all checked branches merge into one
        ' line.
        mQuery = mQuery & "group by a.itemcode,c.itemdesc,e.branddesc,c.pkngunit "
        If RadioButton1.Checked = True Then
            ' Items whose balance quantity nets to zero are dropped. This expression matches the
            ' selected qty, so every kept row has a non-zero qty for the rate step below.
            mQuery = mQuery & "having sum(abs(isnull(a.qty,0))*a.drcrsign)<>0 "
        Else
            mQuery = mQuery & "having sum((case a.vochtype when 'SLS' then abs(a.qtydsp) "
            mQuery = mQuery & "when 'CSL' then abs(a.qtydsp) else abs(isnull(a.qty,0)) end)*a.drcrsign)<>0 "
        End If
        mQuery = mQuery & "order by a.itemcode "

        dtTable = getdata(dsnCompType, dsnCompStr, mQuery)

        For Each dtrow In dtTable.Rows
            ' calcDiv is given amount and qty for each row; with amount 600 and qty 6, a plain
            ' division gives 100.
            dtrow.Item("rate") = calcDiv(Val(dtrow.Item("amount")), Val(dtrow.Item("qty")))
        Next
        ' AcceptChanges records the filled rates as the rows' original values, so the table shows
        ' no pending changes.
        dtTable.AcceptChanges()
        DataGridView1.DataSource = dtTable.DefaultView
        With DataGridView1
            .ReadOnly = True
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeColumns = True
            .ColumnHeadersVisible = True
            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
            .SelectionMode = DataGridViewSelectionMode.CellSelect
            .MultiSelect = True
        End With
        With DataGridView1
            ' brancode stays in the grid, hidden, because the double-click handler reads it;
            ' hidden columns are also left out of the HTML report.
            .Columns("brancode").Visible = False
            .Columns("itemcode").Width = 100
            .Columns("itemdesc").Width = 300
            .Columns("branddesc").Width = 100
            .Columns("itemcode").HeaderText = "ItemCode"
            .Columns("itemdesc").HeaderText = "Item Description"
            .Columns("branddesc").HeaderText = "Brand"
            .Columns("qty").Width = 80
            .Columns("rate").Width = 80
            .Columns("amount").Width = 80
            .Columns("qty").HeaderText = "Bal-Qty"
            .Columns("rate").HeaderText = "@Rate"
            .Columns("amount").HeaderText = "Valuation"

        End With
        On Error Resume Next
        ' Compute sums the table's qty and amount columns. If a sum cannot be assigned, for
        ' example a sum over no rows, the error is skipped and the box keeps its earlier text.
        tbalqty.Text = dtTable.Compute("sum(qty)", "")
        tbalamnt.Text = dtTable.Compute("sum(amount)", "")
        On Error GoTo 0

        Me.Cursor = Cursors.Default
        ' Print is enabled only when the report returned rows.
        If DataGridView1.RowCount > 0 Then
            cmdPrnt.Enabled = True
        Else
            cmdPrnt.Enabled = False
        End If
    End Sub

    Private Sub cmdPrvw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RefrPrnt(1)
    End Sub
    Private Sub cmdPrnt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrnt.Click
        RefrPrnt(2)
    End Sub
    ''' <summary>
    ''' Builds the HTML report from the grid and the total boxes and shows it modally in
    ''' ShowHTMLRpt; Print and Preview both come here.
    ''' </summary>
    Private Sub RefrPrnt(ByVal destout As Integer)
        Dim stbl As String
        Dim dshow As ShowHTMLRpt
        misErrors = 0
        If misErrors > 0 Then
            Exit Sub
        End If
        ' An empty grid only shows a message, and no dialog opens.
        If DataGridView1.Rows.Count <= 0 Then
            Me.Cursor = Cursors.Default
            MsgBox("Data not exist for selected criteria")
        Else
            Me.Cursor = Cursors.Default
            stbl = ConvertToHtmlFile()
            Me.Cursor = Cursors.Default

            dshow = New ShowHTMLRpt

            With dshow
                .WebBrowser1.DocumentText = stbl
                .ShowDialog()
            End With
        End If
    End Sub

    Private Sub ICViewSmry_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExt.Click
        Me.Close()
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
    End Sub

    ''' <summary>
    ''' Opens the ledger view for the double-clicked item; header clicks have row index -1 and are
    ''' ignored.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If DataGridView1.RowCount <= 0 Then
            Exit Sub
        End If
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        Dim ebrancode As Integer = 0
        Dim ekey As String = ""
        ' Errors reading the cells are skipped, leaving brancode 0 and an empty key, and an empty
        ' key opens nothing. The query returns brancode 0 when the item spans several branches.
        On Error Resume Next
        With DataGridView1
            ebrancode = .Rows(e.RowIndex).Cells("brancode").Value
            ekey = .Rows(e.RowIndex).Cells("itemcode").Value
        End With
        On Error GoTo 0
        If Len(Trim(ekey)) > 0 Then
            Call ShowSource("ICVIEWLDGR", ekey, ebrancode)
        End If
    End Sub
    Private Sub ExportToExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToExcelToolStripMenuItem.Click
        If DataGridView1.Rows.Count <= 0 Then
            MsgBox("No Data Exist to Export!")
            Exit Sub
        End If
        ' The report that Print shows is saved as an HTML table, which Excel opens as a sheet.
        Dim dsave As New SaveFileDialog
        dsave.Filter = "Excel (*.xls)|*.xls"
        If dsave.ShowDialog() = DialogResult.OK Then
            ' Uses the same builder as Print, so the file also holds the totals row.
            System.IO.File.WriteAllText(dsave.FileName, ConvertToHtmlFile())
        End If
    End Sub
    Private Sub ExitToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem2.Click
        Me.Close()
    End Sub
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks every branch; ClearSelected only removes the highlight and leaves the check marks
    ''' alone.
    ''' </summary>
    Private Sub BranAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BranAll.Click
        Dim ctrlindx As Integer
        BranchList.ClearSelected()
        For ctrlindx = 0 To BranchList.Items.Count - 1
            BranchList.SetItemCheckState(ctrlindx, CheckState.Checked)
        Next
    End Sub

    ''' <summary>
    ''' Restores the load-time choice: only the entry whose code matches sBranCode stays checked,
    ''' and all others are unchecked.
    ''' </summary>
    Private Sub BranDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BranDefault.Click
        Dim ctrlindx As Integer
        BranchList.ClearSelected()
        For ctrlindx = 0 To BranchList.Items.Count - 1
            BranchList.SelectedItem = ctrlindx
            ' The code before " - " of each entry is compared with sBranCode as a number, as on
            ' load. For example, "01 - MAIN" yields 1.
            If Val(Split(BranchList.Items(ctrlindx).ToString, " - ")(0)) = sBranCode Then
                BranchList.SetItemCheckState(ctrlindx, CheckState.Checked)
            Else
                BranchList.SetItemCheckState(ctrlindx, CheckState.Unchecked)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shared by the All and None location buttons; the sender decides whether every entry is
    ''' checked or unchecked.
    ''' </summary>
    Private Sub locaall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles locaall.Click, locanone.Click
        Dim ctrlindx As Integer
        localist.ClearSelected()
        For ctrlindx = 0 To localist.Items.Count - 1
            localist.SetItemCheckState(ctrlindx, IIf(sender Is locaall, CheckState.Checked, CheckState.Unchecked))
        Next
    End Sub

    Private Sub DataGridView1_CellContentClick_1(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub cmdXLS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If DataGridView1.Rows.Count <= 0 Then
            MsgBox("No Data Exist to Export!")
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Renders the grid as an HTML page headed with scompnameprint and the date picker's value,
    ''' with one table row per grid row plus a totals row.
    ''' </summary>
    Private Function ConvertToHtmlFile() As String
        Dim objBuilder As New System.Text.StringBuilder
        objBuilder.Append("<html xmlns='http://www.w3.org/1999/xhtml'>")
        objBuilder.Append("<head>")
        objBuilder.Append("<title>")
        objBuilder.Append("</title>")
        objBuilder.Append("<style>")
        objBuilder.Append("p.ex1 {")
        objBuilder.Append("padding-bottom: 25px;")
        objBuilder.Append("}")
        objBuilder.Append("</style>")
        objBuilder.Append("</head>")
        objBuilder.Append("<body>")
        objBuilder.Append("<br />")
        objBuilder.Append("<center><h1>" & scompnameprint & "</center></h1>")
        objBuilder.Append("<center><h3>Inventory Valuation Summary</center></h3>")
        objBuilder.Append("<center><h3>As On Dated : " & Format(calcdate.Value, sDTDefaultFMT) & "</center></h3>")
        objBuilder.Append("<br />")
        objBuilder.Append("<p class='ex1'>")
        objBuilder.Append("<table width='100%' align='center' border='1px' cellpadding='5' cellspacing='0' ")
        objBuilder.Append("style='border: solid 1px blue; font-size: x-small;'>")
        objBuilder.Append("<tr align='center' valign='top'>")
        ' Only visible columns get a header cell, which keeps the hidden brancode out; the same
        ' test below keeps the data cells in line with the headers.
        For ctrlcol = 0 To DataGridView1.Columns.Count - 1
            If DataGridView1.Columns(ctrlcol).Visible = True Then
                objBuilder.Append("<td align='center' valign='top' style='border: solid 1px blue;'>")
                objBuilder.Append(DataGridView1.Columns(ctrlcol).HeaderText)
                objBuilder.Append("</td>")
            End If
        Next
        objBuilder.Append("</tr>")
        For ctrlrow = 0 To DataGridView1.Rows.Count - 1
            objBuilder.Append("<tr align='left' valign='top'>")
            For ctrlcol = 0 To DataGridView1.Columns.Count - 1
                If DataGridView1.Columns(ctrlcol).Visible = True Then
                    ' A cell is right-aligned only when its column's default style is MiddleRight;
                    ' all other columns are left-aligned.
                    If DataGridView1.Columns(ctrlcol).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight Then
                        objBuilder.Append("<td align='right' valign='top' style='border: solid 1px blue;'>")
                        ' Null or blank values become &nbsp so the empty cell keeps its border;
                        ' other values are appended as they stand.
                        If IsDBNull(DataGridView1.Rows(ctrlrow).Cells(ctrlcol).Value) Then
                            objBuilder.Append("&nbsp")
                        Else
                            If Len(Trim(DataGridView1.Rows(ctrlrow).Cells(ctrlcol).Value)) <= 0 Then
                                objBuilder.Append("&nbsp")
                            Else
                                objBuilder.Append(DataGridView1.Rows(ctrlrow).Cells(ctrlcol).Value)
                            End If
                        End If
                        objBuilder.Append("</td>")
                    Else
                        objBuilder.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")
                        If IsDBNull(DataGridView1.Rows(ctrlrow).Cells(ctrlcol).Value) Then
                            objBuilder.Append("&nbsp")
                        Else
                            If Len(Trim(DataGridView1.Rows(ctrlrow).Cells(ctrlcol).Value)) <= 0 Then
                                objBuilder.Append("&nbsp")
                            Else
                                objBuilder.Append(DataGridView1.Rows(ctrlrow).Cells(ctrlcol).Value)
                            End If
                        End If
                        objBuilder.Append("</td>")
                    End If
                End If


            Next
            objBuilder.Append("</tr>")
        Next
        ' The totals row has seven fixed cells, matching the visible columns itemcode, itemdesc,
        ' branddesc, pkngunit, qty, rate and amount. "Total :" sits under pkngunit, the quantity
        ' total under qty, a blank under rate and the value total under amount, so a change to the
        ' column set needs this row changed too.
        objBuilder.Append("<tr align='center' valign='top'>")
        objBuilder.Append("<td align='right' valign='top' style='border: solid 1px blue;'>")
        objBuilder.Append("</td>")
        objBuilder.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")
        objBuilder.Append("</td>")
        objBuilder.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")
        objBuilder.Append("</td>")
        objBuilder.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")
        objBuilder.Append("Total : ")
        objBuilder.Append("</td>")

        objBuilder.Append("<td align='center' valign='top' style='border: solid 1px black;'>")
        ' The totals are taken from the text boxes filled by Show Report, not recomputed here.
        objBuilder.Append(tbalqty.Text)
        objBuilder.Append("</td>")
        objBuilder.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")
        objBuilder.Append("</td>")
        objBuilder.Append("<td align='right' valign='top' style='border: solid 1px black;'>")
        objBuilder.Append(tbalamnt.Text)
        objBuilder.Append("</td>")
        objBuilder.Append("</tr>")
        objBuilder.Append("</table>")
        objBuilder.Append("</p>")
        objBuilder.Append("</body>")
        objBuilder.Append("</html>")
        Return objBuilder.ToString
    End Function
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit

    End Sub
End Class

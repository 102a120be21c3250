Imports System.Collections.Specialized
Imports System.Linq
Imports System.Reflection
Imports MySql.Data.MySqlClient
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Opens the screen as the start joins it, on master rows each test inserts afresh, and
''' answers the modal windows that a click opens.
''' </summary>
Public Module Screen
    Public Const Dsn As String = "Server=127.0.0.1;Port=3306;Database=icviewsmry_test;Uid=icview;Pwd=icview;SslMode=None"
    Public ReadOnly Folder As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c, "\"c)

    Public Sub Exec(ByVal sql As String, ByVal ParamArray values() As Object)
        Using cn As New MySqlConnection(Dsn), cmd As New MySqlCommand(sql, cn)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>One stock movement: stock in has drcrsign 1, stock out -1.</summary>
    Public Sub Tran(ByVal bran As Integer, ByVal loca As Integer, ByVal item As String, ByVal vochtype As String, ByVal vochdate As Date, ByVal qty As Decimal, ByVal qtydsp As Decimal, ByVal costrate As Decimal, ByVal drcrsign As Integer, Optional ByVal iscancel As Integer = 0)
        Exec("insert into ictran (brancode,locacode,itemcode,vochtype,vochdate,qty,qtydsp,costrate,costamnt,drcrsign,iscancel,stcktran) values (@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,1)",
             bran, loca, item, vochtype, vochdate, qty, qtydsp, costrate, qty * costrate, drcrsign, iscancel)
    End Sub

    ''' <summary>Branches 1 and 10 (default 1), locations 1, 2 and a cancelled 3, items IT1, IT2 of brand B1 and IT3 of B2.</summary>
    Public Sub Masters()
        For Each tbl In {"ictran", "icitems", "icitembrands", "icloca", "branch"}
            Exec("delete from " & tbl)
        Next
        Exec("insert into branch values (1,'MAIN'),(10,'TENTH')")
        Exec("insert into icloca values (1,1,'STORE',0),(1,2,'SHOP',0),(1,3,'OLD',1)")
        Exec("insert into icitembrands values ('B1','Acme'),('B2','Zenith')")
        Exec("insert into icitems values ('IT1','Widget','B1','PCS',null),('IT2','Gadget','B1','PCS',null),('IT3','Gizmo','B2','BOX',null)")
        IO.Directory.CreateDirectory(Folder & "/parameters")
        IO.File.Delete(Folder & "/parameters/calcdate.txt")
        mcalcdate = Today
    End Sub

    ''' <summary>Sets the session through the start and shows the screen.</summary>
    Public Function Open(Optional ByVal access As String = "1111111", Optional ByVal limitDays As Integer = 0) As ICVIEWSMRY.ICViewSmry
        Dim cfg As New NameValueCollection From {
            {"MenuDesc", "Valuation"}, {"CompName", "Demo"}, {"CompNamePrint", "DEMO"}, {"UserId", "tester"},
            {"Access", access}, {"BranCode", "1"}, {"DsnCompType", "MYSQL"}, {"DsnCompStr", Dsn},
            {"ReportLimitDays", limitDays.ToString}}
        ICSHELL.Startup.LoadSession(cfg, Folder)
        Dim frm As New ICVIEWSMRY.ICViewSmry
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    ''' <summary>
    ''' Runs click; the first window it opens is handed to answer, then closed. Returns that
    ''' window's message (a message box) or title, or Nothing when no window opened.
    ''' </summary>
    Public Function Modal(ByVal click As Action, Optional ByVal answer As Action(Of Form) = Nothing) As String
        Dim seen As String = Nothing
        Dim before = Application.OpenForms.Cast(Of Form).ToList
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 Dim dlg = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) Not before.Contains(f))
                                 If dlg Is Nothing Then Exit Sub
                                 tmr.Stop()
                                 Dim msg = dlg.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                 seen = If(msg Is Nothing, dlg.Text, msg.GetValue(dlg))
                                 If answer IsNot Nothing Then answer(dlg)
                                 If Not dlg.IsDisposed Then dlg.Close()
                             End Sub
        tmr.Start()
        click()
        tmr.Dispose()
        Return seen
    End Function

    ''' <summary>Types a full path into a save dialog and presses its Save button.</summary>
    Public Sub SaveAs(ByVal dlg As Form, ByVal file As String)
        Dim fd = Field(dlg, "owner")
        CType(Field(fd, "fileNameComboBox"), ComboBox).Text = file
        CType(Field(fd, "openSaveButton"), Button).PerformClick()
    End Sub

    Private Function Field(ByVal target As Object, ByVal name As String) As Object
        Dim t = target.GetType
        Do While t.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance) Is Nothing
            t = t.BaseType
        Loop
        Return t.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(target)
    End Function

    ''' <summary>Raises a protected On... event method, as the control does on a key or mouse.</summary>
    Public Sub Raise(ByVal target As Object, ByVal method As String, ByVal args As EventArgs)
        target.GetType.GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {args.GetType}, Nothing).Invoke(target, {args})
    End Sub

    ''' <summary>The grid's rows as "itemcode qty rate amount".</summary>
    Public Function Rows(ByVal frm As ICVIEWSMRY.ICViewSmry) As String()
        Return frm.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Format("{0} {1:0.##} {2:0.##} {3:0.##}", r.Cells("itemcode").Value, r.Cells("qty").Value, r.Cells("rate").Value, r.Cells("amount").Value)).ToArray
    End Function
End Module

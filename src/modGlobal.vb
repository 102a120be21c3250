Imports MySql.Data.MySqlClient
''' <summary>
''' The ERP's shared module: the session globals that the start sets, data access and the
''' lookup and ledger windows that the screens open.
''' </summary>
Public Module modGlobal
    Public sComponentPath, sStartupPath As String
    Public sMenudesc, sCompName, scompnameprint, sUserId, sAccess As String
    Public sBranCode As Integer
    Public dtbranches As DataTable
    Public snoofbranches As Integer
    Public dsnCompType As String
    Public dsnCompStr As String
    Public sYearTag As String
    Public sReportLimitDays As Integer
    Public sDtQuery As String = "yyyy-MM-dd"
    Public sDTDefaultFMT As String = "dd/MMM/yyyy"
    Public mcalcdate As Date = Today
    Public sbranlist As String

    ''' <summary>
    ''' Runs a query and returns its rows. For MYSQL, SQL Server's two-argument isnull( is
    ''' run as ifnull(, so the screens' SQL stays as it is.
    ''' </summary>
    Public Function getdata(ByVal dsnType As String, ByVal dsnStr As String, ByVal query As String, ByVal ParamArray params() As MySqlParameter) As DataTable
        Dim dtX As New DataTable
        If UCase(dsnType) = "MYSQL" Then
            query = Replace(query, "isnull(", "ifnull(", , , CompareMethod.Text)
        End If
        Using cn As New MySqlConnection(dsnStr), da As New MySqlDataAdapter(query, cn)
            da.SelectCommand.Parameters.AddRange(params)
            da.Fill(dtX)
        End Using
        Return dtX
    End Function

    ''' <summary>a / b, and 0 where b is 0.</summary>
    Public Function calcDiv(ByVal a As Double, ByVal b As Double) As Double
        If b = 0 Then
            Return 0
        End If
        Return a / b
    End Function

    ''' <summary>
    ''' The lookup behind F2 and the ">" buttons. Returns the picked row's field, or value
    ''' unchanged when the list is closed without a pick.
    ''' </summary>
    Public Function HelpShow(ByVal name As String, ByVal formname As String, ByVal value As String, ByVal field As String, ByVal branch As Integer, ByVal filter As String) As String
        Dim mQuery As String
        Select Case LCase(name)
            Case "itemcode"
                mQuery = "select itemcode,itemdesc from icitems" & sYearTag & " order by itemcode"
            Case "itembrand"
                mQuery = "select brandcode,branddesc from icitembrands order by brandcode"
            Case Else
                Return value
        End Select
        Using dshow As New GridShow("Select " & name, getdata(dsnCompType, dsnCompStr, mQuery), field)
            dshow.ShowDialog()
            If dshow.Picked Is Nothing Then
                Return value
            End If
            Return dshow.Picked
        End Using
    End Function

    ''' <summary>
    ''' Opens the source behind a grid row. "ICVIEWLDGR" lists the item's stock movements in
    ''' date order with the running balance qty; branch 0 means all branches.
    ''' </summary>
    Public Sub ShowSource(ByVal source As String, ByVal key As String, ByVal branch As Integer)
        Dim mQuery As String
        Dim dtX As DataTable
        Dim balqty As Double = 0
        If UCase(source) <> "ICVIEWLDGR" Then
            Exit Sub
        End If
        mQuery = "select a.vochdate,a.vochtype,a.brancode,a.locacode,"
        mQuery = mQuery & "abs(ifnull(a.qty,0))*ifnull(a.drcrsign,0) as qty,"
        mQuery = mQuery & "abs(ifnull(a.costamnt,0))*ifnull(a.drcrsign,0) as amount,0.0000 as balqty "
        mQuery = mQuery & "from ictran" & sYearTag & " a "
        mQuery = mQuery & "where (a.iscancel is null or a.iscancel<=0) and a.stcktran>=1 and a.itemcode=@itemcode "
        mQuery = mQuery & "and (@brancode=0 or a.brancode=@brancode) order by a.vochdate"
        dtX = getdata(dsnCompType, dsnCompStr, mQuery, New MySqlParameter("@itemcode", key), New MySqlParameter("@brancode", branch))
        For Each dtrow As DataRow In dtX.Rows
            balqty = balqty + Val(dtrow.Item("qty"))
            dtrow.Item("balqty") = balqty
        Next
        dtX.AcceptChanges()
        Using dshow As New GridShow("Item Ledger : " & key, dtX, "")
            dshow.ShowDialog()
        End Using
    End Sub
End Module

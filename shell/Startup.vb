''' <summary>
''' The ERP shell's part for this screen: reads the session's settings, sets the shared
''' module's globals, loads the branches and runs the Inventory Valuation Summary.
''' </summary>
Public Module Startup
    Public Sub Main()
        LoadSession(System.Configuration.ConfigurationManager.AppSettings, Application.StartupPath)
        Application.Run(New ICVIEWSMRY.ICViewSmry)
    End Sub

    ''' <summary>Sets the session globals from settings; path holds ICVIEWSMRY.dll and parameters\.</summary>
    Public Sub LoadSession(ByVal cfg As System.Collections.Specialized.NameValueCollection, ByVal path As String)
        sComponentPath = path
        sStartupPath = path
        sMenudesc = cfg("MenuDesc")
        sCompName = cfg("CompName")
        scompnameprint = cfg("CompNamePrint")
        sUserId = cfg("UserId")
        sAccess = cfg("Access")
        sBranCode = Val(cfg("BranCode"))
        dsnCompType = cfg("DsnCompType")
        dsnCompStr = cfg("DsnCompStr")
        sYearTag = cfg("YearTag") & ""
        sReportLimitDays = Val(cfg("ReportLimitDays"))
        dtbranches = getdata(dsnCompType, dsnCompStr, "select brancode,brandesc from branch order by brancode")
        snoofbranches = dtbranches.Rows.Count
    End Sub
End Module

Imports System.Linq
Public Class LoadTests
    <Fact>
    Public Sub LoadShowsTitleDefaultBranchLiveLocationsAndHidesPrintWithoutTheRight()
        Masters()
        ' The 0 in the fifth place of the access string goes with the Print button being hidden
        ' below.
        Using frm = Open(access:="1110111")
            Assert.Equal("Valuation @ Demo (tester) Rel. 1.0.0.0", frm.Text)
            Assert.Equal({"1 - MAIN"}, frm.BranchList.CheckedItems.Cast(Of Object).Select(Function(x) x.ToString))
            ' Masters flags location 3 as cancelled, so only locations 1 and 2 are listed.
            Assert.Equal({"1 - STORE", "2 - SHOP"}, frm.localist.Items.Cast(Of Object).Select(Function(x) x.ToString))
            Assert.False(frm.cmdPrnt.Visible)
        End Using
    End Sub
End Class

' 013: sales and refunds summary by customer, and its report (menu 02.05).
Imports obvezo.BCTH_BanVeHK

<TestFixture>
Public Class Part013
    <Test>
    Public Sub SummaryGrid_AndItsReport_AndNoDataIsSaid()
        ' cust and user start as Nothing and are used afterwards. They rely on Part049.Sales
        ' filling them along with the returned agent code.
        Dim cust As String = Nothing, user As String = Nothing, code As String = Part049.Sales(cust, user)
        Dim f As frmBCTH_BanveHK = Ui.Open(New frmBCTH_BanveHK("('" & code & "')", user, "08.04"))
        Try
            ' The search covers the whole month that contains the prepared sales.
            f.dtTuNgay.Value = New Date(2031, 3, 1) : f.dtDenNgay.Value = New Date(2031, 3, 31)
            Ui.Click(f.btnTimKiem)
            Assert.AreNotEqual(-1, Grid.Row(f, 1, cust), "the customer's row")
            Dim r = Grid.Printed(Of frmReportView)(f, "btnHien")
            ' If no report appears, the collected messages are shown in the failure text.
            Assert.IsNotNull(r, String.Join("|", Ui.Messages))
            ' The report's "tungay" parameter carries the start date chosen on the form.
            Assert.AreEqual(New Date(2031, 3, 1), Grid.Param(r, "tungay"))
            ' The following month has no sales, so showing the report then reports no data instead
            ' of opening it.
            f.dtTuNgay.Value = New Date(2031, 4, 1) : f.dtDenNgay.Value = New Date(2031, 4, 30)
            Ui.Click(f.btnTimKiem)
            Ui.Clear()
            Ui.Click(f.btnHien)
            Assert.AreEqual("Không có dữ liệu! Hãy kiểm tra lại.", Ui.LastMessage)
        Finally
            f.Dispose()
        End Try
    End Sub
End Class

Public Class StartTests
    <Fact>
    Public Sub Probe()
        Dim f As New AuctionSpy.Form1
        f.Show()
        Console.WriteLine("rows " & f.ResultsDataGrid.Rows.Count & " site " & f.cboEbaySiteID.Text & " thread " & Threading.Thread.CurrentThread.ManagedThreadId)
        Assert.Equal(20, f.ResultsDataGrid.Rows.Count)
    End Sub
End Class

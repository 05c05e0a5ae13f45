Public Class FXRatesTests

    Private Function Rates() As SortedList(Of String, Decimal)
        Return New AuctionSpy.FXRates().m_FXList
    End Function

    <Fact>
    Public Sub ScreenAddsEditsDeletesAndSavesRates()
        UI.Run(Sub()
                   UI.Fresh("USD", 1, "GBP", 1.5).FXRatesToolStripMenuItem.PerformClick()
                   Assert.Equal({"AUD", "GBP"}, Rates().Keys)
                   Assert.Equal({0.5D, 2D}, Rates().Values)
               End Sub, Sub(dialog)
                            Dim screen As AuctionSpy.frmFXRates = dialog
                            Dim grid As DataGridView = screen.FXRatesDataGridView
                            Assert.Equal({"USD", "GBP"}, grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(0).Value))
                            grid.Rows(1).Cells(1).Value = "2"
                            screen.BindingNavigatorAddNewItem.PerformClick()
                            grid.Rows(2).Cells(0).Value = "AUD"
                            grid.Rows(2).Cells(1).Value = "0.5"
                            screen.FXRatesBindingSource.Position = 0
                            screen.BindingNavigatorDeleteItem.PerformClick()
                            screen.btnSave.PerformClick()
                            Assert.False(screen.Visible)
                        End Sub)
    End Sub

    <Fact>
    Public Sub SaveStopsAtTheFirstBadCellAndCancelKeepsTheSavedRates()
        UI.Run(Sub()
                   Dim main As AuctionSpy.Form1 = UI.Fresh("USD", 1)
                   main.FXRatesToolStripMenuItem.PerformClick()
                   Assert.Equal({1D}, Rates().Values)
                   main.FXRatesToolStripMenuItem.PerformClick()
               End Sub, Sub(dialog)
                            Dim screen As AuctionSpy.frmFXRates = dialog
                            Dim cells As DataGridViewCellCollection = screen.FXRatesDataGridView.Rows(0).Cells
                            cells(0).Value = "USDX"
                            screen.btnSave.PerformClick()
                            Assert.Equal({cells(0)}, screen.FXRatesDataGridView.SelectedCells.Cast(Of DataGridViewCell))
                            cells(0).Value = "USD"
                            cells(1).Value = "one"
                            screen.btnSave.PerformClick()
                            Assert.Equal({cells(1)}, screen.FXRatesDataGridView.SelectedCells.Cast(Of DataGridViewCell))
                            Assert.True(screen.Visible)
                            screen.btnCancel.PerformClick()
                        End Sub, Sub(message) message.Close(), Sub(message) message.Close(),
                 Sub(dialog)
                     Assert.Equal("1", CType(dialog, AuctionSpy.frmFXRates).FXRatesDataGridView.Rows(0).Cells(1).Value)
                     dialog.Close()
                 End Sub)
        Assert.Equal({"The currency must be 3 characters long", "The FX Rate must be a decimal value"}, UI.Dialogs.Skip(1).Take(2).Select(Function(d) d.Split("|"c)(1).Trim()))
    End Sub
End Class

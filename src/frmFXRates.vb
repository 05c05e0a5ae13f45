Public Class frmFXRates

    Dim FX As FXRates

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        For Each r As DataGridViewRow In FXRatesDataGridView.Rows
            ' Both cells empty means the grid's blank new row, so it is skipped.
            If r.Cells(0).Value Is Nothing AndAlso r.Cells(1).Value Is Nothing Then
                'Do not validate new+empty row
            Else
                If r.Cells(0).Value Is Nothing OrElse r.Cells(0).Value.ToString.Length <> 3 Then
                    FXRatesDataGridView.ClearSelection()
                    r.Cells(0).Selected = True
                    MsgBox("The currency must be 3 characters long", MsgBoxStyle.Exclamation)
                    Return
                End If

                ' A missing rate makes ToString throw, which this Catch also reports as not
                ' decimal.
                Try
                    Decimal.Parse(r.Cells(1).Value.ToString)
                Catch ex As Exception
                    FXRatesDataGridView.ClearSelection()
                    r.Cells(1).Selected = True
                    MsgBox("The FX Rate must be a decimal value", MsgBoxStyle.Exclamation)
                    Return
                End Try

            End If

        Next

        ' Reached only when every row passed; the first bad cell stops the save. The row being
        ' edited or added is ended first, so that it is saved too.
        FXRatesBindingSource.EndEdit()
        FX.SaveFXRates()
        Me.Close()
    End Sub

    Private Sub frmFXRates_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FX = New FXRates
        ' Mono's grid fills only the columns that name their property when it is bound, so it is
        ' unbound while they are rebuilt and bound to the rates after.
        FXRatesDataGridView.DataSource = Nothing

        ' Columns are rebuilt so index 0 is CCY and 1 is RATE; btnSave_Click reads cells by those
        ' indexes.
        FXRatesDataGridView.Columns.Clear()
        FXRatesDataGridView.Columns.Add("CCY", "Currency")
        FXRatesDataGridView.Columns.Add("RATE", "Exchange Rate")
        FXRatesDataGridView.Columns("CCY").DataPropertyName = "CCY"
        FXRatesDataGridView.Columns("RATE").DataPropertyName = "RATE"
        FXRatesBindingSource.DataSource = FX.Rates
        FXRatesDataGridView.DataSource = FXRatesBindingSource

    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class

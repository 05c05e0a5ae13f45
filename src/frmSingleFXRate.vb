Public Class frmSingleFXRate

    ' The currency whose rate is asked for.
    Public ccy As String

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The research reads txtCcy as a Decimal, so the dialog closes only with one in it.
    ''' </summary>
    Private Sub frmSingleFXRate_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        Dim rate As Decimal
        If Not Decimal.TryParse(txtCcy.Text, rate) Then
            MsgBox("The FX Rate must be a decimal value", MsgBoxStyle.Exclamation)
            e.Cancel = True
        End If
    End Sub
End Class

Public Class summaryForm

    Private Sub closeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles closeButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Adds the sales total and all taxes when the form loads; the label is not refreshed
    ''' afterward.
    ''' </summary>
    Private Sub summaryForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'this will display the sales total plus all taxes as a string currency value
        salesTotalLabel.Text = ( _
        Sales.salesTotalDecimal + _
        Sales.totalOfAllTaxesDecimal).ToString("C")
    End Sub
End Class

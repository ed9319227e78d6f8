<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the Sales window through its own controls. Sales keeps its totals in Shared fields, so
''' each test compares what changed.
''' </summary>
Public Class SalesFormTests

    ''' <summary>
    ''' Showing the form and pumping the message queue lets its load and focus handlers run before a
    ''' test reads or sets any control.
    ''' </summary>
    Private Shared Function OpenSalesForm() As salesForm
        Dim form As New salesForm()
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>
    ''' A taxIndex of -1 leaves the tax list with no selection, which the refusal test uses to reach
    ''' the missing-tax error.
    ''' </summary>
    Private Shared Sub RecordItem(ByVal form As salesForm, ByVal price As String, ByVal quantity As String, ByVal taxIndex As Integer)
        form.priceTextBox.Text = price
        form.quantityTextBox.Text = quantity
        form.taxListBox.SelectedIndex = taxIndex
        ' A click gives the button the focus before its handler runs.
        form.recordItemButton.Focus()
        form.recordItemButton.PerformClick()
        ' Pumping messages after the click flushes the validation and label updates the click
        ' queued, so callers can assert at once.
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub StartOpensSalesAndClosingItEndsEvenWithInvalidInput()
        ' Reflection calls the non-public OnCreateMainForm and reads the non-public MainForm,
        ' checking which form startup would create without running the application's message loop.
        Dim app As New Ch2_Practice_MELTENEX.My.MyApplication()
        Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
        app.GetType().GetMethod("OnCreateMainForm", flags).Invoke(app, Nothing)
        Dim mainForm As salesForm = app.GetType().GetProperty("MainForm", flags).GetValue(app, Nothing)
        Assert.Equal("Sales", mainForm.Text)

        mainForm.Show()
        Application.DoEvents()
        mainForm.priceTextBox.Focus()
        ' The price box holds the focus with text that is not a number, so the Close below shows
        ' that closing still goes through despite the failed entry.
        mainForm.priceTextBox.Text = "abc"
        mainForm.Close()
        Application.DoEvents()
        Assert.True(mainForm.IsDisposed)
    End Sub

    <Fact>
    Public Sub RecordItemShowsExtendedPriceAsCurrency()
        Dim form As salesForm = OpenSalesForm()
        RecordItem(form, "10", "3", salesTax.Local)
        Assert.Equal(30D.ToString("C"), form.extendedPriceLabel.Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub RecordItemRefusesBadInputOnItsOwnControl()
        ' Each tuple holds the price, quantity, tax index, name of the control that should carry
        ' the error, and the expected message.
        For Each refusal In {
            ("0", "3", 0, "priceTextBox", "Price must be numeric."),
            ("10", "0", 0, "quantityTextBox", "Quantity must be numeric."),
            ("10", "3", -1, "taxListBox", "A tax must be selected."),
            ("-5", "3", 0, "priceTextBox", "Price must not be negative."),
            ("10", "-3", 0, "quantityTextBox", "Quantity must be a positive integer value.")}
            Dim form As salesForm = OpenSalesForm()
            ' The totals are Shared and keep growing across tests, so only their change during
            ' this one entry is compared.
            Dim totalsBefore = (Sales.salesTotalDecimal, Sales.totalOfAllTaxesDecimal)
            RecordItem(form, refusal.Item1, refusal.Item2, refusal.Item3)
            Assert.Equal(refusal.Item5, form.ErrorProvider1.GetError(form.Controls(refusal.Item4)))
            Assert.Equal("", form.extendedPriceLabel.Text)
            Assert.Equal(totalsBefore, (Sales.salesTotalDecimal, Sales.totalOfAllTaxesDecimal))
            form.Close()
        Next
    End Sub

    <Fact>
    Public Sub LeavingAnEmptyOrNonNumericBoxKeepsTheFocusThere()
        Dim form As salesForm = OpenSalesForm()
        For Each entry In {
            ("priceTextBox", "", "Price is a required field."),
            ("priceTextBox", "abc", "Price must be numeric."),
            ("quantityTextBox", "", "Quantity is a required field."),
            ("quantityTextBox", "x", "Quantity must be numeric.")}
            ' Each entry names a box, the text typed into it, and the error it should raise when
            ' the box is left.
            Dim box As Control = form.Controls(entry.Item1)
            box.Focus()
            box.Text = entry.Item2
            form.recordItemButton.Focus()
            Application.DoEvents()
            Assert.True(box.Focused)
            Assert.Equal(entry.Item3, form.ErrorProvider1.GetError(box))
            ' A valid value lets the box give up the focus, so the next entry's Focus call can
            ' move away from it.
            box.Text = "1"
        Next
        form.Close()
    End Sub

    <Fact>
    Public Sub SalesTotalShowsSalesPlusTaxesAndCloseShutsIt()
        Dim form As salesForm = OpenSalesForm()
        Dim before As Decimal = Sales.salesTotalDecimal + Sales.totalOfAllTaxesDecimal
        RecordItem(form, "10", "3", salesTax.FederalAndStateAndLocal)
        ' The default instance from My.Forms is the same summary form that Button1 opens, so
        ' handlers attached here see it.
        Dim summary As summaryForm = Ch2_Practice_MELTENEX.My.MyProject.Forms.summaryForm
        Dim shown As String = Nothing
        Dim closing As Boolean = False
        Dim closedByButton As Boolean = False
        AddHandler summary.FormClosing, Sub() closing = True
        ' The Shown handler captures the label, then clicks Close; closedByButton is true only if
        ' that click raised FormClosing.
        AddHandler summary.Shown, Sub()
                                      shown = summary.salesTotalLabel.Text
                                      summary.closeButton.PerformClick()
                                      closedByButton = closing
                                      ' Ends a summary that the button failed to close.
                                      If Not closedByButton Then summary.DialogResult = DialogResult.Abort
                                  End Sub
        form.Button1.PerformClick()
        ' Ten at three is 30, and the federal, state and local choice adds 2.4 in tax, so the
        ' total rises by 32.4.
        Assert.Equal((before + 32.4D).ToString("C"), shown)
        Assert.True(closedByButton)
        form.Close()
    End Sub

    <Fact>
    Public Sub EachTaxChoiceAddsItsRateOfTheExtendedPrice()
        Dim form As salesForm = OpenSalesForm()
        ' On an extended price of 30 these taxes are 1%, 6% and 8%.
        For Each choice In {(salesTax.Local, 0.3D), (salesTax.StateAndLocal, 1.8D), (salesTax.FederalAndStateAndLocal, 2.4D)}
            Dim taxesBefore As Decimal = Sales.totalOfAllTaxesDecimal
            RecordItem(form, "10", "3", choice.Item1)
            Assert.Equal(choice.Item2, Sales.totalOfAllTaxesDecimal - taxesBefore)
        Next
        form.Close()
    End Sub

    <Fact>
    Public Sub QuantityIsRoundedBeforeRecording()
        Dim form As salesForm = OpenSalesForm()
        ' A quantity of 2.5 becomes 2 and 3.9 becomes 4, as round-half-to-even gives, so at a
        ' price of 10 the extended prices are 20 and 40.
        For Each quantity In {("2.5", 20D), ("3.9", 40D)}
            RecordItem(form, "10", quantity.Item1, salesTax.Local)
            Assert.Equal(quantity.Item2.ToString("C"), form.extendedPriceLabel.Text)
        Next
        form.Close()
    End Sub
End Class

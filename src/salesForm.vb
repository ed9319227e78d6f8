''' <summary>
''' Values must follow the order of the tax list box items (Local Only, State and Local, State,
''' Local and Federal), since list indexes are compared to them directly.
''' </summary>
Public Enum salesTax

    Local                       ' This will have a value of zero
    StateAndLocal               ' This will have a value of 1
    FederalAndStateAndLocal     ' This will have a value of 2

End Enum

Public Class salesForm

    ''' <summary>
    ''' Holds only the most recent item; each successful record replaces it.
    ''' </summary>
    Dim mySales As Sales
    ''' <summary>
    ''' Starts at 0, which is Local, and changes only when the tax selection changes.
    ''' </summary>
    Dim taxChoiceInteger As Integer

    Private Sub recordItemButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles recordItemButton.Click

        'declare local variables
        Dim priceDecimal As Decimal
        ' Decimal.TryParse writes back into this Integer, so the parsed value is rounded to the
        ' nearest whole number with halves to even: 3.9 becomes 4, 2.5 becomes 2, and 0.4 becomes
        ' 0 and is rejected below. A failed parse also leaves 0.
        Dim quantityInteger As Integer

        'this will convert the price entered by the user into a decimal
        Decimal.TryParse(priceTextBox.Text, priceDecimal)

        'this will convert the quantity entered by the user into a decimal and
        'then an integer so if the user enters 3.9 it will still be valid but
        'will be rounded to 4
        Decimal.TryParse(quantityTextBox.Text, quantityInteger)

        'this line ensures that price is not zero
        If priceDecimal <> 0 Then

            'clears the error provider for this pass
            ErrorProvider1.Clear()

            'this line checks to see that quantity is not zero
            If quantityInteger <> 0 Then

                'this line makes sure the user has selected a tax before they 
                'click record item
                If taxListBox.SelectedIndex <> -1 Then

                    'the following code will create the objects and calculate
                    'the values
                    Try

                        'this will create the object in the class
                        mySales = New Sales(priceDecimal, quantityInteger, taxChoiceInteger)

                        'this will display the extended price in the label on the form
                        extendedPriceLabel.Text = mySales.ExtendedPrice.ToString("C")

                    Catch ex As Exception

                        'this will store the source of the exception
                        Dim exceptionSource As String = ex.Source

                        'this picks the handling according to the source
                        'of the exception
                        Select Case exceptionSource

                            ' Only an exception whose Source equals "Price" or "Quantity" marks a
                            ' text box; any other source falls through to the message box.
                            Case "Price"

                                'this line will display the exception message 
                                'associated with the Price exception
                                ErrorProvider1.SetError(priceTextBox, ex.Message)

                                'this line selects the text that is in the
                                'price text box and will highlight it, giving
                                'the user the opportunity to change the value
                                priceTextBox.SelectAll()

                                'this line gives the focus to the text box
                                'priceTextBox without the user having to use
                                'the mouse to click
                                priceTextBox.Focus()

                            Case "Quantity"

                                'this line will display the exception message 
                                'associated with the quantity exception
                                ErrorProvider1.SetError(quantityTextBox, ex.Message)

                                'this line selects the text that is in the
                                'quantity text box and will highlight it, 
                                'giving the user the opportunity to change 
                                'the value
                                quantityTextBox.SelectAll()

                                'this line gives the focus to the text box
                                'quantityTextBox without the user having to use
                                'the mouse to click
                                quantityTextBox.Focus()

                            Case Else
                                'this line will show a generic message if 
                                'an unexpected error happens
                                MessageBox.Show("The following unexpected " & _
                                "error occurred: " & ex.Message)

                        End Select

                    End Try

                Else
                    'this line will display an error message if the user does
                    'not select a tax before they click record item
                    ErrorProvider1.SetError(taxListBox, "A tax must be " & _
                    "selected.")

                End If


            Else
                'this line will display an error message if the user enters 0
                'for quantity
                ErrorProvider1.SetError(quantityTextBox, "Quantity must " & _
                "be numeric.")

            End If

        Else
            'this line will display an error message if price is entered with 
            'no value
            ErrorProvider1.SetError(priceTextBox, "Price must be numeric.")

        End If


    End Sub

    ''' <summary>
    ''' Shows the summary modally, so this form is blocked until the summary is closed.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        summaryForm.ShowDialog()

    End Sub

    ''' <summary>
    ''' A cleared selection (index -1) matches no branch, so the previous tax choice is kept.
    ''' </summary>
    Private Sub taxListBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles taxListBox.SelectedIndexChanged



        'if local only is selected
        If taxListBox.SelectedIndex = salesTax.Local Then

            taxChoiceInteger = salesTax.Local

            'if state and local is selected
        ElseIf taxListBox.SelectedIndex = salesTax.StateAndLocal Then

            taxChoiceInteger = salesTax.StateAndLocal

            'if state and local and federal is the choice 
        ElseIf taxListBox.SelectedIndex = salesTax.FederalAndStateAndLocal Then

            taxChoiceInteger = salesTax.FederalAndStateAndLocal
        End If

    End Sub

    ''' <summary>
    ''' A Validating handler that cancels also sets Cancel here, so resetting it lets the form close
    ''' even while a text box holds invalid input.
    ''' </summary>
    Private Sub salesForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        'setting this to false because we actually do want to close the form
        e.Cancel = False

    End Sub

    Private Sub salesForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub priceTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles priceTextBox.TextChanged

    End Sub

    ''' <summary>
    ''' Cancelling keeps focus in this box until it holds numeric text. Clear removes every error
    ''' icon on the form, including quantity and tax errors.
    ''' </summary>
    Private Sub priceTextBox_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles priceTextBox.Validating

        'Clear all error messages
        ErrorProvider1.Clear()

        'VALIDATION TEST 1: PriceTextBox must contain a value.
        If priceTextBox.Text <> "" Then

            'VALIDATION TEST 2: PriceTextBox must numeric.
            If IsNumeric(priceTextBox.Text) = True Then

                'Text entry is valid

            Else

                ErrorProvider1.SetError(priceTextBox, "Price must be numeric.")
                e.Cancel = True
                priceTextBox.SelectAll()

            End If

        Else

            ErrorProvider1.SetError(priceTextBox, "Price is a required field.")
            e.Cancel = True

        End If
    End Sub

    ''' <summary>
    ''' Values like 3.9 or 0 pass here; rounding and the zero check happen when the item is
    ''' recorded.
    ''' </summary>
    Private Sub quantityTextBox_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles quantityTextBox.Validating
        'Clear all error messages
        ErrorProvider1.Clear()

        'VALIDATION TEST 1: quantityTextBox must contain a value.
        If quantityTextBox.Text <> "" Then

            'VALIDATION TEST 2: quantityTextBox must numeric.
            If IsNumeric(quantityTextBox.Text) = True Then

                'Text entry is valid

            Else

                ErrorProvider1.SetError(quantityTextBox, "Quantity must be numeric.")
                e.Cancel = True
                quantityTextBox.SelectAll()

            End If

        Else

            ErrorProvider1.SetError(quantityTextBox, "Quantity is a required field.")
            e.Cancel = True

        End If
    End Sub
End Class

''' <summary>
''' Records one sale line and keeps running totals over every sale built with the three-argument
''' constructor. That constructor checks the price and quantity through their properties and picks a
''' combined tax rate from the tax choice. It then computes the extended price and adds that price
''' and its tax to the shared totals. TotalOfAllTaxes returns the shared total, not this sale's tax.
''' </summary>
Public Class Sales

    Protected priceDecimal As Decimal
    Protected quantityInteger As Integer
    Protected extendedPriceDecimal As Decimal
    ''' <summary>
    ''' Shared by all instances and only ever increased. Nothing in this class resets it.
    ''' </summary>
    Public Shared salesTotalDecimal As Decimal
    Public Shared totalOfAllTaxesDecimal As Decimal

    Private taxInteger As salesTax
    ''' <summary>
    ''' Holds a combined rate such as 0.06, not an amount of money.
    ''' </summary>
    Private taxTotalDecimal As Decimal

    Const LOCALDecimal As Decimal = 0.01D
    Const STATEDecimal As Decimal = 0.05D
    Const FEDERALDecimal As Decimal = 0.02D

    Public Property Price() As Decimal
        Get
            Return priceDecimal
        End Get
        Set(ByVal value As Decimal)
            If value < 0D Then
                Dim badPriceException As New ApplicationException("Price must not be negative.")
                badPriceException.Source = "Price"
                Throw (badPriceException)
            Else
                priceDecimal = value
            End If
        End Set
    End Property

    Public Property Quantity() As Integer
        Get
            Return quantityInteger
        End Get
        Set(ByVal value As Integer)
            If value >= 0 Then
                quantityInteger = value
            Else
                Dim badQuantityException As New ApplicationException("Quantity must be a positive integer value.")
                badQuantityException.Source = "Quantity"
                Throw (badQuantityException)
            End If
        End Set
    End Property

    Public ReadOnly Property ExtendedPrice() As Decimal
        Get
            Return extendedPriceDecimal
        End Get
    End Property

    Public ReadOnly Property TotalOfAllTaxes() As Decimal
        Get
            Return totalOfAllTaxesDecimal
        End Get
    End Property

    Public Sub New()

    End Sub

    Public Sub New(ByVal thePrice As Object, ByVal theQuantity As Object, ByVal allTaxInteger As Object)
        ' Setting these through the properties runs their checks, so a negative value throws
        ' before any total changes.
        Price = CDec(thePrice)
        Quantity = CInt(theQuantity)
        taxInteger = CInt(allTaxInteger)
        ' Must run before computeExtendedPrice, which multiplies by the rate set here.
        CalculateTaxes()
        computeExtendedPrice()
    End Sub

    Private Sub computeExtendedPrice()
        extendedPriceDecimal = priceDecimal * quantityInteger
        ' Example: price 10, quantity 3 and StateAndLocal give a rate of 0.06 and an extended
        ' price of 30, so this adds 1.80 here and 30 on the next line.
        totalOfAllTaxesDecimal += taxTotalDecimal * extendedPriceDecimal
        salesTotalDecimal += extendedPriceDecimal
    End Sub

    Private Sub CalculateTaxes()
        ' A value that matches no case leaves the rate at zero, so no tax is added.
        Select Case taxInteger
            Case salesTax.Local
                taxTotalDecimal = LOCALDecimal
            Case salesTax.StateAndLocal
                taxTotalDecimal = LOCALDecimal + STATEDecimal
            Case salesTax.FederalAndStateAndLocal
                taxTotalDecimal = LOCALDecimal + STATEDecimal + FEDERALDecimal
        End Select
    End Sub
End Class

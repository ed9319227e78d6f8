<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class salesForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.recordItemButton = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.priceTextBox = New System.Windows.Forms.TextBox
        Me.quantityTextBox = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.extendedPriceLabel = New System.Windows.Forms.Label
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Button1 = New System.Windows.Forms.Button
        Me.taxListBox = New System.Windows.Forms.ListBox
        Me.Label4 = New System.Windows.Forms.Label
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'recordItemButton
        '
        Me.recordItemButton.Location = New System.Drawing.Point(13, 196)
        Me.recordItemButton.Name = "recordItemButton"
        Me.recordItemButton.Size = New System.Drawing.Size(75, 23)
        Me.recordItemButton.TabIndex = 6
        Me.recordItemButton.Text = "&Record Item"
        Me.recordItemButton.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "&Price:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(190, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "&Quantity:"
        '
        'priceTextBox
        '
        Me.priceTextBox.Location = New System.Drawing.Point(99, 26)
        Me.priceTextBox.Name = "priceTextBox"
        Me.priceTextBox.Size = New System.Drawing.Size(76, 20)
        Me.priceTextBox.TabIndex = 1
        Me.priceTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'quantityTextBox
        '
        Me.quantityTextBox.Location = New System.Drawing.Point(277, 26)
        Me.quantityTextBox.Name = "quantityTextBox"
        Me.quantityTextBox.Size = New System.Drawing.Size(76, 20)
        Me.quantityTextBox.TabIndex = 3
        Me.quantityTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Extended price:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'extendedPriceLabel
        '
        Me.extendedPriceLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.extendedPriceLabel.Location = New System.Drawing.Point(99, 83)
        Me.extendedPriceLabel.Name = "extendedPriceLabel"
        Me.extendedPriceLabel.Size = New System.Drawing.Size(76, 22)
        Me.extendedPriceLabel.TabIndex = 6
        Me.extendedPriceLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(100, 196)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "Sales &Total"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'taxListBox
        '
        Me.taxListBox.FormattingEnabled = True
        Me.taxListBox.Items.AddRange(New Object() {"Local Only", "State and Local", "State, Local and Federal"})
        Me.taxListBox.Location = New System.Drawing.Point(99, 58)
        Me.taxListBox.Name = "taxListBox"
        Me.taxListBox.Size = New System.Drawing.Size(254, 17)
        Me.taxListBox.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 62)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(28, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "T&ax:"
        '
        'salesForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(365, 244)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.taxListBox)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.extendedPriceLabel)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.quantityTextBox)
        Me.Controls.Add(Me.priceTextBox)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.recordItemButton)
        Me.Name = "salesForm"
        Me.Text = "Sales"
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents recordItemButton As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents priceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents quantityTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents extendedPriceLabel As System.Windows.Forms.Label
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents taxListBox As System.Windows.Forms.ListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class summaryForm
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.salesTotalLabel = New System.Windows.Forms.Label
        Me.closeButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Sales total:"
        '
        'salesTotalLabel
        '
        Me.salesTotalLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.salesTotalLabel.Location = New System.Drawing.Point(77, 6)
        Me.salesTotalLabel.Name = "salesTotalLabel"
        Me.salesTotalLabel.Size = New System.Drawing.Size(86, 19)
        Me.salesTotalLabel.TabIndex = 1
        Me.salesTotalLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'closeButton
        '
        Me.closeButton.Location = New System.Drawing.Point(12, 42)
        Me.closeButton.Name = "closeButton"
        Me.closeButton.Size = New System.Drawing.Size(75, 23)
        Me.closeButton.TabIndex = 2
        Me.closeButton.Text = "&Close"
        Me.closeButton.UseVisualStyleBackColor = True
        '
        'summaryForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 105)
        Me.Controls.Add(Me.closeButton)
        Me.Controls.Add(Me.salesTotalLabel)
        Me.Controls.Add(Me.Label1)
        Me.Name = "summaryForm"
        Me.Text = "summaryForm"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents salesTotalLabel As System.Windows.Forms.Label
    Friend WithEvents closeButton As System.Windows.Forms.Button
End Class

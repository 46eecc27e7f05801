<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fLargePreview
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.largePreviewQuestions = New System.Windows.Forms.RichTextBox()
        Me.largePreviewAnswers = New System.Windows.Forms.RichTextBox()
        Me.SuspendLayout()
        '
        'largePreviewQuestions
        '
        Me.largePreviewQuestions.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.largePreviewQuestions.Location = New System.Drawing.Point(0, 0)
        Me.largePreviewQuestions.Name = "largePreviewQuestions"
        Me.largePreviewQuestions.ReadOnly = True
        Me.largePreviewQuestions.Size = New System.Drawing.Size(800, 660)
        Me.largePreviewQuestions.TabIndex = 0
        Me.largePreviewQuestions.Text = ""
        Me.largePreviewQuestions.WordWrap = False
        '
        'largePreviewAnswers
        '
        Me.largePreviewAnswers.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.largePreviewAnswers.Location = New System.Drawing.Point(806, 0)
        Me.largePreviewAnswers.Name = "largePreviewAnswers"
        Me.largePreviewAnswers.ReadOnly = True
        Me.largePreviewAnswers.Size = New System.Drawing.Size(250, 660)
        Me.largePreviewAnswers.TabIndex = 1
        Me.largePreviewAnswers.Text = ""
        '
        'fLargePreview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1056, 660)
        Me.Controls.Add(Me.largePreviewQuestions)
        Me.Controls.Add(Me.largePreviewAnswers)
        Me.Name = "fLargePreview"
        Me.Text = "Large Preview"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents largePreviewQuestions As System.Windows.Forms.RichTextBox
    Friend WithEvents largePreviewAnswers As System.Windows.Forms.RichTextBox
End Class

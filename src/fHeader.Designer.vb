<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fHeader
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
        Me.titleLabel = New System.Windows.Forms.Label()
        Me.title = New System.Windows.Forms.TextBox()
        Me.instructionsLabel = New System.Windows.Forms.Label()
        Me.instructions = New System.Windows.Forms.TextBox()
        Me.DandP = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'titleLabel
        '
        Me.titleLabel.AutoSize = True
        Me.titleLabel.Location = New System.Drawing.Point(12, 15)
        Me.titleLabel.Name = "titleLabel"
        Me.titleLabel.Text = "Title"
        '
        'title
        '
        Me.title.Location = New System.Drawing.Point(90, 12)
        Me.title.Name = "title"
        Me.title.Size = New System.Drawing.Size(380, 20)
        Me.title.TabIndex = 0
        '
        'instructionsLabel
        '
        Me.instructionsLabel.AutoSize = True
        Me.instructionsLabel.Location = New System.Drawing.Point(12, 45)
        Me.instructionsLabel.Name = "instructionsLabel"
        Me.instructionsLabel.Text = "Instructions"
        '
        'instructions
        '
        Me.instructions.Location = New System.Drawing.Point(90, 42)
        Me.instructions.Name = "instructions"
        Me.instructions.Size = New System.Drawing.Size(380, 20)
        Me.instructions.TabIndex = 1
        '
        'DandP
        '
        Me.DandP.AutoSize = True
        Me.DandP.Location = New System.Drawing.Point(90, 72)
        Me.DandP.Name = "DandP"
        Me.DandP.TabIndex = 2
        Me.DandP.Text = "Date and period line"
        '
        'fHeader
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 104)
        Me.Controls.Add(Me.titleLabel)
        Me.Controls.Add(Me.title)
        Me.Controls.Add(Me.instructionsLabel)
        Me.Controls.Add(Me.instructions)
        Me.Controls.Add(Me.DandP)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fHeader"
        Me.Text = "Header"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents titleLabel As System.Windows.Forms.Label
    Friend WithEvents title As System.Windows.Forms.TextBox
    Friend WithEvents instructionsLabel As System.Windows.Forms.Label
    Friend WithEvents instructions As System.Windows.Forms.TextBox
    Friend WithEvents DandP As System.Windows.Forms.CheckBox
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fPreview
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fPreview))
        Me.problemsPerPage = New System.Windows.Forms.NumericUpDown()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.eqType1 = New System.Windows.Forms.CheckBox()
        Me.eqType2 = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.secondVar = New System.Windows.Forms.TextBox()
        Me.eqType3 = New System.Windows.Forms.CheckBox()
        Me.firstVar = New System.Windows.Forms.TextBox()
        Me.eqType4 = New System.Windows.Forms.CheckBox()
        Me.answerTypes = New System.Windows.Forms.CheckBox()
        Me.xAnswerLabel = New System.Windows.Forms.Label()
        Me.yAnswerLabel = New System.Windows.Forms.Label()
        Me.warnings = New System.Windows.Forms.Label()
        Me.separator = New System.Windows.Forms.CheckBox()
        Me.toggleQuestions = New System.Windows.Forms.CheckBox()
        Me.toggleAnswers = New System.Windows.Forms.CheckBox()
        Me.fractionCount = New System.Windows.Forms.NumericUpDown()
        Me.wholeNumbersCount = New System.Windows.Forms.NumericUpDown()
        Me.wholeNumbers = New System.Windows.Forms.CheckBox()
        Me.fractions = New System.Windows.Forms.CheckBox()
        Me.multChoice = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.openEnded = New System.Windows.Forms.RadioButton()
        Me.answerPreview = New System.Windows.Forms.RichTextBox()
        Me.questionPreview = New System.Windows.Forms.RichTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.leadCoeffSign = New System.Windows.Forms.CheckBox()
        Me.yCoeffLabel = New System.Windows.Forms.Label()
        Me.xCoeffLabel = New System.Windows.Forms.Label()
        Me.quesType2 = New System.Windows.Forms.NumericUpDown()
        Me.infinity = New System.Windows.Forms.CheckBox()
        Me.noSolution = New System.Windows.Forms.CheckBox()
        Me.total = New System.Windows.Forms.TextBox()
        Me.quesType3 = New System.Windows.Forms.NumericUpDown()
        Me.uniqueSolution = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.pageNum = New System.Windows.Forms.NumericUpDown()
        Me.quesType1 = New System.Windows.Forms.NumericUpDown()
        Me.printFile = New System.Windows.Forms.ToolStripButton()
        Me.saveAllButton = New System.Windows.Forms.ToolStripButton()
        Me.saveOneOnly = New System.Windows.Forms.ToolStripButton()
        Me.generateForms = New System.Windows.Forms.ToolStripButton()
        Me.createHeader = New System.Windows.Forms.ToolStripButton()
        Me.numForms = New System.Windows.Forms.ToolStripComboBox()
        Me.clear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.preview = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.randomVar = New System.Windows.Forms.CheckBox()
        Me.comment3 = New System.Windows.Forms.Label()
        Me.comment2 = New System.Windows.Forms.Label()
        Me.comment4 = New System.Windows.Forms.Label()
        Me.largePreview = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.verticalNumbering = New System.Windows.Forms.CheckBox()
        Me.hints = New System.Windows.Forms.CheckBox()
        Me.maxXanswer = New System.Windows.Forms.NumericUpDown()
        Me.maxYanswer = New System.Windows.Forms.NumericUpDown()
        Me.maxConst = New System.Windows.Forms.NumericUpDown()
        Me.maxYcoeff = New System.Windows.Forms.NumericUpDown()
        Me.maxXcoeff = New System.Windows.Forms.NumericUpDown()
        Me.firstVarNum = New System.Windows.Forms.VScrollBar()
        Me.secondVarNum = New System.Windows.Forms.VScrollBar()
        Me.GroupBox1 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.userViewAnswers = New System.Windows.Forms.RichTextBox()
        Me.userViewQuestions = New System.Windows.Forms.RichTextBox()
        Me.panelPreview = New System.Windows.Forms.Panel()
        CType(Me.problemsPerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fractionCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.wholeNumbersCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.quesType2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.quesType3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.quesType1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.maxXanswer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.maxYanswer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.maxConst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.maxYcoeff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.maxXcoeff, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.panelPreview.SuspendLayout()
        Me.SuspendLayout()
        '
        'problemsPerPage
        '
        Me.problemsPerPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.problemsPerPage.Location = New System.Drawing.Point(454, 219)
        Me.problemsPerPage.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.problemsPerPage.Minimum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.problemsPerPage.Name = "problemsPerPage"
        Me.problemsPerPage.Size = New System.Drawing.Size(47, 22)
        Me.problemsPerPage.TabIndex = 263
        Me.problemsPerPage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.problemsPerPage.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'ProgressBar1
        '
        Me.ProgressBar1.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBar1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ProgressBar1.Location = New System.Drawing.Point(96, 480)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(419, 22)
        Me.ProgressBar1.Step = 100
        Me.ProgressBar1.TabIndex = 262
        Me.ProgressBar1.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(22, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(145, 26)
        Me.Label1.TabIndex = 264
        Me.Label1.Text = "Choose the maximum number" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "of problems per p" & _
            "age"
        '
        'eqType1
        '
        Me.eqType1.AutoSize = True
        Me.eqType1.BackColor = System.Drawing.Color.Transparent
        Me.eqType1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.eqType1.Checked = True
        Me.eqType1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.eqType1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eqType1.Location = New System.Drawing.Point(13, 8)
        Me.eqType1.Name = "eqType1"
        Me.eqType1.Size = New System.Drawing.Size(84, 19)
        Me.eqType1.TabIndex = 97
        Me.eqType1.Text = "3x + 3y = 4"
        Me.eqType1.UseVisualStyleBackColor = False
        '
        'eqType2
        '
        Me.eqType2.AutoSize = True
        Me.eqType2.BackColor = System.Drawing.Color.Transparent
        Me.eqType2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.eqType2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eqType2.Location = New System.Drawing.Point(13, 32)
        Me.eqType2.Name = "eqType2"
        Me.eqType2.Size = New System.Drawing.Size(84, 19)
        Me.eqType2.TabIndex = 96
        Me.eqType2.Text = "3y + 3x = 4"
        Me.eqType2.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(15, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(91, 13)
        Me.Label4.TabIndex = 260
        Me.Label4.Text = "Choose variables."
        '
        'secondVar
        '
        Me.secondVar.BackColor = System.Drawing.Color.White
        Me.secondVar.Enabled = False
        Me.secondVar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.secondVar.Location = New System.Drawing.Point(67, 25)
        Me.secondVar.Name = "secondVar"
        Me.secondVar.ReadOnly = True
        Me.secondVar.Size = New System.Drawing.Size(26, 22)
        Me.secondVar.TabIndex = 259
        Me.secondVar.Text = "y"
        Me.secondVar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'eqType3
        '
        Me.eqType3.AutoSize = True
        Me.eqType3.BackColor = System.Drawing.Color.Transparent
        Me.eqType3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.eqType3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eqType3.Location = New System.Drawing.Point(120, 8)
        Me.eqType3.Name = "eqType3"
        Me.eqType3.Size = New System.Drawing.Size(88, 19)
        Me.eqType3.TabIndex = 95
        Me.eqType3.Text = "3x = -3y + 4"
        Me.eqType3.UseVisualStyleBackColor = False
        '
        'firstVar
        '
        Me.firstVar.BackColor = System.Drawing.Color.White
        Me.firstVar.Enabled = False
        Me.firstVar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.firstVar.Location = New System.Drawing.Point(18, 25)
        Me.firstVar.Name = "firstVar"
        Me.firstVar.ReadOnly = True
        Me.firstVar.Size = New System.Drawing.Size(26, 22)
        Me.firstVar.TabIndex = 258
        Me.firstVar.Text = "x"
        Me.firstVar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'eqType4
        '
        Me.eqType4.AutoSize = True
        Me.eqType4.BackColor = System.Drawing.Color.Transparent
        Me.eqType4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.eqType4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eqType4.Location = New System.Drawing.Point(120, 32)
        Me.eqType4.Name = "eqType4"
        Me.eqType4.Size = New System.Drawing.Size(88, 19)
        Me.eqType4.TabIndex = 94
        Me.eqType4.Text = "3y = -3x + 4"
        Me.eqType4.UseVisualStyleBackColor = False
        '
        'answerTypes
        '
        Me.answerTypes.AutoSize = True
        Me.answerTypes.BackColor = System.Drawing.Color.Transparent
        Me.answerTypes.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.answerTypes.Enabled = False
        Me.answerTypes.Location = New System.Drawing.Point(14, 7)
        Me.answerTypes.Name = "answerTypes"
        Me.answerTypes.Size = New System.Drawing.Size(151, 43)
        Me.answerTypes.TabIndex = 255
        Me.answerTypes.Text = "Include 'No solution' and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "'Many solutions' as answer" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "types for multip" & _
            "le choice."
        Me.ToolTip1.SetToolTip(Me.answerTypes, "For Unique Solutions only.")
        Me.answerTypes.UseVisualStyleBackColor = False
        '
        'xAnswerLabel
        '
        Me.xAnswerLabel.AutoSize = True
        Me.xAnswerLabel.BackColor = System.Drawing.Color.Transparent
        Me.xAnswerLabel.Location = New System.Drawing.Point(22, 48)
        Me.xAnswerLabel.Name = "xAnswerLabel"
        Me.xAnswerLabel.Size = New System.Drawing.Size(144, 26)
        Me.xAnswerLabel.TabIndex = 253
        Me.xAnswerLabel.Text = "Choose a  maximum absolute" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "value answer for x."
        '
        'yAnswerLabel
        '
        Me.yAnswerLabel.AutoSize = True
        Me.yAnswerLabel.BackColor = System.Drawing.Color.Transparent
        Me.yAnswerLabel.Location = New System.Drawing.Point(22, 84)
        Me.yAnswerLabel.Name = "yAnswerLabel"
        Me.yAnswerLabel.Size = New System.Drawing.Size(144, 26)
        Me.yAnswerLabel.TabIndex = 251
        Me.yAnswerLabel.Text = "Choose a  maximum absolute" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "value answer for y."
        '
        'warnings
        '
        Me.warnings.AutoSize = True
        Me.warnings.BackColor = System.Drawing.Color.Transparent
        Me.warnings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.warnings.Location = New System.Drawing.Point(100, 459)
        Me.warnings.Name = "warnings"
        Me.warnings.Size = New System.Drawing.Size(55, 13)
        Me.warnings.TabIndex = 248
        Me.warnings.Text = "Messages"
        '
        'separator
        '
        Me.separator.AutoSize = True
        Me.separator.BackColor = System.Drawing.Color.Transparent
        Me.separator.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.separator.Location = New System.Drawing.Point(18, 143)
        Me.separator.Name = "separator"
        Me.separator.Size = New System.Drawing.Size(104, 30)
        Me.separator.TabIndex = 247
        Me.separator.Text = "Include question" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "separator"
        Me.separator.UseVisualStyleBackColor = False
        '
        'toggleQuestions
        '
        Me.toggleQuestions.AutoSize = True
        Me.toggleQuestions.BackColor = System.Drawing.Color.Transparent
        Me.toggleQuestions.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.toggleQuestions.Location = New System.Drawing.Point(18, 97)
        Me.toggleQuestions.Name = "toggleQuestions"
        Me.toggleQuestions.Size = New System.Drawing.Size(107, 17)
        Me.toggleQuestions.TabIndex = 246
        Me.toggleQuestions.Text = "Shuffle questions"
        Me.toggleQuestions.UseVisualStyleBackColor = False
        '
        'toggleAnswers
        '
        Me.toggleAnswers.AutoSize = True
        Me.toggleAnswers.BackColor = System.Drawing.Color.Transparent
        Me.toggleAnswers.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.toggleAnswers.Location = New System.Drawing.Point(18, 120)
        Me.toggleAnswers.Name = "toggleAnswers"
        Me.toggleAnswers.Size = New System.Drawing.Size(101, 17)
        Me.toggleAnswers.TabIndex = 245
        Me.toggleAnswers.Text = "Shuffle answers"
        Me.toggleAnswers.UseVisualStyleBackColor = False
        '
        'fractionCount
        '
        Me.fractionCount.Enabled = False
        Me.fractionCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fractionCount.Location = New System.Drawing.Point(407, 42)
        Me.fractionCount.Maximum = New Decimal(New Integer() {25, 0, 0, 0})
        Me.fractionCount.Name = "fractionCount"
        Me.fractionCount.Size = New System.Drawing.Size(47, 22)
        Me.fractionCount.TabIndex = 243
        Me.fractionCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'wholeNumbersCount
        '
        Me.wholeNumbersCount.Enabled = False
        Me.wholeNumbersCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wholeNumbersCount.Location = New System.Drawing.Point(407, 14)
        Me.wholeNumbersCount.Maximum = New Decimal(New Integer() {25, 0, 0, 0})
        Me.wholeNumbersCount.Name = "wholeNumbersCount"
        Me.wholeNumbersCount.Size = New System.Drawing.Size(47, 22)
        Me.wholeNumbersCount.TabIndex = 244
        Me.wholeNumbersCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'wholeNumbers
        '
        Me.wholeNumbers.AutoSize = True
        Me.wholeNumbers.BackColor = System.Drawing.Color.Transparent
        Me.wholeNumbers.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.wholeNumbers.Enabled = False
        Me.wholeNumbers.Location = New System.Drawing.Point(12, 8)
        Me.wholeNumbers.Name = "wholeNumbers"
        Me.wholeNumbers.Size = New System.Drawing.Size(102, 17)
        Me.wholeNumbers.TabIndex = 242
        Me.wholeNumbers.Text = "Integer Answers"
        Me.ToolTip1.SetToolTip(Me.wholeNumbers, "For Unique Solutions only.")
        Me.wholeNumbers.UseVisualStyleBackColor = False
        '
        'fractions
        '
        Me.fractions.AutoSize = True
        Me.fractions.BackColor = System.Drawing.Color.Transparent
        Me.fractions.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.fractions.Enabled = False
        Me.fractions.Location = New System.Drawing.Point(12, 31)
        Me.fractions.Name = "fractions"
        Me.fractions.Size = New System.Drawing.Size(107, 17)
        Me.fractions.TabIndex = 241
        Me.fractions.Text = "Fraction Answers"
        Me.ToolTip1.SetToolTip(Me.fractions, "For Unique Solutions only.")
        Me.fractions.UseVisualStyleBackColor = False
        '
        'multChoice
        '
        Me.multChoice.AutoSize = True
        Me.multChoice.BackColor = System.Drawing.Color.Transparent
        Me.multChoice.Checked = True
        Me.multChoice.Location = New System.Drawing.Point(12, 6)
        Me.multChoice.Name = "multChoice"
        Me.multChoice.Size = New System.Drawing.Size(97, 17)
        Me.multChoice.TabIndex = 0
        Me.multChoice.TabStop = True
        Me.multChoice.Text = "Multiple Choice"
        Me.multChoice.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(137, 108)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(81, 13)
        Me.Label7.TabIndex = 240
        Me.Label7.Text = "Total Questions"
        '
        'openEnded
        '
        Me.openEnded.AutoSize = True
        Me.openEnded.BackColor = System.Drawing.Color.Transparent
        Me.openEnded.Location = New System.Drawing.Point(12, 29)
        Me.openEnded.Name = "openEnded"
        Me.openEnded.Size = New System.Drawing.Size(97, 17)
        Me.openEnded.TabIndex = 1
        Me.openEnded.TabStop = True
        Me.openEnded.Text = "Free Response"
        Me.openEnded.UseVisualStyleBackColor = False
        '
        'answerPreview
        '
        Me.answerPreview.BackColor = System.Drawing.Color.White
        Me.answerPreview.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.answerPreview.Location = New System.Drawing.Point(881, 167)
        Me.answerPreview.Name = "answerPreview"
        Me.answerPreview.ReadOnly = True
        Me.answerPreview.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.answerPreview.Size = New System.Drawing.Size(190, 232)
        Me.answerPreview.TabIndex = 229
        Me.answerPreview.Text = ""
        Me.answerPreview.Visible = False
        '
        'questionPreview
        '
        Me.questionPreview.BackColor = System.Drawing.Color.White
        Me.questionPreview.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.questionPreview.Location = New System.Drawing.Point(612, 212)
        Me.questionPreview.Name = "questionPreview"
        Me.questionPreview.ReadOnly = True
        Me.questionPreview.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.questionPreview.ShowSelectionMargin = True
        Me.questionPreview.Size = New System.Drawing.Size(775, 232)
        Me.questionPreview.TabIndex = 228
        Me.questionPreview.Text = ""
        Me.questionPreview.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(22, 192)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(98, 26)
        Me.Label5.TabIndex = 227
        Me.Label5.Text = "Choose a maximum" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "constant value."
        '
        'leadCoeffSign
        '
        Me.leadCoeffSign.AutoSize = True
        Me.leadCoeffSign.BackColor = System.Drawing.Color.Transparent
        Me.leadCoeffSign.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.leadCoeffSign.Location = New System.Drawing.Point(18, 202)
        Me.leadCoeffSign.Name = "leadCoeffSign"
        Me.leadCoeffSign.Size = New System.Drawing.Size(132, 30)
        Me.leadCoeffSign.TabIndex = 225
        Me.leadCoeffSign.Text = "Allow negative leading" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "coefficients"
        Me.leadCoeffSign.UseVisualStyleBackColor = False
        '
        'yCoeffLabel
        '
        Me.yCoeffLabel.AutoSize = True
        Me.yCoeffLabel.BackColor = System.Drawing.Color.Transparent
        Me.yCoeffLabel.Location = New System.Drawing.Point(22, 156)
        Me.yCoeffLabel.Name = "yCoeffLabel"
        Me.yCoeffLabel.Size = New System.Drawing.Size(98, 26)
        Me.yCoeffLabel.TabIndex = 224
        Me.yCoeffLabel.Text = "Choose a maximum" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "c" & _
            "oefficient for y."
        '
        'xCoeffLabel
        '
        Me.xCoeffLabel.AutoSize = True
        Me.xCoeffLabel.BackColor = System.Drawing.Color.Transparent
        Me.xCoeffLabel.Location = New System.Drawing.Point(22, 120)
        Me.xCoeffLabel.Name = "xCoeffLabel"
        Me.xCoeffLabel.Size = New System.Drawing.Size(98, 26)
        Me.xCoeffLabel.TabIndex = 223
        Me.xCoeffLabel.Text = "Choose a maximum" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "c" & _
            "oefficient for x."
        '
        'quesType2
        '
        Me.quesType2.Enabled = False
        Me.quesType2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.quesType2.Location = New System.Drawing.Point(216, 41)
        Me.quesType2.Maximum = New Decimal(New Integer() {25, 0, 0, 0})
        Me.quesType2.Name = "quesType2"
        Me.quesType2.Size = New System.Drawing.Size(47, 22)
        Me.quesType2.TabIndex = 237
        Me.quesType2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'infinity
        '
        Me.infinity.AutoSize = True
        Me.infinity.BackColor = System.Drawing.Color.Transparent
        Me.infinity.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.infinity.Location = New System.Drawing.Point(12, 56)
        Me.infinity.Name = "infinity"
        Me.infinity.Size = New System.Drawing.Size(56, 17)
        Me.infinity.TabIndex = 236
        Me.infinity.Text = "Infinity"
        Me.ToolTip1.SetToolTip(Me.infinity, "Equations will have coefficients that are multiples.")
        Me.infinity.UseVisualStyleBackColor = False
        '
        'noSolution
        '
        Me.noSolution.AutoSize = True
        Me.noSolution.BackColor = System.Drawing.Color.Transparent
        Me.noSolution.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.noSolution.Location = New System.Drawing.Point(12, 33)
        Me.noSolution.Name = "noSolution"
        Me.noSolution.Size = New System.Drawing.Size(81, 17)
        Me.noSolution.TabIndex = 235
        Me.noSolution.Text = "No Solution"
        Me.ToolTip1.SetToolTip(Me.noSolution, "Equations will have no point of intersection.")
        Me.noSolution.UseVisualStyleBackColor = False
        '
        'total
        '
        Me.total.BackColor = System.Drawing.Color.White
        Me.total.Enabled = False
        Me.total.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.total.Location = New System.Drawing.Point(226, 103)
        Me.total.Name = "total"
        Me.total.ReadOnly = True
        Me.total.Size = New System.Drawing.Size(39, 22)
        Me.total.TabIndex = 239
        Me.total.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'quesType3
        '
        Me.quesType3.Enabled = False
        Me.quesType3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.quesType3.Location = New System.Drawing.Point(216, 66)
        Me.quesType3.Maximum = New Decimal(New Integer() {25, 0, 0, 0})
        Me.quesType3.Name = "quesType3"
        Me.quesType3.Size = New System.Drawing.Size(47, 22)
        Me.quesType3.TabIndex = 238
        Me.quesType3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uniqueSolution
        '
        Me.uniqueSolution.AutoSize = True
        Me.uniqueSolution.BackColor = System.Drawing.Color.Transparent
        Me.uniqueSolution.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.uniqueSolution.Location = New System.Drawing.Point(12, 10)
        Me.uniqueSolution.Name = "uniqueSolution"
        Me.uniqueSolution.Size = New System.Drawing.Size(101, 17)
        Me.uniqueSolution.TabIndex = 234
        Me.uniqueSolution.Text = "Unique Solution"
        Me.ToolTip1.SetToolTip(Me.uniqueSolution, "Equations will have one point of intersection.")
        Me.uniqueSolution.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(686, 458)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 13)
        Me.Label6.TabIndex = 233
        Me.Label6.Text = "Form Scroll"
        '
        'pageNum
        '
        Me.pageNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pageNum.Location = New System.Drawing.Point(689, 473)
        Me.pageNum.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.pageNum.Name = "pageNum"
        Me.pageNum.Size = New System.Drawing.Size(47, 22)
        Me.pageNum.TabIndex = 232
        Me.pageNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.pageNum.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'quesType1
        '
        Me.quesType1.Enabled = False
        Me.quesType1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.quesType1.Location = New System.Drawing.Point(216, 16)
        Me.quesType1.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.quesType1.Name = "quesType1"
        Me.quesType1.Size = New System.Drawing.Size(47, 22)
        Me.quesType1.TabIndex = 219
        Me.quesType1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'printFile
        '
        Me.printFile.Enabled = False
        Me.printFile.ForeColor = System.Drawing.Color.White
        Me.printFile.Image = CType(resources.GetObject("printFile.Image"), System.Drawing.Image)
        Me.printFile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.printFile.Name = "printFile"
        Me.printFile.Size = New System.Drawing.Size(77, 20)
        Me.printFile.Text = "Print"
        Me.printFile.ToolTipText = "Print Worksheet"
        '
        'saveAllButton
        '
        Me.saveAllButton.Enabled = False
        Me.saveAllButton.ForeColor = System.Drawing.Color.White
        Me.saveAllButton.Image = CType(resources.GetObject("saveAllButton.Image"), System.Drawing.Image)
        Me.saveAllButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.saveAllButton.Name = "saveAllButton"
        Me.saveAllButton.Size = New System.Drawing.Size(77, 20)
        Me.saveAllButton.Text = "Save All"
        Me.saveAllButton.ToolTipText = "Save all worksheets."
        '
        'saveOneOnly
        '
        Me.saveOneOnly.Enabled = False
        Me.saveOneOnly.ForeColor = System.Drawing.Color.White
        Me.saveOneOnly.Image = CType(resources.GetObject("saveOneOnly.Image"), System.Drawing.Image)
        Me.saveOneOnly.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.saveOneOnly.Name = "saveOneOnly"
        Me.saveOneOnly.Size = New System.Drawing.Size(77, 20)
        Me.saveOneOnly.Text = "Save Only"
        Me.saveOneOnly.ToolTipText = "Save only this worksheet."
        '
        'generateForms
        '
        Me.generateForms.Enabled = False
        Me.generateForms.ForeColor = System.Drawing.Color.White
        Me.generateForms.Image = CType(resources.GetObject("generateForms.Image"), System.Drawing.Image)
        Me.generateForms.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.generateForms.Name = "generateForms"
        Me.generateForms.Size = New System.Drawing.Size(77, 20)
        Me.generateForms.Text = "Generate"
        Me.generateForms.ToolTipText = "Generate Worksheet"
        '
        'createHeader
        '
        Me.createHeader.ForeColor = System.Drawing.Color.White
        Me.createHeader.Image = CType(resources.GetObject("createHeader.Image"), System.Drawing.Image)
        Me.createHeader.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.createHeader.Name = "createHeader"
        Me.createHeader.Size = New System.Drawing.Size(77, 20)
        Me.createHeader.Text = "Header"
        Me.createHeader.ToolTipText = "Create header for worksheet."
        '
        'numForms
        '
        Me.numForms.AutoSize = False
        Me.numForms.DropDownWidth = 35
        Me.numForms.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.numForms.MaxDropDownItems = 5
        Me.numForms.Name = "numForms"
        Me.numForms.Size = New System.Drawing.Size(30, 23)
        Me.numForms.Text = "1"
        '
        'clear
        '
        Me.clear.Enabled = False
        Me.clear.ForeColor = System.Drawing.Color.White
        Me.clear.Image = CType(resources.GetObject("clear.Image"), System.Drawing.Image)
        Me.clear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.clear.Name = "clear"
        Me.clear.Size = New System.Drawing.Size(77, 20)
        Me.clear.Text = "Clear"
        Me.clear.ToolTipText = "Clear questions and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "answers."
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackgroundImage = My.Resources.Resources.toolBarColor_copy
        Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Left
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.printFile, Me.saveAllButton, Me.saveOneOnly, Me.preview, Me.generateForms, Me.createHeader, Me.numForms, Me.clear, Me.ToolStripSeparator1, Me.ToolStripLabel1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(80, 510)
        Me.ToolStrip1.TabIndex = 231
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'preview
        '
        Me.preview.Enabled = False
        Me.preview.ForeColor = System.Drawing.Color.White
        Me.preview.Image = CType(resources.GetObject("preview.Image"), System.Drawing.Image)
        Me.preview.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.preview.Name = "preview"
        Me.preview.Size = New System.Drawing.Size(77, 20)
        Me.preview.Text = "Preview"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(77, 6)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.IsLink = True
        Me.ToolStripLabel1.LinkColor = System.Drawing.Color.White
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(77, 15)
        Me.ToolStripLabel1.Text = "Go To Ralnonix"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'randomVar
        '
        Me.randomVar.AutoSize = True
        Me.randomVar.BackColor = System.Drawing.Color.Transparent
        Me.randomVar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.randomVar.CheckState = My.MySettings.Default.keepRanVar
        Me.randomVar.DataBindings.Add(New System.Windows.Forms.Binding("CheckState", My.MySettings.Default, "keepRanVar", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.randomVar.Location = New System.Drawing.Point(18, 51)
        Me.randomVar.Name = "randomVar"
        Me.randomVar.Size = New System.Drawing.Size(111, 17)
        Me.randomVar.TabIndex = 261
        Me.randomVar.Text = "Random variables"
        Me.ToolTip1.SetToolTip(Me.randomVar, "Variables will always be consecutive letters.")
        Me.randomVar.UseVisualStyleBackColor = False
        '
        'comment3
        '
        Me.comment3.AutoSize = True
        Me.comment3.BackColor = System.Drawing.Color.Red
        Me.comment3.Location = New System.Drawing.Point(6, 92)
        Me.comment3.Name = "comment3"
        Me.comment3.Size = New System.Drawing.Size(13, 13)
        Me.comment3.TabIndex = 272
        Me.comment3.Text = "?"
        Me.ToolTip1.SetToolTip(Me.comment3, "Value will also be used for" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the maximum value of " & _
            "the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "numerator for fraction answers.")
        '
        'comment2
        '
        Me.comment2.AutoSize = True
        Me.comment2.BackColor = System.Drawing.Color.Red
        Me.comment2.Location = New System.Drawing.Point(6, 57)
        Me.comment2.Name = "comment2"
        Me.comment2.Size = New System.Drawing.Size(13, 13)
        Me.comment2.TabIndex = 273
        Me.comment2.Text = "?"
        Me.ToolTip1.SetToolTip(Me.comment2, "Value will also be used for" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the maximum value of " & _
            "the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "denominator for fraction answers.")
        '
        'comment4
        '
        Me.comment4.AutoSize = True
        Me.comment4.BackColor = System.Drawing.Color.Red
        Me.comment4.Location = New System.Drawing.Point(105, 104)
        Me.comment4.Name = "comment4"
        Me.comment4.Size = New System.Drawing.Size(13, 13)
        Me.comment4.TabIndex = 274
        Me.comment4.Text = "?"
        Me.ToolTip1.SetToolTip(Me.comment4, "When saving forms please be patient" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "as it could take" & _
            " up to 10 seconds to save" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "or more if you are savi" & _
            "ng multiple forms.")
        '
        'largePreview
        '
        Me.largePreview.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.largePreview.Location = New System.Drawing.Point(578, 458)
        Me.largePreview.Name = "largePreview"
        Me.largePreview.Size = New System.Drawing.Size(52, 32)
        Me.largePreview.TabIndex = 284
        Me.largePreview.Text = "LP"
        Me.ToolTip1.SetToolTip(Me.largePreview, "Click for a larger" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "preview window" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to open.")
        Me.largePreview.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Transparent
        Me.Panel5.BackgroundImage = My.Resources.Resources.systemPanelBackground
        Me.Panel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel5.Controls.Add(Me.uniqueSolution)
        Me.Panel5.Controls.Add(Me.noSolution)
        Me.Panel5.Controls.Add(Me.infinity)
        Me.Panel5.Location = New System.Drawing.Point(96, 9)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(177, 88)
        Me.Panel5.TabIndex = 280
        Me.ToolTip1.SetToolTip(Me.Panel5, "Questions will come out in the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "order seen here.  Check" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & """Shuffle questions"" to j" & _
            "umble" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the order.")
        '
        'verticalNumbering
        '
        Me.verticalNumbering.AutoSize = True
        Me.verticalNumbering.BackColor = System.Drawing.Color.Transparent
        Me.verticalNumbering.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.verticalNumbering.CheckState = My.MySettings.Default.keepAlignment
        Me.verticalNumbering.DataBindings.Add(New System.Windows.Forms.Binding("CheckState", My.MySettings.Default, "keepAlignment", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.verticalNumbering.Location = New System.Drawing.Point(18, 179)
        Me.verticalNumbering.Name = "verticalNumbering"
        Me.verticalNumbering.Size = New System.Drawing.Size(113, 17)
        Me.verticalNumbering.TabIndex = 265
        Me.verticalNumbering.Text = "Vertical numbering"
        Me.verticalNumbering.UseVisualStyleBackColor = False
        '
        'hints
        '
        Me.hints.AutoSize = True
        Me.hints.BackColor = System.Drawing.Color.Transparent
        Me.hints.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.hints.CheckState = My.MySettings.Default.keepHints
        Me.hints.DataBindings.Add(New System.Windows.Forms.Binding("CheckState", My.MySettings.Default, "keepHints", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.hints.Location = New System.Drawing.Point(18, 74)
        Me.hints.Name = "hints"
        Me.hints.Size = New System.Drawing.Size(119, 17)
        Me.hints.TabIndex = 252
        Me.hints.Text = "Turn off mouse tips."
        Me.hints.UseVisualStyleBackColor = False
        '
        'maxXanswer
        '
        Me.maxXanswer.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "keepX", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.maxXanswer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.maxXanswer.Location = New System.Drawing.Point(454, 256)
        Me.maxXanswer.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.maxXanswer.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.maxXanswer.Name = "maxXanswer"
        Me.maxXanswer.Size = New System.Drawing.Size(47, 22)
        Me.maxXanswer.TabIndex = 250
        Me.maxXanswer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.maxXanswer.Value = My.MySettings.Default.keepX
        '
        'maxYanswer
        '
        Me.maxYanswer.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "keepY", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.maxYanswer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.maxYanswer.Location = New System.Drawing.Point(454, 293)
        Me.maxYanswer.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.maxYanswer.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.maxYanswer.Name = "maxYanswer"
        Me.maxYanswer.Size = New System.Drawing.Size(47, 22)
        Me.maxYanswer.TabIndex = 249
        Me.maxYanswer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.maxYanswer.Value = My.MySettings.Default.keepY
        '
        'maxConst
        '
        Me.maxConst.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "keepConst", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.maxConst.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.maxConst.Location = New System.Drawing.Point(454, 404)
        Me.maxConst.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.maxConst.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.maxConst.Name = "maxConst"
        Me.maxConst.Size = New System.Drawing.Size(47, 22)
        Me.maxConst.TabIndex = 226
        Me.maxConst.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.maxConst.Value = My.MySettings.Default.keepConst
        '
        'maxYcoeff
        '
        Me.maxYcoeff.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "keepyCoeff", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.maxYcoeff.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.maxYcoeff.Location = New System.Drawing.Point(454, 367)
        Me.maxYcoeff.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.maxYcoeff.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.maxYcoeff.Name = "maxYcoeff"
        Me.maxYcoeff.Size = New System.Drawing.Size(47, 22)
        Me.maxYcoeff.TabIndex = 222
        Me.maxYcoeff.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.maxYcoeff.Value = My.MySettings.Default.keepyCoeff
        '
        'maxXcoeff
        '
        Me.maxXcoeff.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "keepxCoeff", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.maxXcoeff.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.maxXcoeff.Location = New System.Drawing.Point(454, 330)
        Me.maxXcoeff.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.maxXcoeff.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.maxXcoeff.Name = "maxXcoeff"
        Me.maxXcoeff.Size = New System.Drawing.Size(47, 22)
        Me.maxXcoeff.TabIndex = 221
        Me.maxXcoeff.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.maxXcoeff.Value = My.MySettings.Default.keepxCoeff
        '
        'firstVarNum
        '
        Me.firstVarNum.LargeChange = 1
        Me.firstVarNum.Location = New System.Drawing.Point(48, 25)
        Me.firstVarNum.Maximum = 24
        Me.firstVarNum.Minimum = 2
        Me.firstVarNum.Name = "firstVarNum"
        Me.firstVarNum.Size = New System.Drawing.Size(16, 22)
        Me.firstVarNum.TabIndex = 269
        Me.firstVarNum.Value = 3
        '
        'secondVarNum
        '
        Me.secondVarNum.LargeChange = 1
        Me.secondVarNum.Location = New System.Drawing.Point(96, 25)
        Me.secondVarNum.Maximum = 23
        Me.secondVarNum.Minimum = 1
        Me.secondVarNum.Name = "secondVarNum"
        Me.secondVarNum.Size = New System.Drawing.Size(16, 22)
        Me.secondVarNum.TabIndex = 270
        Me.secondVarNum.Value = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.BackgroundImage = My.Resources.Resources.systemPanelBackground
        Me.GroupBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GroupBox1.Controls.Add(Me.eqType1)
        Me.GroupBox1.Controls.Add(Me.eqType4)
        Me.GroupBox1.Controls.Add(Me.eqType3)
        Me.GroupBox1.Controls.Add(Me.eqType2)
        Me.GroupBox1.Location = New System.Drawing.Point(284, 139)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(231, 57)
        Me.GroupBox1.TabIndex = 275
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BackgroundImage = My.Resources.Resources.systemPanelBackground
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.answerTypes)
        Me.Panel1.Location = New System.Drawing.Point(96, 139)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(178, 57)
        Me.Panel1.TabIndex = 276
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BackgroundImage = My.Resources.Resources.systemPanelBackground
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.firstVar)
        Me.Panel2.Controls.Add(Me.secondVar)
        Me.Panel2.Controls.Add(Me.randomVar)
        Me.Panel2.Controls.Add(Me.firstVarNum)
        Me.Panel2.Controls.Add(Me.secondVarNum)
        Me.Panel2.Controls.Add(Me.hints)
        Me.Panel2.Controls.Add(Me.verticalNumbering)
        Me.Panel2.Controls.Add(Me.toggleQuestions)
        Me.Panel2.Controls.Add(Me.toggleAnswers)
        Me.Panel2.Controls.Add(Me.separator)
        Me.Panel2.Controls.Add(Me.leadCoeffSign)
        Me.Panel2.Location = New System.Drawing.Point(96, 203)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(177, 253)
        Me.Panel2.TabIndex = 277
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.BackgroundImage = My.Resources.Resources.systemPanelBackground
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel3.Controls.Add(Me.openEnded)
        Me.Panel3.Controls.Add(Me.multChoice)
        Me.Panel3.Location = New System.Drawing.Point(284, 76)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(127, 57)
        Me.Panel3.TabIndex = 278
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.BackgroundImage = My.Resources.Resources.systemPanelBackground
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.xAnswerLabel)
        Me.Panel4.Controls.Add(Me.yAnswerLabel)
        Me.Panel4.Controls.Add(Me.comment2)
        Me.Panel4.Controls.Add(Me.comment3)
        Me.Panel4.Controls.Add(Me.xCoeffLabel)
        Me.Panel4.Controls.Add(Me.yCoeffLabel)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Location = New System.Drawing.Point(284, 203)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(231, 253)
        Me.Panel4.TabIndex = 279
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Transparent
        Me.Panel6.BackgroundImage = My.Resources.Resources.systemPanelBackground
        Me.Panel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel6.Controls.Add(Me.wholeNumbers)
        Me.Panel6.Controls.Add(Me.fractions)
        Me.Panel6.Location = New System.Drawing.Point(284, 9)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(180, 61)
        Me.Panel6.TabIndex = 281
        '
        'userViewAnswers
        '
        Me.userViewAnswers.Font = New System.Drawing.Font("Cordia New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.userViewAnswers.Location = New System.Drawing.Point(482, 0)
        Me.userViewAnswers.Name = "userViewAnswers"
        Me.userViewAnswers.ReadOnly = True
        Me.userViewAnswers.Size = New System.Drawing.Size(164, 444)
        Me.userViewAnswers.TabIndex = 283
        Me.userViewAnswers.Text = ""
        '
        'userViewQuestions
        '
        Me.userViewQuestions.Font = New System.Drawing.Font("Courier New", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.userViewQuestions.ForeColor = System.Drawing.Color.White
        Me.userViewQuestions.Location = New System.Drawing.Point(0, 0)
        Me.userViewQuestions.Name = "userViewQuestions"
        Me.userViewQuestions.ReadOnly = True
        Me.userViewQuestions.Size = New System.Drawing.Size(476, 444)
        Me.userViewQuestions.TabIndex = 282
        Me.userViewQuestions.Text = ""
        '
        'panelPreview
        '
        Me.panelPreview.Controls.Add(Me.userViewQuestions)
        Me.panelPreview.Controls.Add(Me.userViewAnswers)
        Me.panelPreview.Location = New System.Drawing.Point(96, 9)
        Me.panelPreview.Name = "panelPreview"
        Me.panelPreview.Size = New System.Drawing.Size(649, 447)
        Me.panelPreview.TabIndex = 285
        Me.panelPreview.Visible = False
        '
        'fPreview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDark
        Me.BackgroundImage = My.Resources.Resources.toolStripColor
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(523, 510)
        Me.Controls.Add(Me.largePreview)
        Me.Controls.Add(Me.comment4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.problemsPerPage)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.maxXanswer)
        Me.Controls.Add(Me.maxYanswer)
        Me.Controls.Add(Me.warnings)
        Me.Controls.Add(Me.fractionCount)
        Me.Controls.Add(Me.wholeNumbersCount)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.answerPreview)
        Me.Controls.Add(Me.maxConst)
        Me.Controls.Add(Me.maxYcoeff)
        Me.Controls.Add(Me.maxXcoeff)
        Me.Controls.Add(Me.quesType2)
        Me.Controls.Add(Me.total)
        Me.Controls.Add(Me.quesType3)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.pageNum)
        Me.Controls.Add(Me.quesType1)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.panelPreview)
        Me.Controls.Add(Me.questionPreview)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fPreview"
        Me.Text = "System of Equations"
        CType(Me.problemsPerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fractionCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.wholeNumbersCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.quesType2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.quesType3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.quesType1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.maxXanswer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.maxYanswer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.maxConst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.maxYcoeff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.maxXcoeff, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.panelPreview.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents verticalNumbering As System.Windows.Forms.CheckBox
    Friend WithEvents problemsPerPage As System.Windows.Forms.NumericUpDown
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents eqType1 As System.Windows.Forms.CheckBox
    Friend WithEvents eqType2 As System.Windows.Forms.CheckBox
    Friend WithEvents randomVar As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents secondVar As System.Windows.Forms.TextBox
    Friend WithEvents eqType3 As System.Windows.Forms.CheckBox
    Friend WithEvents firstVar As System.Windows.Forms.TextBox
    Friend WithEvents eqType4 As System.Windows.Forms.CheckBox
    Friend WithEvents answerTypes As System.Windows.Forms.CheckBox
    Friend WithEvents xAnswerLabel As System.Windows.Forms.Label
    Friend WithEvents hints As System.Windows.Forms.CheckBox
    Friend WithEvents yAnswerLabel As System.Windows.Forms.Label
    Friend WithEvents maxXanswer As System.Windows.Forms.NumericUpDown
    Friend WithEvents maxYanswer As System.Windows.Forms.NumericUpDown
    Friend WithEvents warnings As System.Windows.Forms.Label
    Friend WithEvents separator As System.Windows.Forms.CheckBox
    Friend WithEvents toggleQuestions As System.Windows.Forms.CheckBox
    Friend WithEvents toggleAnswers As System.Windows.Forms.CheckBox
    Friend WithEvents fractionCount As System.Windows.Forms.NumericUpDown
    Friend WithEvents wholeNumbersCount As System.Windows.Forms.NumericUpDown
    Friend WithEvents wholeNumbers As System.Windows.Forms.CheckBox
    Friend WithEvents fractions As System.Windows.Forms.CheckBox
    Friend WithEvents multChoice As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents openEnded As System.Windows.Forms.RadioButton
    Friend WithEvents answerPreview As System.Windows.Forms.RichTextBox
    Friend WithEvents questionPreview As System.Windows.Forms.RichTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents maxConst As System.Windows.Forms.NumericUpDown
    Friend WithEvents leadCoeffSign As System.Windows.Forms.CheckBox
    Friend WithEvents yCoeffLabel As System.Windows.Forms.Label
    Friend WithEvents xCoeffLabel As System.Windows.Forms.Label
    Friend WithEvents maxYcoeff As System.Windows.Forms.NumericUpDown
    Friend WithEvents maxXcoeff As System.Windows.Forms.NumericUpDown
    Friend WithEvents quesType2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents infinity As System.Windows.Forms.CheckBox
    Friend WithEvents noSolution As System.Windows.Forms.CheckBox
    Friend WithEvents total As System.Windows.Forms.TextBox
    Friend WithEvents quesType3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents uniqueSolution As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents pageNum As System.Windows.Forms.NumericUpDown
    Friend WithEvents quesType1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents printFile As System.Windows.Forms.ToolStripButton
    Friend WithEvents saveAllButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents saveOneOnly As System.Windows.Forms.ToolStripButton
    Friend WithEvents generateForms As System.Windows.Forms.ToolStripButton
    Friend WithEvents createHeader As System.Windows.Forms.ToolStripButton
    Friend WithEvents numForms As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents clear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents firstVarNum As System.Windows.Forms.VScrollBar
    Friend WithEvents secondVarNum As System.Windows.Forms.VScrollBar
    Friend WithEvents comment3 As System.Windows.Forms.Label
    Friend WithEvents comment2 As System.Windows.Forms.Label
    Friend WithEvents comment4 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents GroupBox1 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents userViewAnswers As System.Windows.Forms.RichTextBox
    Friend WithEvents userViewQuestions As System.Windows.Forms.RichTextBox
    Friend WithEvents largePreview As System.Windows.Forms.Button
    Friend WithEvents preview As System.Windows.Forms.ToolStripButton
    Friend WithEvents panelPreview As System.Windows.Forms.Panel
End Class

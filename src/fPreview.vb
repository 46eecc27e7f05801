''' <summary>
''' Main settings form. It turns the chosen limits into worksheets and previews, prints and saves
''' them. Load wires shared handlers onto its checkboxes and number boxes.
''' </summary>
Public Class fPreview

    ''' <summary>
    ''' Last even value of problemsPerPage. It starts at 0, so the first odd value is always rounded
    ''' up.
    ''' </summary>
    Dim lastNumber As Integer
    Private Sub fPreview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Sets the button title to the state of hints in the Settings file.
        hints.Text = IIf(hints.Checked = True, "Turn on mouse tips.", "Turn off mouse tips.")

        'Sets maximum number of problems per page based on multiple choice and open ended.
        problemsPerPage.Maximum = IIf(multChoice.Checked = True, 12, 30)

        ' Starts at the largest allowed count. multChoice is checked in the designer, so the count
        ' is 12.
        problemsPerPage.Value = problemsPerPage.Maximum


        'Scans and sets controls to action.
        For Each c As Control In Me.Controls

            'Sets a text button to show if the vertical numbering is toggled.
            comment2.Visible = IIf(hints.Checked = True, False, True)
            ' Hint labels are hidden while hints is checked, matching hints_CheckedChanged.
            comment3.Visible = IIf(hints.Checked = True, False, True)
            comment4.Visible = IIf(hints.Checked = True, False, True)
            If verticalNumbering.Checked = True Then
                verticalNumbering.Text = "Uncheck for horizontal numbering"
            Else
                verticalNumbering.Text = "Check for vertical numbering"
            End If

            'Checks to see if the control is a panel.
            If TypeOf c Is Panel Then
                ' Only panels placed directly on the form are scanned, and only checkboxes one
                ' level inside them get the look handlers. GroupBox1 is a Panel, so the eqType
                ' boxes are included.
                'Checks to see if the control class is a checkbox.
                For Each chk As Control In c.Controls
                    If TypeOf chk Is CheckBox Then

                        ' Several checkboxes also have Handles-based CheckedChanged subs; both
                        ' those subs and this handler run.
                        AddHandler DirectCast(chk, CheckBox).CheckedChanged, AddressOf CheckBox_CheckedChanged

                        AddHandler DirectCast(chk, CheckBox).MouseEnter, AddressOf CheckBox_MouseEnter
                        AddHandler DirectCast(chk, CheckBox).MouseLeave, AddressOf CheckBox_MouseLeave
                        AddHandler DirectCast(chk, CheckBox).MouseUp, AddressOf CheckBox_MouseUp
                        AddHandler DirectCast(chk, CheckBox).MouseDown, AddressOf CheckBox_MouseDown

                        ' Boxes already checked by the designer or by bound settings never raise
                        ' CheckedChanged after this point, so their pressed image is set here.
                        chk.BackgroundImage = IIf(DirectCast(chk, CheckBox).Checked = True, My.Resources.grayButtonPress, Nothing)

                    End If
                Next
            End If
        Next


        'Check to see if a control is numeric up downs that pertain to variables.
        For Each c As Control In Me.Controls
            If TypeOf c Is NumericUpDown Then
                ' Only NumericUpDowns placed directly on the form get this handler; none of them
                ' sit inside a panel.
                AddHandler DirectCast(c, NumericUpDown).Validating, AddressOf Me.NumericUpDown_Validating

            End If
        Next

        'Check to see which checkbox is checked.
        For Each c As Control In Me.GroupBox1.Controls
            If TypeOf c Is CheckBox Then
                AddHandler DirectCast(c, CheckBox).CheckedChanged, AddressOf Me.GroupBox1_CheckControl

            End If
        Next
    End Sub

    'Saves the settings when the form closes.
    Private Sub fPreview_close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.FormClosing
        ' Bound controls update My.Settings as their values change; this call writes those values
        ' to disk.
        My.Settings.Save()
    End Sub
    'Changes the tooltip when changing the variables coefficients
    Private Sub maxXcoeff_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles maxXcoeff.ValueChanged
        ' The loop variable is typed CheckBox, so every control placed in GroupBox1 must be a
        ' CheckBox or the cast throws. The labels show the maximums as a sample equation. With
        ' maxima 5, 7 and 9 and letters x and y, eqType1 reads "5x + 7y = 9" and eqType3 reads "5x
        ' = -7y + 9".
        For Each jChk As CheckBox In Me.GroupBox1.Controls
            Select Case jChk.Name
                Case "eqType1"
                    eqType1.Text = String.Format("{0}{3} + {1}{4} = {2}", maxXcoeff.Value, maxYcoeff.Value, maxConst.Value, firstVar.Text, secondVar.Text)

                Case "eqType2"
                    eqType2.Text = String.Format("{1}{4} + {0}{3} = {2}", maxXcoeff.Value, maxYcoeff.Value, maxConst.Value, firstVar.Text, secondVar.Text)
                Case "eqType3"
                    eqType3.Text = String.Format("{0}{3} = -{1}{4} + {2}", maxXcoeff.Value, maxYcoeff.Value, maxConst.Value, firstVar.Text, secondVar.Text)
                Case "eqType4"
                    eqType4.Text = String.Format("{1}{4} = -{0}{3} + {2}", maxXcoeff.Value, maxYcoeff.Value, maxConst.Value, firstVar.Text, secondVar.Text)
            End Select
        Next

        'Toolstip messages for the maximum coefficient values based on the variable
        ToolTip1.SetToolTip(maxXcoeff, String.Format("The coefficients for {0} will be between", firstVar.Text) + vbCrLf + String.Format("{0} and -{0} inclusive.", maxXcoeff.Value))
    End Sub

    'Changes the tooltip when changing the variables coefficients
    Private Sub maxYcoeff_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles maxYcoeff.ValueChanged
        For Each jChk As CheckBox In Me.GroupBox1.Controls
            Select Case jChk.Name
                Case "eqType1"
                    eqType1.Text = String.Format("{0}{3} + {1}{4} = {2}", maxXcoeff.Value, maxYcoeff.Value, maxConst.Value, firstVar.Text, secondVar.Text)
                Case "eqType2"
                    eqType2.Text = String.Format("{1}{4} + {0}{3} = {2}", maxXcoeff.Value, maxYcoeff.Value, maxConst.Value, firstVar.Text, secondVar.Text)
                Case "eqType3"
                    eqType3.Text = String.Format("{0}{3} = -{1}{4} + {2}", maxXcoeff.Value, maxYcoeff.Value, maxConst.Value, firstVar.Text, secondVar.Text)
                Case "eqType4"
                    eqType4.Text = String.Format("{1}{4} = -{0}{3} + {2}", maxXcoeff.Value, maxYcoeff.Value, maxConst.Value, firstVar.Text, secondVar.Text)

            End Select
        Next

        'Toolstip messages for the maximum coefficient values based on the variable
        ToolTip1.SetToolTip(maxYcoeff, String.Format("The coefficients for {0} will be between", secondVar.Text) + vbCrLf + String.Format("{0} and -{0} inclusive.", maxYcoeff.Value))
    End Sub

    'Changes the tooltip when changing the constant coefficient.
    Private Sub maxConst_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles maxConst.ValueChanged
        For Each jChk As CheckBox In Me.GroupBox1.Controls
            Select Case jChk.Name
                Case "eqType1"
                    eqType1.Text = String.Format("{0}{3} + {1}{4} = {2}", maxXcoeff.Value, maxYcoeff.Value, maxConst.Value, firstVar.Text, secondVar.Text)
                Case "eqType2"
                    eqType2.Text = String.Format("{1}{4} + {0}{3} = {2}", maxXcoeff.Value, maxYcoeff.Value, maxConst.Value, firstVar.Text, secondVar.Text)
                Case "eqType3"
                    eqType3.Text = String.Format("{0}{3} = -{1}{4} + {2}", maxXcoeff.Value, maxYcoeff.Value, maxConst.Value, firstVar.Text, secondVar.Text)
                Case "eqType4"
                    eqType4.Text = String.Format("{1}{4} = -{0}{3} + {2}", maxXcoeff.Value, maxYcoeff.Value, maxConst.Value, firstVar.Text, secondVar.Text)
            End Select
        Next

        'Toolstip messages for the maximum constant value
        ToolTip1.SetToolTip(maxConst, String.Format("The constant term will be between" + vbCrLf + "{0} and -{0} inclusive.", maxConst.Value))
    End Sub

    'Changes the tooltip when changing the answer for variable 1.
    Private Sub maxXanswer_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles maxXanswer.ValueChanged
        'Toolstip messages for the maximum answer values based on the variable
        ToolTip1.SetToolTip(maxXanswer, String.Format("The answers for {0} will be between", firstVar.Text) + vbCrLf + String.Format("{0} and -{0} inclusive.", maxXanswer.Value))

    End Sub
    'Changes the tooltip when changing the answer for variable 2.
    Private Sub maxYanswer_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles maxYanswer.ValueChanged
        'Toolstip messages for the maximum answer values based on the variable
        ToolTip1.SetToolTip(maxYanswer, String.Format("The answers for {0} will be between", secondVar.Text) + vbCrLf + String.Format("{0} and -{0} inclusive.", maxYanswer.Value))
    End Sub

    'Creates the Header for the Worksheet.
    Private Sub createHeader_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles createHeader.Click
        ' Opens the default instance of fHeader with the title box focused.
        fHeader.Show()
        fHeader.title.Focus()
    End Sub

    'Generates the forms
    Sub generateForms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles generateForms.Click
        'Disable and enable buttons
        generateForms.Enabled = False
        preview.Enabled = True

        'Set variables
        pageNum.Maximum = Val(numForms.SelectedItem)

        'Clear lists
        eqType.Clear()
        ' Lists are emptied before questionType refills them, so repeated Generate clicks start
        ' fresh.
        questRepeat.Clear()
        eq1List.Clear()
        eq2List.Clear()
        cbQuestype.Clear()
        cbQuestnum.Clear()
        cbQuestnumSub.Clear()
        cbQuestypeSub.Clear()
        questionPreview.Clear()
        answerPreview.Clear()
        'shows the progress bar
        ProgressBar1.Show()

        'Creates the worksheets with the parameters given.
        questionType()

        'Creates the viewing panels with the correct formatting of the questions.
        createView()

        'shows the warning message for any repeated questions
        If questRepeat.Count > 0 Then
            colorText()
            ' Picks singular or plural, for example "You have 1 repeated question."
            Dim num As String = IIf(questRepeat.Count = 1, " question.", " questions.")
            warnings.Text = String.Format("You have {0} repeated" & num, questRepeat.Count)
        Else
            warnings.Text = "Messages"
        End If

        'Enable buttons and hide progress bar
        clear.Enabled = True
        ProgressBar1.Value = 0
        ProgressBar1.Hide()
        generateForms.Enabled = True
    End Sub

    'Creates the user view and larger preview panels for the worksheets.
    Sub createView()
        userViewAnswers.Clear()
        userViewQuestions.Clear()
        fLargePreview.largePreviewAnswers.Clear()
        fLargePreview.largePreviewQuestions.Clear()

        ' Mono gives the whole text the box's own font when the box first gets its window, so the
        ' windows are made before the text goes in.
        Dim windows() As IntPtr = {userViewQuestions.Handle, userViewAnswers.Handle}

        ' The large preview keeps the full-size RTF; only the user view boxes are shrunk.
        fLargePreview.largePreviewQuestions.Rtf = questionPreview.Rtf
        fLargePreview.largePreviewAnswers.Rtf = answerPreview.Rtf

        ' Every font size in the RTF (\fs, in half points) is scaled. Size 12 maps to 7.5 in both
        ' boxes; other sizes scale by 7/12 for questions and 7.5/12 for answers. For example, 14 pt
        ' becomes about 8.17 pt in questions and 8.75 pt in answers.
        userViewQuestions.Rtf = System.Text.RegularExpressions.Regex.Replace(questionPreview.Rtf, "\\fs(\d+)", Function(size) "\fs" & IIf(size.Groups(1).Value = "24", 15, Math.Round(size.Groups(1).Value * 7 / 12)))
        userViewAnswers.Rtf = System.Text.RegularExpressions.Regex.Replace(answerPreview.Rtf, "\\fs(\d+)", Function(size) "\fs" & IIf(size.Groups(1).Value = "24", 15, Math.Round(size.Groups(1).Value * 7.5 / 12)))

        ' Mono writes text in the box's own colour with no colour table, and such text takes the
        ' colour of the box it is read into, white here; on Windows the RTF carries black. The
        ' repeated questions are marked after this.
        userViewQuestions.Select(0, userViewQuestions.TextLength)
        userViewQuestions.SelectionColor = questionPreview.ForeColor

        userViewQuestions.Visible = True
        userViewAnswers.Visible = True

        ' Puts the caret at the start.
        userViewQuestions.Select(0, 0)
    End Sub

    'Saves all the forms and answers.
    Private Sub saveAllButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveAllButton.Click
        saveAllButton.Enabled = False
        saveOneOnly.Enabled = False
        ' Nothing is saved while the question preview is empty.
        If questionPreview.Text <> "" Then
            'saves all files
            save(2)
        End If
        saveAllButton.Enabled = True
        saveOneOnly.Enabled = True
    End Sub

    'Saves only the form and answers shown.
    Private Sub saveOneOnly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveOneOnly.Click
        saveOneOnly.Enabled = False
        'saves only one file
        If questionPreview.Text <> "" Then
            save(1)
        End If
        saveOneOnly.Enabled = True

        ' Save All returns only when more than one form is chosen; index 0 is a single form.
        saveAllButton.Enabled = IIf(numForms.SelectedIndex > 0, True, False)
    End Sub

    'Scrolls through the number of forms and updates the preview.
    Private Sub pageNum_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pageNum.ValueChanged

        'clears preview to shown updated text
        questionPreview.Clear()
        answerPreview.Clear()
        userViewAnswers.Clear()
        userViewQuestions.Clear()
        fLargePreview.largePreviewAnswers.Clear()
        fLargePreview.largePreviewQuestions.Clear()

        'number of forms changes preview
        If totalQuestions > 0 Then
            ' pageNum is 1-based and worksheets are indexed from 0, so page 1 builds worksheet 0.
            createWorksheet(Convert.ToInt32(pageNum.Value - 1))
            createView()
        End If

        ' Clearing the previews drops the highlighting of repeated questions, so it is reapplied.
        If questRepeat.Count > 0 Then
            colorText()
        End If

    End Sub

    'Adds up the total number of questions.
    Private Sub quesType1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles quesType1.ValueChanged

        ' The sum is converted to text, and changing total.Text runs total_TextChanged, which
        ' updates the button states.
        total.Text = quesType1.Value + quesType2.Value + quesType3.Value

        If quesType1.Value > 0 Then
            answerTypes.Enabled = True
        Else
            answerTypes.Enabled = False
        End If

        'Sets the number categories in the fraction and whole numbers count.
        If wholeNumbers.Checked = True And fractions.Checked = False Then
            ' quesType1 may hold 25 when only one answer kind is checked, and 25 + 25 = 50 when
            ' both are.
            quesType1.Maximum = wholeNumbersCount.Maximum
            wholeNumbersCount.Value = quesType1.Value
        ElseIf wholeNumbers.Checked = False And fractions.Checked = True Then
            quesType1.Maximum = fractionCount.Maximum
            fractionCount.Value = quesType1.Value
        ElseIf wholeNumbers.Checked = True Then

            quesType1.Maximum = wholeNumbersCount.Maximum + fractionCount.Maximum

            ' Splits a new quesType1 value between the two counts. While whole numbers are below
            ' their maximum they take the change: quesType1 10 with 3 fractions makes whole 7.
            ' Otherwise, or where whole numbers would fall below their minimum, fractions take the
            ' remainder; where fractions would fall below theirs, whole numbers take it. Where
            ' neither can, as at 1 with both at their minimum of 1, quesType1 goes back.
            If (wholeNumbersCount.Value < wholeNumbersCount.Maximum Or quesType1.Value - wholeNumbersCount.Value < fractionCount.Minimum) And quesType1.Value - fractionCount.Value >= wholeNumbersCount.Minimum Then
                wholeNumbersCount.Value = quesType1.Value - fractionCount.Value
            ElseIf quesType1.Value - wholeNumbersCount.Value >= fractionCount.Minimum Then

                fractionCount.Value = quesType1.Value - wholeNumbersCount.Value
            Else
                quesType1.Value = wholeNumbersCount.Value + fractionCount.Value
            End If
        End If
    End Sub

    Private Sub quesType2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles quesType2.ValueChanged
        'Sets the total number of questions.
        total.Text = quesType1.Value + quesType2.Value + quesType3.Value
    End Sub

    Private Sub quesType3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles quesType3.ValueChanged
        'Sets the total number of questions.
        total.Text = quesType1.Value + quesType2.Value + quesType3.Value

    End Sub

    Private Sub uniqueSolution_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uniqueSolution.CheckedChanged

        ' Answer kinds apply only to unique-solution questions, so they follow uniqueSolution.
        answerTypes.Enabled = IIf(uniqueSolution.Checked = True, True, False)

        'Enables and disables answer choice based on whether unique solutions are available.
        If uniqueSolution.Checked = False Then
            fractions.Checked = False
            answerTypes.Checked = False
        End If
        wholeNumbers.Enabled = IIf(uniqueSolution.Checked = True, True, False)
        wholeNumbers.Checked = IIf(uniqueSolution.Checked = True, True, False)

        'enables fractions if uniqueSolution is checked.
        fractions.Enabled = IIf(uniqueSolution.Checked = True, True, False)

        'enables the number choice for unique solutions.
        quesType1.Enabled = IIf(uniqueSolution.Checked = True, True, False)

        'sets the value for the number of unique solutions to 1.
        quesType1.Minimum = IIf(uniqueSolution.Checked = True, 1, 0)
        ' Minimum is set before Value. When unchecking, Value 0 would be out of range while
        ' Minimum is still 1, and NumericUpDown rejects a Value outside Minimum..Maximum. When
        ' checking, raising Minimum to 1 already lifts a Value of 0.
        quesType1.Value = IIf(uniqueSolution.Checked = True, 1, 0)
    End Sub

    Private Sub noSolution_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles noSolution.CheckedChanged

        'enables the number choice for no solutions.
        quesType2.Enabled = IIf(noSolution.Checked = True, True, False)
        'sets the value for the number of no solutions to 1.
        quesType2.Minimum = IIf(noSolution.Checked = True, 1, 0)
        ' Same order as for quesType1: Minimum first, so that Value 0 is never below the old
        ' Minimum of 1.
        quesType2.Value = IIf(noSolution.Checked = True, 1, 0)

    End Sub

    Private Sub manySolutions_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles infinity.CheckedChanged

        'enables the number choice for many solutions.
        quesType3.Enabled = IIf(infinity.Checked = True, True, False)

        'sets the value for the number of many solutions to 1.
        quesType3.Minimum = IIf(infinity.Checked = True, 1, 0)
        ' Same order as for quesType1: Minimum first, so that Value 0 is never below the old
        ' Minimum of 1.
        quesType3.Value = IIf(infinity.Checked = True, 1, 0)

    End Sub

    'Sets the values of the unique solution, unique solution, and whole numbers text boxes.
    Private Sub wholeNumbers_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wholeNumbers.CheckedChanged
        If wholeNumbers.Checked = True Then
            wholeNumbersCount.Minimum = 1

            'when whole numbers are checked and the fractions are not.
            wholeNumbersCount.Value = IIf(fractions.Checked = True, quesType1.Value - fractionCount.Value, quesType1.Value)

        ElseIf fractions.Checked = True And uniqueSolution.Checked = True Then
            quesType1.Value = fractionCount.Value
            wholeNumbersCount.Minimum = 0
            ' Minimum drops to 0 before Value is set to 0, for the same range reason.
            wholeNumbersCount.Value = 0
        Else
            ' Neither answer kind remains, so unique solutions are turned off and the count is
            ' zeroed.
            uniqueSolution.Checked = False
            quesType1.Minimum = 0
            quesType1.Value = 0
            wholeNumbersCount.Minimum = 0
            wholeNumbersCount.Value = 0
        End If

        wholeNumbersCount.Enabled = IIf(wholeNumbers.Checked = True, True, False)

    End Sub
    'Sets the values of the unique solution, unique solution, and fraction text boxes.
    Private Sub fractions_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fractions.CheckedChanged
        If fractions.Checked = True Then
            fractionCount.Minimum = 1

            'Sets the value of the fraction when the whole numbers check button is checkedChanged.
            fractionCount.Value = IIf(wholeNumbers.Checked = True, quesType1.Value - wholeNumbersCount.Value, quesType1.Value)

        ElseIf wholeNumbers.Checked = True And uniqueSolution.Checked = True Then
            quesType1.Value = wholeNumbersCount.Value
            fractionCount.Minimum = 0
            ' Minimum drops to 0 before Value is set to 0, for the same range reason.
            fractionCount.Value = 0
        Else
            ' Neither answer kind remains, so whole numbers and all counts go back to zero.
            wholeNumbers.Checked = False
            quesType1.Minimum = 0
            quesType1.Value = 0
            wholeNumbersCount.Minimum = 0
            wholeNumbersCount.Value = 0
            fractionCount.Minimum = 0
            fractionCount.Value = 0

        End If

        fractionCount.Enabled = IIf(fractions.Checked = True, True, False)

    End Sub
    'Sets the values of the unique whole numbers text boxes.
    Private Sub wholeNumbersCount_valueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wholeNumbersCount.ValueChanged
        'When both the whole numbers and the fractions are checked.
        If wholeNumbers.Checked = True And fractions.Checked = True Then
            quesType1.Maximum = wholeNumbersCount.Maximum + fractionCount.Maximum
            ' quesType1, wholeNumbersCount and fractionCount handlers set each other. The chain
            ' stops once the values agree, because assigning an unchanged Value raises no
            ' ValueChanged. For example, whole 4 plus fraction 3 sets quesType1 to 7.
            quesType1.Value = wholeNumbersCount.Value + fractionCount.Value

        ElseIf wholeNumbers.Checked = False And fractions.Checked = True Then
            quesType1.Maximum = fractionCount.Maximum
            quesType1.Value = fractionCount.Value
        ElseIf wholeNumbers.Checked = True And fractions.Checked = False Then
            quesType1.Maximum = wholeNumbersCount.Maximum
            quesType1.Value = wholeNumbersCount.Value
        ElseIf wholeNumbers.Checked = False And fractions.Checked = False Then
            ' With no answer kind left, unique-solution questions cannot be made, so that type is
            ' switched off.
            uniqueSolution.Checked = False
        End If

    End Sub
    'Sets the values of the unique fraction text boxes.
    Private Sub fractionCount_valueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fractionCount.ValueChanged

        'When both the whole numbers and the fractions are checked.
        If wholeNumbers.Checked = True And fractions.Checked = True Then
            quesType1.Maximum = wholeNumbersCount.Maximum + fractionCount.Maximum
            quesType1.Value = wholeNumbersCount.Value + fractionCount.Value

        ElseIf wholeNumbers.Checked = False And fractions.Checked = True Then
            quesType1.Maximum = fractionCount.Maximum
            quesType1.Value = fractionCount.Value
        ElseIf wholeNumbers.Checked = True And fractions.Checked = False Then
            quesType1.Maximum = wholeNumbersCount.Maximum
            quesType1.Value = wholeNumbersCount.Value
        ElseIf wholeNumbers.Checked = False And fractions.Checked = False Then
            uniqueSolution.Checked = False
        End If

    End Sub

    'Clears the view, enables or disables certain controls.
    Private Sub clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clear.Click
        'clears the previews
        questionPreview.Clear()
        answerPreview.Clear()
        userViewAnswers.Clear()
        userViewQuestions.Clear()
        fLargePreview.largePreviewQuestions.Clear()
        fLargePreview.largePreviewAnswers.Clear()

        ' The preview panel overlaps the settings panels, so it is sent behind them.
        panelPreview.SendToBack()

        'clears list of repeated questions and disables buttons
        questRepeat.Clear()
        largePreview.Visible = False
        userViewAnswers.Visible = False
        userViewQuestions.Visible = False
        'clear equation list
        eq1List.Clear()
        eq2List.Clear()

        'clear question lists
        cbQuestype.Clear()
        cbQuestnum.Clear()


        'resets form controls
        numForms.SelectedIndex = 0
        printFile.Enabled = False
        saveAllButton.Enabled = False
        saveOneOnly.Enabled = False
        preview.Enabled = False
        numForms.Enabled = True


        ' Leaves preview mode if it is active, restoring the narrow 540 width, scaled as in
        ' preview_Click.
        If preview.Text = "Back" Then
            ClientSize = New Size((540 - 17) * CurrentAutoScaleDimensions.Width / 6, ClientSize.Height)
            panelPreview.Visible = False
            preview.Text = "Preview"
        End If
    End Sub

    Private Sub hints_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hints.CheckedChanged
        ' hints checked means tips are off, so ToolTip1 is deactivated and the "?" labels are
        ' hidden.
        ToolTip1.Active = IIf(hints.Checked = True, False, True)
        hints.Text = IIf(hints.Checked = True, "Turn on mouse hints.", "Turn off mouse hints.")
        comment2.Visible = IIf(hints.Checked = True, False, True)
        comment3.Visible = IIf(hints.Checked = True, False, True)
        comment4.Visible = IIf(hints.Checked = True, False, True)
    End Sub

    Private Sub total_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles total.TextChanged
        'disables button if total questions equals zero
        generateForms.Enabled = IIf(Val(total.Text) > 0, True, False)
        printFile.Enabled = IIf(Val(total.Text) > 0 And questionPreview.Text <> "", True, False)
        ' Also casts every GroupBox1 control to CheckBox. Generate stays enabled only if the total
        ' is above 0 and at least one equation form is checked.
        For Each jChk As CheckBox In GroupBox1.Controls
            If jChk.Checked = True Then
                generateForms.Enabled = IIf(Val(total.Text) = 0, False, True)
                Exit For
            Else
                generateForms.Enabled = False
            End If
        Next
        'sets warning of saving multiple multiple pages
        If Val(total.Text) > 20 And Val(numForms.Text) > 1 Then
            warnings.Text = "Please note that saving multiple forms with a" & vbLf
            warnings.Text += "higher number of total questions will take longer to save." & vbLf
            warnings.Text += "Please be patient when doing so."
        Else
            warnings.Text = "No messages"
        End If
    End Sub

    Private Sub firstVar_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles firstVar.TextChanged
        xAnswerLabel.Text = String.Format("Choose a maximum" + vbCrLf + "absolute value answer" & vbCrLf & "for {0}.", firstVar.Text)
        xCoeffLabel.Text = String.Format("Choose a maximum" + vbCrLf + "coefficient for {0}.", firstVar.Text)
        'Toolstip messages for the maximum coefficient values based on the variable
        ToolTip1.SetToolTip(maxXcoeff, String.Format("The coefficients for {0} will be between", firstVar.Text) + vbCrLf + String.Format("{0} and -{0} inclusive.", maxXcoeff.Value))

        For Each jChk As CheckBox In Me.GroupBox1.Controls
            Select Case jChk.Name
                Case "eqType1"
                    eqType1.Text = String.Format("{0}{3} + {1}{4} = {2}", maxXcoeff.Value, maxYcoeff.Value, maxConst.Value, firstVar.Text, secondVar.Text)
                Case "eqType2"
                    eqType2.Text = String.Format("{1}{4} + {0}{3} = {2}", maxXcoeff.Value, maxYcoeff.Value, maxConst.Value, firstVar.Text, secondVar.Text)
                Case "eqType3"
                    eqType3.Text = String.Format("{0}{3} = -{1}{4} + {2}", maxXcoeff.Value, maxYcoeff.Value, maxConst.Value, firstVar.Text, secondVar.Text)
                Case "eqType4"
                    eqType4.Text = String.Format("{1}{4} = -{0}{3} + {2}", maxXcoeff.Value, maxYcoeff.Value, maxConst.Value, firstVar.Text, secondVar.Text)

            End Select
        Next

    End Sub

    Private Sub secondVar_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles secondVar.TextChanged
        yAnswerLabel.Text = String.Format("Choose a maximum" + vbLf + "absolute value answer" & vbLf & "for {0}.", secondVar.Text)
        yCoeffLabel.Text = String.Format("Choose a maximum" + vbLf + "coefficient for {0}.", secondVar.Text)
        'Toolstip messages for the maximum coefficient values based on the variable
        ToolTip1.SetToolTip(maxYcoeff, String.Format("The coefficients for {0} will be between", secondVar.Text) + vbLf + String.Format("{0} and -{0} inclusive.", maxYcoeff.Value))

        For Each jChk As CheckBox In Me.GroupBox1.Controls
            Select Case jChk.Name
                Case "eqType1"
                    eqType1.Text = String.Format("{0}{3} + {1}{4} = {2}", maxXcoeff.Value, maxYcoeff.Value, maxConst.Value, firstVar.Text, secondVar.Text)
                Case "eqType2"
                    eqType2.Text = String.Format("{1}{4} + {0}{3} = {2}", maxXcoeff.Value, maxYcoeff.Value, maxConst.Value, firstVar.Text, secondVar.Text)
                Case "eqType3"
                    eqType3.Text = String.Format("{0}{3} = -{1}{4} + {2}", maxXcoeff.Value, maxYcoeff.Value, maxConst.Value, firstVar.Text, secondVar.Text)
                Case "eqType4"
                    eqType4.Text = String.Format("{1}{4} = -{0}{3} + {2}", maxXcoeff.Value, maxYcoeff.Value, maxConst.Value, firstVar.Text, secondVar.Text)
            End Select
        Next
    End Sub

    Private Sub toggleQuestions_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toggleQuestions.CheckedChanged
        If toggleQuestions.Checked = False And toggleAnswers.Checked = False And Val(numForms.Text) > 1 Then
            warnings.Text = "You need to toggle the questions and/or answers or else the" & vbLf & "forms will be the same."
        Else
            warnings.Text = "No messages."
        End If
    End Sub
    Private Sub toggleAnswers_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toggleAnswers.CheckedChanged
        If toggleQuestions.Checked = False And toggleAnswers.Checked = False And Val(numForms.Text) > 1 Then
            warnings.Text = "You need to toggle the questions and/or answers or else the" & vbLf & "forms will be the same."
        Else
            warnings.Text = "No messages."
        End If
    End Sub

    'Saves the file to the printer driver.
    Private Sub printFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles printFile.Click

        questionPreview.Clear()
        answerPreview.Clear()

        printFile.Enabled = False
        createWorksheet(Convert.ToInt32(pageNum.Value - 1))

        ' Appends the answer key text after the questions, so one document prints both.
        questionPreview.AppendText(answerPreview.Text)

        PrintDialog1.UseEXDialog = False
        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            'creates an object for the printDocument class
            Dim pdn As New System.Drawing.Printing.PrintDocument
            'creates the object for the printer class
            Dim pd As New library.printRTB
            'sets the printer name
            pdn.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
            'sets the margins
            pdn.DefaultPageSettings.Margins.Top = 50
            pdn.DefaultPageSettings.Margins.Bottom = 50
            pdn.DefaultPageSettings.Margins.Left = 50
            pdn.DefaultPageSettings.Margins.Right = 50
            pd.Font = questionPreview.Font
            pd.Rtf = questionPreview.Rtf

            'prints the document
            pd.PrintRichTextContents(pdn)
        End If
        ' Rebuilds the current worksheet so the preview again holds questions and answers
        ' separately rather than the combined print text.
        questionPreview.Clear()
        answerPreview.Clear()
        'resets the forms to where they were.
        printFile.Enabled = True
        ' Generate is kept off while the worksheet is rebuilt.
        generateForms.Enabled = False
        createWorksheet(Convert.ToInt32(pageNum.Value - 1))
        generateForms.Enabled = True
    End Sub

    'Sets the validation based on multiple choice or open ended.
    Private Sub multChoice_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles multChoice.CheckedChanged
        ' Lowering the Maximum to 12 also clamps a larger current Value down to 12.
        problemsPerPage.Maximum = IIf(multChoice.Checked = True, 12, 30)

        answerTypes.Enabled = True

        ' Several multiple-choice forms turn both shuffles on; without shuffling the forms would
        ' come out the same.
        If Val(numForms.Text) > 1 And multChoice.Checked = True Then
            toggleAnswers.Enabled = True
            toggleAnswers.Checked = True
            toggleQuestions.Checked = True
        End If
    End Sub

    Private Sub openEnded_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles openEnded.CheckedChanged

        ' Value 30 needs the Maximum already at 30, which multChoice_CheckedChanged sets when
        ' multChoice turns off.
        problemsPerPage.Value = IIf(openEnded.Checked = True, 30, 12)

        answerTypes.Enabled = False
        answerTypes.Checked = False

        toggleAnswers.Checked = False
        toggleAnswers.Enabled = False

    End Sub

    ''' <summary>
    ''' A new form count no longer matches any generated forms, so all output buttons wait for the
    ''' next Generate.
    ''' </summary>
    Private Sub numForms_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numForms.SelectedIndexChanged
        printFile.Enabled = False
        saveOneOnly.Enabled = False
        saveAllButton.Enabled = False
        preview.Enabled = False
        clear.Enabled = False

        If Val(numForms.Text) > 1 And multChoice.Checked = True Then
            toggleQuestions.Enabled = True
            toggleQuestions.Checked = True

            toggleAnswers.Enabled = True
            toggleAnswers.Checked = True
        Else

            toggleQuestions.Checked = False
            toggleAnswers.Enabled = False
            toggleAnswers.Checked = False
        End If
        'sets warning of saving multiple multiple pages
        If Val(numForms.Text) > 1 Then
            'sets warning of saving multiple multiple pages
            If Val(total.Text) > 20 Then
                warnings.Text = "Please note that saving multiple forms with a" & vbLf
                warnings.Text += "higher number of total questions will take longer to save." & vbLf
                warnings.Text += "Please be patient when doing so."
            Else
                warnings.Text = "No messages"
            End If
        End If
    End Sub

    'Checks to see if problems per page is a multiple of 2
    Private Sub problemsPerPage_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles problemsPerPage.ValueChanged
        ' Keeps problemsPerPage even. An odd value is pushed further in the direction it moved.
        ' For example, stepping up from 8 gives 9, which becomes 10; stepping down from 10 gives
        ' 9, which becomes 8. Setting Value here runs this handler again with an even value, which
        ' then records it. Minimum 6 and both maximums, 12 and 30, are even, so the push never
        ' leaves the range.
        If problemsPerPage.Value Mod 2 <> 0 Then
            If problemsPerPage.Value > lastNumber Then
                problemsPerPage.Value += 1
            Else
                problemsPerPage.Value -= 1
            End If
        End If
        lastNumber = problemsPerPage.Value
    End Sub

    'Changes the text to show whether vertical numbering is on or off.
    Private Sub verticalNumbering_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles verticalNumbering.CheckedChanged
        If verticalNumbering.Checked = True Then
            verticalNumbering.Text = "Uncheck for horizontal numbering"
        Else
            verticalNumbering.Text = "Check for vertical numbering"
        End If
    End Sub

    'Scrolls the variables
    Private Sub firstVarNum_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles firstVarNum.Scroll
        ' The two letters must differ. When the texts match, the other index moves one step and
        ' both texts are refreshed. Scroll comes before Value changes, so NewValue is read.
        If e.NewValue <= firstVarNum.Maximum And e.NewValue >= firstVarNum.Minimum Then
            firstVar.Text = getVariable(e.NewValue)
            If firstVar.Text = secondVar.Text Then
                secondVarNum.Value -= 1
            End If
            secondVar.Text = getVariable(secondVarNum.Value)
        End If
    End Sub

    Private Sub secondVarNum_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles secondVarNum.Scroll
        ' Mirror of firstVarNum_Scroll: a match moves the first index up by one.
        If e.NewValue <= secondVarNum.Maximum And e.NewValue >= secondVarNum.Minimum Then
            secondVar.Text = getVariable(e.NewValue)
            If secondVar.Text = firstVar.Text Then
                firstVarNum.Value += 1
            End If
            firstVar.Text = getVariable(firstVarNum.Value)
        End If
    End Sub

    'Opens the webpage.
    Private Sub ToolStripLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripLabel1.Click
        ' Process.Start passes the address to the shell, which opens the default browser. Mono 6
        ' hands no address on and throws, so there xdg-open is given it.
        Try
            System.Diagnostics.Process.Start("http://www.ralnonix.example")
        Catch ex As System.ComponentModel.Win32Exception
            System.Diagnostics.Process.Start("xdg-open", "http://www.ralnonix.example")
        End Try
    End Sub

    'When the checkbox is pressed, the color will change.
    Private Sub CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' sender is late-bound. This works only because Load attaches these handlers solely to
        ' CheckBox controls.
        sender.BackgroundImage = IIf(sender.Checked = True, My.Resources.grayButtonPress, Nothing)
    End Sub


    Private Sub CheckBox_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If sender.Checked = False Then
            sender.BackgroundImage = My.Resources.grayButtonLinear
        End If
    End Sub
    Private Sub CheckBox_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If sender.Checked = False Then
            sender.BackgroundImage = Nothing
        End If
    End Sub
    Private Sub CheckBox_MouseDown(ByVal sender As System.Object, ByVal e As System.EventArgs)
        sender.BackgroundImage = My.Resources.grayButtonPress
    End Sub

    Private Sub CheckBox_MouseUp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If sender.Checked = False Then
            sender.BackgroundImage = My.Resources.grayButtonLinear
        End If
    End Sub

    'Checks the value of the numeric up downs when they are validated.
    Private Sub NumericUpDown_Validating(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Late-bound on NumericUpDown. A cleared text box is refilled from the current Value when
        ' focus leaves.
        If sender.Text = "" Then
            sender.Text = sender.Value
        End If
    End Sub

    'Checks to see if one of the checkboxes is checked and makes sure it cannot be unchecked.
    Private Sub GroupBox1_CheckControl(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Keeps at least one equation form selected. Unchecking the last one re-checks eqType1.
        ' This handler is attached in Load, after CheckBox_CheckedChanged, so both run on each
        ' change.
        If eqType1.Checked = False And eqType2.Checked = False And eqType3.Checked = False And eqType4.Checked = False Then
            eqType1.Checked = True
        End If
    End Sub

    'Shows the larger preview form
    Private Sub largePreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles largePreview.Click
        fLargePreview.Show()
        ' The form is shown before its boxes receive the current RTF.
        fLargePreview.largePreviewQuestions.Rtf = questionPreview.Rtf
        fLargePreview.largePreviewAnswers.Rtf = answerPreview.Rtf
    End Sub

    'Compresses the form and shows the preview panel.
    Private Sub preview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles preview.Click

        If preview.Text = "Preview" Then
            preview.Text = "Back"

            panelPreview.Visible = True
            panelPreview.BringToFront()

            userViewQuestions.Visible = True
            userViewAnswers.Visible = True
            largePreview.Visible = True
            pageNum.Visible = True
            Label6.Visible = True
            ' 767 widens the form to show the preview panel; 540 restores the settings-only width.
            ' Both are window widths at the designed font, 17 of them the borders (the designed
            ' client is 523). The client part is scaled as AutoScaleMode Font scaled the layout: by
            ' the running font's width against the designed 6. Mono's font is wider (7 here), and
            ' its AutoScaleFactor is back at 1 once the layout is scaled; on Windows at the designed
            ' font the scale is 1.
            ClientSize = New Size((767 - 17) * CurrentAutoScaleDimensions.Width / 6, ClientSize.Height)

            numForms.Enabled = False

            printFile.Enabled = True
            saveOneOnly.Enabled = True

            ' Index 0 means one form, so Save All stays off for it.
            If numForms.SelectedIndex > 0 Then
                saveAllButton.Enabled = True
            End If


            preview.ToolTipText = "Change parameters"

        Else

            preview.Text = "Preview"

            panelPreview.Visible = False
            panelPreview.SendToBack()

            userViewQuestions.Visible = False
            userViewAnswers.Visible = False
            largePreview.Visible = False
            pageNum.Visible = False
            Label6.Visible = False
            ClientSize = New Size((540 - 17) * CurrentAutoScaleDimensions.Width / 6, ClientSize.Height)

            numForms.Enabled = True

            printFile.Enabled = False
            saveOneOnly.Enabled = False
            saveAllButton.Enabled = False

            preview.ToolTipText = "Preview worksheet"
        End If

    End Sub

    'Marks in red the numbers of the repeated questions in the question previews.
    Sub colorText()
        For Each box As RichTextBox In New RichTextBox() {questionPreview, userViewQuestions, fLargePreview.largePreviewQuestions}
            For Each number As String In questRepeat
                Dim at As Integer = box.Text.IndexOf(number)
                If at >= 0 Then box.Select(at, number.Length) : box.SelectionColor = Color.Red
            Next
            box.Select(0, 0)
        Next
    End Sub

    ''' <summary>
    ''' Saves the current form (1) or every form (2) as Rich Text, the worksheet followed by its
    ''' answer key. Save All numbers its files by form.
    ''' </summary>
    Sub save(ByVal files As Integer)
        Dim saveFile As New SaveFileDialog
        saveFile.Filter = "Rich Text Format (*.rtf)|*.rtf"
        If saveFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
            For form As Integer = IIf(files = 1, pageNum.Value, 1) To IIf(files = 1, pageNum.Value, pageNum.Maximum)
                questionPreview.Clear()
                answerPreview.Clear()
                createWorksheet(form - 1)
                questionPreview.AppendText(answerPreview.Text)
                questionPreview.SaveFile(IIf(files = 1, saveFile.FileName, IO.Path.ChangeExtension(saveFile.FileName, Nothing) & form & IO.Path.GetExtension(saveFile.FileName)))
            Next
        End If
        ' The previews show the current form again.
        questionPreview.Clear()
        answerPreview.Clear()
        createWorksheet(Convert.ToInt32(pageNum.Value - 1))
    End Sub
End Class

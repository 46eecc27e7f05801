''' <summary>
''' One test a job, each run from the main window as a user runs it.
''' </summary>
Public Class JobTests

    <Fact>
    Public Sub Start_opensTheMainWindowWithTheKeptSettings()
        Dim settings = Global.systemOfEquations.My.MySettings.Default
        settings.keepConst = 13
        settings.keepHints = CheckState.Checked
        Dim window = openWindow()
        Dim application = Global.systemOfEquations.My.MyProject.Application
        ' OnCreateMainForm is protected, so reflection runs the start-up step the application
        ' framework runs. The assertion then checks that it picked the same default fPreview
        ' instance that openWindow showed.
        application.GetType().GetMethod("OnCreateMainForm", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(application, Nothing)
        Assert.Same(window, application.GetType().GetProperty("MainForm", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(application))
        ' These assertions tie keepConst to maxConst (13) and keepHints to the hints box. With
        ' hints checked, comment2 stays hidden.
        Assert.Equal(13D, window.maxConst.Value)
        Assert.True(window.hints.Checked)
        Assert.False(window.comment2.Visible)
        ' Changing maxXanswer updates keepX at once, with no save call in between, so this setting
        ' follows its control.
        window.maxXanswer.Value = 4
        Assert.Equal(4D, settings.keepX)
        ' Unchecks keepHints again so that later windows open with hints off.
        settings.keepHints = CheckState.Unchecked
    End Sub

    <Fact>
    Public Sub QuestionKinds_countTheTotalAndEnableGenerate()
        ' No question kind is checked yet, so the total is 0 and Generate stays disabled.
        With openWindow()
            Assert.False(.generateForms.Enabled)
            .uniqueSolution.Checked = True
            .noSolution.Checked = True
            .quesType2.Value = 3
            ' quesType2 gives 3 and uniqueSolution gives its starting count of 1, so the total is
            ' 1 + 3 = 4.
            Assert.Equal("4", .total.Text)
            Assert.True(.generateForms.Enabled)
            .fractions.Checked = True
            .fractionCount.Value = 2
            ' Checking fractions with fractionCount 2 raises quesType1 to whole 1 + fractions 2 =
            ' 3. The total becomes 3 + 3 = 6.
            Assert.Equal(3D, .quesType1.Value)
            Assert.Equal("6", .total.Text)
            ' Lowering the count takes it from the kind that can give it up.
            .quesType1.Value = 2
            ' Lowering quesType1 from 3 to 2 leaves whole numbers at 1 and drops fractions from 2
            ' to 1.
            Assert.Equal({1D, 1D}, {.wholeNumbersCount.Value, .fractionCount.Value})
            .quesType1.Value = 1
            ' Asking for 1 bounces back to 2, because each checked kind keeps at least one
            ' question (1 + 1).
            Assert.Equal({2D, 1D, 1D}, {.quesType1.Value, .wholeNumbersCount.Value, .fractionCount.Value})
            .wholeNumbersCount.Value = 25
            .quesType1.Value = 25
            ' With wholeNumbersCount at 25, a total of 25 splits as 24 whole and 1 fraction, so
            ' the fraction kind keeps its one.
            Assert.Equal({24D, 1D}, {.wholeNumbersCount.Value, .fractionCount.Value})
            ' The last equation form can't be unchecked.
            .eqType1.Checked = False
            Assert.True(.eqType1.Checked)
            .uniqueSolution.Checked = False
            .noSolution.Checked = False
            ' Both kinds are unchecked, so nothing counts toward the total even though their
            ' counts keep their values.
            Assert.Equal("0", .total.Text)
            Assert.False(.generateForms.Enabled)
        End With
    End Sub

    <Fact>
    Public Sub Generate_makesTheFormsAndAKeyThatAnswersEachKind()
        ' Ten questions on form 0, read from pmMultiFormMod as [form][question]. The test relies
        ' on their order: unique 0–3, no solution 4–6, infinitely many 7–9.
        With generate(openWindow(), 4, 3, 3)
            For question = 0 To 9
                Dim options = pmMultiFormMod.wsAnswerPos(0)(question)
                ' Each question's four options must all differ.
                Assert.Equal(4, options.Distinct().Count())
                ' The key letter's offset from "A" picks the option, so "C" picks index 2.
                Dim answer = options(Asc(pmMultiFormMod.wsLetter(0)(question)) - Asc("A"))
                Dim first = coefficients(pmMultiFormMod.wsEq1(0)(question))
                Dim second = coefficients(pmMultiFormMod.wsEq2(0)(question))
                ' Key lines are numbered from 1, as "n. letter".
                Assert.Contains(String.Format("{0}. {1}", question + 1, pmMultiFormMod.wsLetter(0)(question)), .answerPreview.Text)
                Assert.Contains(pmMultiFormMod.wsEq1(0)(question), .questionPreview.Text)
                If question < 4 Then
                    Dim solution = point(answer)
                    ' For a unique system, the answer point put into a x + b y must give c exactly
                    ' in both equations.
                    Assert.Equal(first(2), first(0) * solution(0) + first(1) * solution(1))
                    Assert.Equal(second(2), second(0) * solution(0) + second(1) * solution(1))
                Else
                    ' a1·b2 = b1·a2 makes the lines parallel or the same. They are the same only
                    ' when a1·c2 = c1·a2 too: 2x + 3y = 5 with 4x + 6y = 10 passes both checks
                    ' (2·6 = 3·4, 2·10 = 5·4), which is what separates "All Real Numbers" from "No
                    ' Solution".
                    Assert.Equal(first(0) * second(1), first(1) * second(0))
                    Assert.Equal(If(question < 7, "No Solution", "All Real Numbers"), answer)
                    Assert.Equal(question >= 7, first(0) * second(2) = first(2) * second(0))
                End If
            Next
        End With
        ' Every fraction option, right or wrong, keeps its numerator within the y answer limit and
        ' its denominator within the x one, as the "?" tips say.
        Dim window = openWindow()
        ' This gives a wide x limit and a narrow y limit, with fraction answers only, so a mix-up
        ' of numerator and denominator limits would show.
        window.maxXanswer.Value = 20
        window.maxYanswer.Value = 3
        window.uniqueSolution.Checked = True
        window.fractions.Checked = True
        window.wholeNumbers.Checked = False
        generate(window, 10, 0, 0)
        For Each fraction In Text.RegularExpressions.Regex.Matches(String.Join(" ", pmMultiFormMod.wsAnswerPos(0).SelectMany(Function(options) options)), "(-?\d+)/(\d+)").Cast(Of Text.RegularExpressions.Match)()
            ' The regex matches only fractions, so whole-number options in the list are not
            ' checked.
            Assert.InRange(Math.Abs(CInt(fraction.Groups(1).Value)), 1, 3)
            Assert.InRange(CInt(fraction.Groups(2).Value), 2, 20)
        Next
    End Sub

    <Fact>
    Public Sub Generate_freeResponseFractionsAreInLowestTermsAndSolveBothEquations()
        Dim window = openWindow()
        window.openEnded.Checked = True
        window.uniqueSolution.Checked = True
        window.fractions.Checked = True
        ' With open-ended checked, wsAns holds the answer text itself rather than a letter; here 2
        ' questions get whole answers and 4 get fractions.
        window.wholeNumbersCount.Value = 2
        window.fractionCount.Value = 4
        generate(window, 6, 0, 0)
        For question = 0 To 5
            Dim answer = pmMultiFormMod.wsAns(0)(question)
            Assert.Contains(answer, window.answerPreview.Text)
            ' The first questions get the integer answers, the others fractions.
            Assert.Equal(question >= 2, answer.Contains("/"))
            For Each fraction In Text.RegularExpressions.Regex.Matches(answer, "(-?\d+)/(\d+)").Cast(Of Text.RegularExpressions.Match)()
                Dim numerator = Math.Abs(CInt(fraction.Groups(1).Value)), denominator = CInt(fraction.Groups(2).Value)
                ' Lowest terms means the denominator is above 1 and no d from 2 up to the
                ' denominator divides both parts; 4/6 fails at d = 2.
                Assert.True(denominator > 1 And Enumerable.Range(2, denominator - 1).All(Function(d) numerator Mod d <> 0 Or denominator Mod d <> 0), answer)
            Next
            Dim solution = point(answer)
            For Each equation In {pmMultiFormMod.wsEq1(0)(question), pmMultiFormMod.wsEq2(0)(question)}
                Dim abc = coefficients(equation)
                ' The fractions become doubles such as 1/3, so the sums are compared to 9 decimal
                ' places.
                Assert.Equal(abc(2), abc(0) * solution(0) + abc(1) * solution(1), 9)
            Next
        Next
    End Sub

    <Fact>
    Public Sub EquationForms_labelsFollowTheLimitsAndLeadingCoefficientsStayPositive()
        Dim window = openWindow()
        window.maxXcoeff.Value = 7
        window.maxYcoeff.Value = 8
        window.maxConst.Value = 9
        ' The form labels are built from the limits: form 1 as a x + b y = c and form 4 as b y =
        ' -a x + c.
        Assert.Equal("7x + 8y = 9", window.eqType1.Text)
        Assert.Equal("8y = -7x + 9", window.eqType4.Text)
        Assert.Contains("7 and -7", window.ToolTip1.GetToolTip(window.maxXcoeff))
        ' The x coefficients come from 1 up to maxXcoeff, made positive unless leadCoeffSign is
        ' checked. The y coefficients are at most maxYcoeff in size with either sign, and neither
        ' is ever 0.
        generate(window, 10, 5, 5)
        For question = 0 To 19
            For Each equation In {pmQuesType.eq1(question), pmQuesType.eq2(question)}
                Dim abc = coefficients(equation)
                Assert.InRange(abc(0), 1, 7)
                Assert.InRange(Math.Abs(abc(1)), 1, 8)
            Next
        Next
        window.leadCoeffSign.Checked = True
        generate(window, 20, 0, 0)
        ' With leadCoeffSign checked, each leading coefficient may be negative, so at least one of
        ' the 40 equations must start with a negative x coefficient.
        Assert.Contains(pmQuesType.eq1.Concat(pmQuesType.eq2), Function(equation) coefficients(equation)(0) < 0)
    End Sub

    <Fact>
    Public Sub Variables_followTheScrollBarsOrComeAtRandom()
        Dim window = openWindow()
        ' OnScroll is protected. Setting Value alone raises no Scroll event, so reflection raises
        ' it as a user's click would.
        Dim scroll = GetType(ScrollBar).GetMethod("OnScroll", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        window.firstVarNum.Value = 2
        scroll.Invoke(window.firstVarNum, {New ScrollEventArgs(ScrollEventType.SmallIncrement, 2)})
        ' "y" is taken, so the second letter moves on to "z".
        Assert.Equal("y", window.firstVar.Text)
        Assert.Equal("z", window.secondVar.Text)
        ' The equation-form labels take the chosen letters.
        Assert.Matches("^\d+y \+ \d+z = \d+$", window.eqType1.Text)
        generate(window, 2, 0, 0)
        ' The worksheet line naming the solution uses the same two letters.
        Assert.Contains("(y, z) = ", window.questionPreview.Text)
        window.randomVar.Checked = True
        generate(window, 10, 0, 0)
        ' The list leaves out l and o, as getVariable does. With randomVar checked, the second
        ' variable is always the letter after the first in this list, such as k then m.
        Const letters = "abcdefghijkmnpqrstuvwxyz"
        For question = 0 To 9
            Assert.Equal(letters.IndexOf(pmQuesType.var1(question)) + 1, letters.IndexOf(pmQuesType.var2(question)))
        Next
    End Sub

    <Fact>
    Public Sub Layout_keepsPagesEvenAndNumbersSeparatesAndShufflesTheQuestions()
        Dim window = openWindow()
        window.problemsPerPage.Value = 8
        window.problemsPerPage.Value = 9
        ' Going up from 8 skips the odd 9 and lands on 10, so a page holds an even number of
        ' questions.
        Assert.Equal(10D, window.problemsPerPage.Value)
        generate(window, 6, 0, 0)
        ' Numbered across, questions 1 and 2 share a line.
        Assert.Matches("(?m)^ 1\..* 2\.", window.questionPreview.Text)
        window.verticalNumbering.Checked = True
        window.separator.Checked = True
        window.generateForms.PerformClick()
        ' Numbered down columns, 6 questions put 4 beside 1.
        Assert.Matches("(?m)^ 1\..* 4\.", window.questionPreview.Text)
        Assert.Contains("_______", window.questionPreview.Text)
        window.numForms.SelectedIndex = 2
        Assert.True(window.toggleQuestions.Checked And window.toggleAnswers.Checked)
        window.generateForms.PerformClick()
        Assert.Equal(3, pmMultiFormMod.wsEq1.Length)
        For form = 1 To 2
            ' Sorting compares the forms as sets: each form has the same equations, only in
            ' another order.
            Assert.Equal(pmMultiFormMod.wsEq1(0).OrderBy(Function(e) e), pmMultiFormMod.wsEq1(form).OrderBy(Function(e) e))
        Next
    End Sub

    <Fact>
    Public Sub Header_titleInstructionsAndDateLineStandAtTheTop()
        Dim window = openWindow()
        ' header() returns the default fHeader instance, and Close only hides it. The typed text
        ' therefore reaches Generate afterwards.
        window.createHeader.PerformClick()
        header().title.Text = "Systems Quiz"
        header().instructions.Text = "Solve each system."
        header().DandP.Checked = True
        header().Close()
        Assert.False(header().Visible)
        generate(window, 2, 0, 0)
        Assert.StartsWith("Date:___/___/______    Period:___", window.questionPreview.Text)
        ' The title is indented 31 spaces, followed by a blank line and then the instructions. CRs
        ' are removed so the check holds for either line ending.
        Assert.Contains(Space(31) & "Systems Quiz" & vbLf & vbLf & "Solve each system.", window.questionPreview.Text.Replace(vbCr, ""))
    End Sub

    <Fact>
    Public Sub Preview_widensTheWindowScrollsTheFormsAndGoesBack()
        Dim window = openWindow()
        Dim startWidth = window.Width
        ' Index 1 means two forms, so pageNum can step between them.
        window.numForms.SelectedIndex = 1
        generate(window, 4, 0, 0)
        window.preview.PerformClick()
        For Each control As Control In {window.pageNum, window.Label6, window.panelPreview}
            ' Preview must widen the window enough that these controls end inside its client area.
            Assert.InRange(control.Right, 1, window.ClientSize.Width)
        Next
        Assert.True(window.userViewQuestions.Visible)
        Assert.Equal(words(window.questionPreview.Text), words(window.userViewQuestions.Text))
        window.userViewQuestions.Select(window.userViewQuestions.Text.IndexOf(" 1. "), 3)
        ' A question number that is not repeated stays black. Repeated ones turn red, as the
        ' WorksheetTests repeat test checks.
        Assert.Equal(Drawing.Color.Black.ToArgb(), window.userViewQuestions.SelectionColor.ToArgb())
        ' Page 2 shows form index 1 in both the small preview and the main preview.
        window.pageNum.Value = 2
        Assert.Contains(pmMultiFormMod.wsEq1(1)(0), window.userViewQuestions.Text)
        Assert.Contains(pmMultiFormMod.wsEq1(1)(0), window.questionPreview.Text)
        ' A second click on Preview toggles it back: the width is restored and the panel hidden.
        window.preview.PerformClick()
        Assert.Equal(startWidth, window.Width)
        Assert.False(window.panelPreview.Visible)
    End Sub

    <Fact>
    Public Sub FormScroll_showsEachFormOfAOneQuestionWorksheet()
        Dim window = openWindow()
        window.numForms.SelectedIndex = 1
        generate(window, 1, 0, 0)
        window.pageNum.Value = 2
        ' With one question per form, each page step is a whole new form and its key.
        Assert.Contains(pmMultiFormMod.wsEq1(1)(0), window.questionPreview.Text)
        Assert.Contains("1. " & pmMultiFormMod.wsLetter(1)(0), window.answerPreview.Text)
    End Sub

    <Fact>
    Public Sub LargePreview_showsTheWorksheetAndKeyAtFullSize()
        Dim window = generate(openWindow(), 3, 1, 0)
        window.preview.PerformClick()
        window.largePreview.PerformClick()
        Assert.True(largePreview().Visible)
        Assert.Equal(words(window.questionPreview.Text), words(largePreview().largePreviewQuestions.Text))
        Assert.Equal(words(window.answerPreview.Text), words(largePreview().largePreviewAnswers.Text))
        largePreview().largePreviewQuestions.Select(0, 1)
        ' The full-size view keeps 12-point type, checked on the first character.
        Assert.Equal(12.0F, largePreview().largePreviewQuestions.SelectionFont.Size)
    End Sub

    <Fact>
    Public Sub Print_writesTheFormAndItsKeyOnThePickedPrinter()
        Dim folder = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        ' Existing PDFs are noted first so that only a file made by this print counts.
        Dim before = If(IO.Directory.Exists(folder), IO.Directory.GetFiles(folder, "*.pdf"), New String() {})
        Dim window = generate(openWindow(), 25, 1, 0)
        window.preview.PerformClick()
        ' The timer answers the print dialog by typing "PDF" as the printer, so the output appears
        ' as a new file in that folder.
        answerDialog("PDF")
        window.printFile.PerformClick()
        Dim printed As String = Nothing
        For wait = 1 To 60
            printed = If(IO.Directory.Exists(folder), IO.Directory.GetFiles(folder, "*.pdf").Except(before).FirstOrDefault(), Nothing)
            If printed IsNot Nothing Then Exit For
            Threading.Thread.Sleep(500)
        Next
        Assert.NotNull(printed)
        Threading.Thread.Sleep(1000)
        ' pdftotext with -layout keeps the line layout, and "-" sends the text to standard output.
        Dim reader = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("pdftotext", "-layout """ & printed & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim text = reader.StandardOutput.ReadToEnd()
        ' The rebuilt preview has the rule that Generate draws between pages; the print has not.
        Assert.Equal(words(window.questionPreview.Text.Replace(New String("-"c, 72), "") & window.answerPreview.Text), words(text))
        ' 25 + 1 = 26 questions, so "26. " shows that the last question, on a later page, was
        ' printed.
        Assert.Contains("26. ", text)
    End Sub

    <Fact>
    Public Sub SaveOnly_writesTheCurrentFormAndItsAnswers()
        Dim window = openWindow()
        window.numForms.SelectedIndex = 2
        generate(window, 5, 1, 0)
        window.preview.PerformClick()
        window.pageNum.Value = 2
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "saveOnly.rtf")
        ' The old file is deleted so a stale one can't pass the check.
        IO.File.Delete(file)
        answerDialog(file)
        window.saveOneOnly.PerformClick()
        Dim saved As New RichTextBox
        saved.LoadFile(file)
        Assert.Equal(words(window.questionPreview.Text & window.answerPreview.Text), words(saved.Text))
        ' pageNum 2 chose form index 1, so its equation must be in the saved file.
        Assert.Contains(pmMultiFormMod.wsEq1(1)(0), saved.Text)
    End Sub

    <Fact>
    Public Sub SaveAll_writesEveryFormAndItsAnswersAFileEach()
        Dim window = openWindow()
        window.numForms.SelectedIndex = 2
        generate(window, 5, 1, 0)
        window.preview.PerformClick()
        Dim folder = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "saveAll")).FullName
        Array.ForEach(IO.Directory.GetFiles(folder), AddressOf IO.File.Delete)
        answerDialog(IO.Path.Combine(folder, "quiz.rtf"))
        window.saveAllButton.PerformClick()
        ' A typed name of quiz.rtf gives one file per form, with the form number, counted from 1,
        ' before the extension.
        Assert.Equal({"quiz1.rtf", "quiz2.rtf", "quiz3.rtf"}, IO.Directory.GetFiles(folder).Select(AddressOf IO.Path.GetFileName).OrderBy(Function(name) name))
        For form = 1 To 3
            Dim saved As New RichTextBox
            saved.LoadFile(IO.Path.Combine(folder, "quiz" & form & ".rtf"))
            Assert.StartsWith(words(" 1.  " & pmMultiFormMod.wsEq1(form - 1)(0)), words(saved.Text).Substring(words(saved.Text).IndexOf(" 1. ") + 1))
            Assert.EndsWith(words("6. " & pmMultiFormMod.wsLetter(form - 1)(5)), words(saved.Text))
        Next
    End Sub

    <Fact>
    Public Sub Clear_emptiesThePreviewsAndResetsTheButtons()
        Dim window = openWindow()
        Dim startWidth = window.Width
        generate(window, 3, 0, 0)
        window.preview.PerformClick()
        window.clear.PerformClick()
        ' Clear empties all three text boxes after a preview.
        Assert.Equal("", window.questionPreview.Text & window.answerPreview.Text & window.userViewQuestions.Text)
        ' Print, save and preview stay off until the next Generate, and the Preview button's
        ' caption returns to "Preview".
        Assert.False(window.printFile.Enabled Or window.saveOneOnly.Enabled Or window.preview.Enabled)
        Assert.Equal("Preview", window.preview.Text)
        Assert.Equal(startWidth, window.Width)
    End Sub

    <Fact>
    Public Sub MouseTips_turnOffAndOn()
        Dim window = openWindow()
        window.hints.Checked = True
        ' Checking hints turns the tooltips off and hides comment3. Unchecking brings both back.
        Assert.False(window.ToolTip1.Active Or window.comment3.Visible)
        window.hints.Checked = False
        Assert.True(window.ToolTip1.Active And window.comment3.Visible)
    End Sub

    <Fact>
    Public Sub Link_opensTheMakersPageInTheBrowser()
        Dim opened = IO.Path.Combine(IO.Path.GetTempPath(), "opened.txt")
        Dim browser = IO.Path.Combine(IO.Path.GetTempPath(), "browser.sh")
        IO.File.Delete(opened)
        ' The script writes its first argument to opened.txt. Naming it in BROWSER lets the test
        ' see the link the program opens.
        IO.File.WriteAllText(browser, "#!/bin/sh" & vbLf & "echo ""$1"" > " & opened & vbLf)
        Diagnostics.Process.Start("chmod", "+x " & browser).WaitForExit()
        Environment.SetEnvironmentVariable("BROWSER", browser)
        Dim window = openWindow()
        window.ToolStripLabel1.PerformClick()
        ' This waits up to 40 × 250 ms = 10 s for the script to run.
        For wait = 1 To 40
            If IO.File.Exists(opened) AndAlso IO.File.ReadAllText(opened) <> "" Then Exit For
            Threading.Thread.Sleep(250)
        Next
        Assert.Equal("http://www.ralnonix.example", IO.File.ReadAllText(opened).Trim())
        ' Opening the link leaves the main window showing.
        Assert.True(window.Visible)
    End Sub

End Class

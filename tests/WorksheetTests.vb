''' <summary>
''' The worksheet's text and type, and the rules that the questions rest on.
''' </summary>
Public Class WorksheetTests

    <Fact>
    Public Sub RepeatedQuestions_areCountedAndTheirNumbersMarkedRed()
        Dim window = openWindow()
        ' Limits of 5 leave few distinct systems, so 25 infinite-solution questions soon repeat.
        ' Up to 10 generates are tried until questRepeat is not empty.
        window.maxXcoeff.Value = 5
        window.maxYcoeff.Value = 5
        window.maxConst.Value = 5
        For attempt = 1 To 10
            generate(window, 0, 0, 25)
            If pmQuesType.questRepeat.Count > 0 Then Exit For
        Next
        ' These are indices whose pair of equations matches some other question's pair. Both
        ' copies count, so one duplicate pair gives 2.
        Dim repeated = Enumerable.Range(0, 25).Where(Function(i) Enumerable.Range(0, 25).Any(Function(j) i <> j And pmQuesType.eq1(i) = pmQuesType.eq1(j) And pmQuesType.eq2(i) = pmQuesType.eq2(j))).ToList()
        Assert.NotEmpty(repeated)
        Assert.Equal(String.Format("You have {0} repeated questions.", repeated.Count), window.warnings.Text)
        For Each box In {window.questionPreview, window.userViewQuestions, largePreview().largePreviewQuestions}
            For question = 0 To 24
                ' "{0,2}. " pads the number to two places, as in " 7. " and "12. ". The 3 selected
                ' characters cover the number and its dot, which must be red exactly for the
                ' repeated questions in all three boxes.
                box.Select(box.Text.IndexOf(String.Format("{0,2}. ", question + 1)), 3)
                Assert.Equal(repeated.Contains(question), box.SelectionColor.ToArgb() = Drawing.Color.Red.ToArgb())
            Next
        Next
    End Sub

    <Fact>
    Public Sub EveryRow_keepsTheTwelvePointTypeOnEachGenerate_andTheSmallPreviewShrinksIt()
        Dim window = openWindow()
        For Each time In {1, 2}
            generate(window, 25, 1, 0)
            ' Preview is clicked only on the first pass, because a second click would close it
            ' again.
            If time = 1 Then window.preview.PerformClick()
            window.largePreview.PerformClick()
            Dim large = largePreview().largePreviewQuestions, small = window.userViewQuestions
            Dim start = 0
            For Each line In large.Text.Split(vbLf)
                If start >= large.TextLength Then Exit For
                ' This selects the first non-blank character of each line, and the small box is
                ' read at the same offset.
                large.Select(start + line.Length - line.TrimStart().Length, 1)
                small.Select(large.SelectionStart, 1)
                If line.Trim() <> "" Then Assert.Equal(12.0F, large.SelectionFont.Size)
                ' 12 points become 7.5 and other sizes 7/12 of theirs; Mono's RTF reader keeps whole points.
                Dim shrunk As Single = IIf(large.SelectionFont.Size = 12, 7.5F, large.SelectionFont.Size * 7 / 12)
                ' 12 points become 7.5, and 9 points become 9 × 7 / 12 = 5.25. The range allows up
                ' to one point less.
                Assert.InRange(small.SelectionFont.Size, shrunk - 1, shrunk)
                start += line.Length + 1
            Next
        Next
    End Sub

    <Theory>
    <InlineData(2, 3, 5, 1, "2x + 3y = 5")>
    <InlineData(1, -1, -4, 1, " x - y = -4")>
    <InlineData(-1, -3, 0, 1, "-x - 3y = 0")>
    <InlineData(2, 1, 6, 2, " y + 2x = 6")>
    <InlineData(-2, -1, 6, 2, "-y - 2x = 6")>
    <InlineData(2, 3, -5, 3, "2x = -3y - 5")>
    <InlineData(1, -1, 0, 3, " x = y")>
    <InlineData(-4, 1, 7, 4, "y = 4x + 7")>
    <InlineData(3, -5, -2, 4, "-5y = -3x - 2")>
    Public Sub CreateSystem_writesEachLayoutWithItsSigns(ByVal a As Integer, ByVal b As Integer, ByVal c As Integer, ByVal layout As Integer, ByVal expected As String)
        ' Layouts 1 to 4 are a x + b y, b y + a x, a x = -b y + c, and b y = -a x + c. A
        ' coefficient of 1 is written bare, -1 as "-", and a c of 0 is dropped.
        Assert.Equal(expected, pmCreateSystem.createSystem(a, b, c, layout, "x", "y"))
    End Sub

    <Fact>
    Public Sub Letters_coverTheOptionsAndTheVariablesWithoutLAndO()
        Assert.Equal("ABCD", String.Concat(Enumerable.Range(0, 4).Select(AddressOf pmGetLetterMod.getLetter)))
        Assert.Null(pmGetLetterMod.getLetter(4))
        ' getVariable counts down: 24 gives "a" and 1 gives "z". Like getLetter past "D", 25 gives
        ' Nothing.
        Assert.Equal("abcdefghijkmnpqrstuvwxyz", String.Concat(Enumerable.Range(1, 24).Reverse().Select(AddressOf pmGetLetterMod.getVariable)))
        Assert.Null(pmGetLetterMod.getVariable(25))
    End Sub

    <Fact>
    Public Sub Reduce_givesLowestTermsWithTheSignOnTheNumerator()
        ' The sign goes on the numerator: 6/-4 reduces to -3/2, while -6/-4 reduces to 3/2.
        Assert.Equal("-3/2", pmGetAnswer.reduce(6, -4))
        Assert.Equal("3/2", pmGetAnswer.reduce(-6, -4))
        Assert.Equal("-3/4", pmGetAnswer.reduce(-9, 12))
    End Sub

    <Fact>
    Public Sub WrongOptions_stayNearTheAnswerAndInsideTheLimits()
        Dim window = generate(openWindow(), 1, 0, 0)
        ' True makes this call the right answer. Each wrong option must differ from it, stay
        ' within 3 of it in each coordinate, and keep x within maxXanswer.
        Dim answer = point(pmGetAnswer.getAnswer("integer", 0, 0, 0, True))
        For attempt = 1 To 30
            Dim wrong = point(pmGetAnswer.getAnswer("integer", 1, 0, 0, False))
            Assert.NotEqual(answer, wrong)
            Assert.InRange(wrong(0) - answer(0), -3, 3)
            Assert.InRange(wrong(1) - answer(1), -3, 3)
            Assert.InRange(Math.Abs(wrong(0)), 0, window.maxXanswer.Value)
        Next
        ' A second argument of 2 gives "No Solution" and 3 gives "All Real Numbers", whatever the
        ' answer type.
        Assert.Equal("No Solution", pmGetAnswer.getAnswer("integer", 2, 1, 0, False))
        Assert.Equal("All Real Numbers", pmGetAnswer.getAnswer("fractions", 3, 1, 0, False))
        pmGetAnswer.getAnswer("fractions", 0, 0, 0, True)
        Dim fraction = pmGetAnswer.getAnswer("fractions", 0, 0, 0, False)
        Assert.Contains("/", fraction)
        Assert.NotEqual(point("(" & pmGetAnswer.xAnswer & ", " & pmGetAnswer.yAnswer & ")")(0), point(fraction)(0))
    End Sub

End Class

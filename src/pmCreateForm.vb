''' <summary>
''' Builds the text preview of a two-column worksheet and its answer key for one form, selected by
''' formNumber. Header choices come from fHeader, and the layout options come from the fPreview
''' controls. Question text comes from wsEq1, wsEq2 and wsAnswerPos, and answers come from wsLetter
''' or wsAns. createWorksheet first appends the name line, title and instructions. It then works out
''' how many sets (pages) the problems fill and writes each set's rows, padding vertical space by
''' resizing the font of blank lines. It finishes with the answer key. All output is appended to the
''' existing preview text, and the public questionsRemaining field is rewritten at the start of each
''' set.
''' </summary>
Module pmCreateForm

    ''' <summary>
    ''' Count of problems not yet written, set at the start of each set as total problems minus
    ''' those already placed.
    ''' </summary>
    Public questionsRemaining As Integer

    ''' <summary>
    ''' Lays out rows of two problems, so an odd problem count is treated as the next even number
    ''' when sizing pages. Vertical spacing is in font units, with 12 units taken as one text line.
    ''' </summary>
    Public Sub createWorksheet(ByVal formNumber As Integer)

        'variable declarations
        Dim no_title As Boolean = IIf(fHeader.title.Text = "", True, False)
        Dim no_instructions As Boolean = IIf(fHeader.instructions.Text = "", True, False)
        Dim totalPage As Integer 'allows room for print paper
        Dim answerSize As Integer 'calculates how much space a single answer needs (based on multiple choice)
        Dim iterator As Integer = 0 'creates a problem number
        Dim difference As Integer 'used for starting problem number when on different pages
        Dim textBlockSize As Integer 'number of characters needed to fill the preview box width
        Dim block As Integer 'number of answer key characters used
        Dim leftNum As Integer 'problem index shown in the left column
        Dim rightNum As Integer 'problem index shown in the right column
        ' Font size given to the blank spacer line between rows, chosen so the rows spread over
        ' the space left on the page.
        Dim sizeVertNum As Integer
        Dim sets As Integer 'calculates the number of sets/forms (default is 1)
        Dim setTotal As Integer 'calculates the total number of problems for each set (default is total number of problems)
        Dim i As Integer
        Dim j As Integer
        ' Padding width between the right-column equation and the left text on the second line of
        ' each row.
        Dim rLines As Integer
        ' Padding width between the left and right multiple-choice answers.
        Dim lLines As Integer

        With fPreview
            totalPage = IIf(.saveOneOnly.Enabled = True, 56, 60)
            ' A multiple-choice problem uses 7 lines: two equation lines, a blank line, and four
            ' choices. An open-ended problem uses only its two equation lines.
            answerSize = IIf(.multChoice.Checked = True, 7, 2)

            'write date/period
            If fHeader.DandP.Checked = True Then
                .questionPreview.AppendText("Date:___/___/______    Period:___" & Space(12) & "Name:______________________" & vbLf & vbLf)
            Else
                .questionPreview.AppendText(Space(45) & "Name:______________________" & vbLf & vbLf)
            End If

            'add title
            If no_title = False Then
                ' Centres the title on a 74-character line, so a 20-character title gets 27
                ' leading spaces.
                .questionPreview.AppendText(Space(37 - (Len(fHeader.title.Text) / 2)) & fHeader.title.Text & vbLf & vbLf)
            End If

            'add instructions
            If no_instructions = False Then
                .questionPreview.AppendText(fHeader.instructions.Text & vbLf & vbLf)
            End If

            ' Exactly one of title or instructions is present. When problemsPerPage is at its
            ' maximum with multiple choice, the first page holds two fewer problems. For example,
            ' with a maximum of 20 and 45 problems: 46 > 18, so sets = ceil((45 - 18) / 20) + 1 =
            ' 3. Otherwise 25 problems at 10 per page give ceil(26 / 10) = 3.
            If (no_title = False And no_instructions = True) Or (no_instructions = False And no_title = True) Then
                If .problemsPerPage.Value = .problemsPerPage.Maximum Then
                    sets = IIf(pmQuesType.totalQuestions + IIf(pmQuesType.totalQuestions Mod 2 = 0, 0, 1) <= .problemsPerPage.Value - IIf(.multChoice.Checked = True, 2, 0), 1, Math.Ceiling((pmQuesType.totalQuestions - (.problemsPerPage.Value - IIf(.multChoice.Checked = True, 2, 0))) / .problemsPerPage.Value) + 1)
                Else
                    sets = Math.Ceiling((pmQuesType.totalQuestions + IIf(pmQuesType.totalQuestions Mod 2 = 0, 0, 1)) / .problemsPerPage.Value)
                End If
                ' The name line and each present header block take two lines apiece (text plus
                ' blank), so block is the page height left for problems.
                block = totalPage - 4
                If sets = 1 Then
                    setTotal = IIf(pmQuesType.totalQuestions Mod 2 = 0, pmQuesType.totalQuestions, pmQuesType.totalQuestions + 1)
                Else
                    setTotal = IIf(.problemsPerPage.Value = .problemsPerPage.Maximum, .problemsPerPage.Value - IIf(.multChoice.Checked = True, 2, 0), .problemsPerPage.Value)
                End If
            ElseIf no_title = True And no_instructions = True Then
                If .problemsPerPage.Value = .problemsPerPage.Maximum Then
                    sets = IIf(pmQuesType.totalQuestions + IIf(pmQuesType.totalQuestions Mod 2 = 0, 0, 1) <= .problemsPerPage.Value, 1, Math.Ceiling(pmQuesType.totalQuestions / .problemsPerPage.Maximum))
                Else
                    sets = Math.Ceiling((pmQuesType.totalQuestions + IIf(pmQuesType.totalQuestions Mod 2 = 0, 0, 1)) / .problemsPerPage.Value)
                End If
                block = totalPage - 2
                If sets = 1 Then
                    setTotal = IIf(pmQuesType.totalQuestions Mod 2 = 0, pmQuesType.totalQuestions, pmQuesType.totalQuestions + 1)
                Else
                    setTotal = .problemsPerPage.Value
                End If
            ElseIf no_title = False And no_instructions = False Then
                If .problemsPerPage.Value = .problemsPerPage.Maximum Then
                    sets = IIf(pmQuesType.totalQuestions + IIf(pmQuesType.totalQuestions Mod 2 = 0, 0, 1) <= .problemsPerPage.Value - IIf(.multChoice.Checked = True, 2, 0), 1, Math.Ceiling((pmQuesType.totalQuestions - (.problemsPerPage.Value - IIf(.multChoice.Checked = True, 2, 0))) / .problemsPerPage.Value) + 1)
                Else
                    sets = Math.Ceiling((pmQuesType.totalQuestions + IIf(pmQuesType.totalQuestions Mod 2 = 0, 0, 1)) / .problemsPerPage.Value)
                End If
                block = totalPage - 6
                If sets = 1 Then
                    setTotal = IIf(pmQuesType.totalQuestions Mod 2 = 0, pmQuesType.totalQuestions, pmQuesType.totalQuestions + 1)
                Else
                    setTotal = IIf(.problemsPerPage.Value = .problemsPerPage.Maximum, .problemsPerPage.Value - IIf(.multChoice.Checked = True, 2, 0), .problemsPerPage.Value)
                End If
            End If

            ' Each pass writes one set (page). iterator carries the index of the next problem
            ' across passes.
            For sets_write = 1 To sets
                textBlockSize = 0
                questionsRemaining = pmQuesType.totalQuestions - iterator
                ' difference is the number of rows on this page, which is half the problems on it.
                ' textBlockSize starts with a header allowance on the first page only.
                If sets_write = 1 And ((no_title = False And no_instructions = True) Or (no_instructions = False And no_title = True)) Then
                    difference = setTotal / 2
                    textBlockSize = 12 * IIf(.saveOneOnly.Enabled = True, 4, 2)
                ElseIf sets_write = 1 And (no_title = False And no_instructions = False) Then
                    difference = setTotal / 2
                    textBlockSize = 12 * IIf(.saveOneOnly.Enabled = True, 6, 4)
                Else
                    ' On later pages, a full page has problemsPerPage / 2 rows. Otherwise the
                    ' remaining count is rounded up to even and halved, so 7 left gives 4 rows.
                    If questionsRemaining / .problemsPerPage.Value >= 1 Then
                        difference = .problemsPerPage.Value / 2
                        textBlockSize = 0
                    Else
                        difference = IIf(questionsRemaining Mod 2 = 0, questionsRemaining / 2, (questionsRemaining + 1) / 2)
                        textBlockSize = 0
                    End If
                End If

                ' Spacer size = (free lines / rows) × 12, truncated. For example, 10
                ' multiple-choice problems with a title only on a 56-line page gives block 52 and
                ' sizeVertNum = trunc((52 - 35) / 5 × 12) = 40. textBlockSize then becomes 48 +
                ' 420 + 160 = 628.
                If sets = 1 Then
                    If pmQuesType.totalQuestions Mod 2 = 0 Then
                        sizeVertNum = Math.Truncate(((block - (pmQuesType.totalQuestions / 2 * answerSize)) / (pmQuesType.totalQuestions / 2)) * 12)
                        textBlockSize = textBlockSize + ((pmQuesType.totalQuestions / 2 * 12 * answerSize) + (sizeVertNum * ((pmQuesType.totalQuestions / 2) - 1)))
                    Else
                        sizeVertNum = Math.Truncate(((block - ((pmQuesType.totalQuestions + 1) / 2 * answerSize)) / ((pmQuesType.totalQuestions + 1) / 2)) * 12)
                        textBlockSize = textBlockSize + (((pmQuesType.totalQuestions + 1) / 2 * 12 * answerSize) + (sizeVertNum * (((pmQuesType.totalQuestions + 1) / 2) - 1)))
                    End If
                ElseIf sets_write = 1 Then
                    sizeVertNum = Math.Truncate(((block - ((setTotal) / 2 * answerSize)) / (setTotal / 2)) * 12)
                    textBlockSize = textBlockSize + (((setTotal) / 2 * 12 * answerSize) + (sizeVertNum * ((setTotal / 2) - 1)))
                Else
                    ' Later pages have no header, so the whole totalPage is spread between rows.
                    sizeVertNum = Math.Truncate(((totalPage - ((.problemsPerPage.Value / 2) * answerSize)) / (.problemsPerPage.Value / 2)) * 12)
                    If questionsRemaining > .problemsPerPage.Value Then
                        textBlockSize = textBlockSize + (((.problemsPerPage.Value / 2) * 12 * answerSize) + (sizeVertNum * ((.problemsPerPage.Value / 2) - 1)))
                    Else
                        textBlockSize = textBlockSize + IIf(questionsRemaining Mod 2 = 0, (questionsRemaining / 2 * 12 * answerSize) + (sizeVertNum * (questionsRemaining / 2 - 1)), ((questionsRemaining + 1) / 2 * 12 * answerSize) + (sizeVertNum * (((questionsRemaining + 1) / 2) - 1)))
                    End If
                End If

                ' The underscore separator line already occupies one 12-unit line, so the spacer
                ' shrinks by that much.
                If .separator.Checked = True Then
                    sizeVertNum = sizeVertNum - 12
                End If

                ' Vertical numbering pairs problem i with i + difference down the page. Otherwise
                ' j pairs consecutive problems 2j and 2j + 1. j is never reset, so it keeps
                ' counting across sets.
                For i = iterator To (iterator + difference) - 1
                    leftNum = IIf(.verticalNumbering.Checked = True, i, 2 * j)
                    rightNum = IIf(.verticalNumbering.Checked = True, i + difference, (2 * j) + 1)

                    ' A single-digit left number beside a two-digit right number gets one extra
                    ' column of answer padding. Every other case uses 38.
                    If i + difference + 1 >= 10 And i + 1 > 10 Then
                        rLines = 42 'new right margin
                        lLines = 38 'new left margin
                    ElseIf i + 1 < 10 And i + difference + 1 >= 10 Then
                        rLines = 42 'new right margin
                        lLines = 39 'new left margin
                    Else
                        rLines = 42 'new right margin
                        lLines = 38 'new left margin
                    End If
                    ' On the final set with an odd number of problems left, the last row has no
                    ' partner and prints the left problem alone.
                    If i = iterator + difference - 1 And Not questionsRemaining Mod 2 = 0 And sets_write = sets Then
                        .questionPreview.AppendText(IIf(leftNum + 1 < 10, " ", "") & leftNum + 1 & "." & Space(2) & wsEq1(formNumber)(leftNum) & vbLf)
                        .questionPreview.AppendText(Space(5) & wsEq2(formNumber)(leftNum) & IIf(fPreview.multChoice.Checked = True, vbLf & vbLf, vbLf))
                        If .multChoice.Checked = True Then
                            .questionPreview.AppendText(Space(5) & "[A] " & wsAnswerPos(formNumber)(leftNum)(0) & vbLf)
                            .questionPreview.AppendText(Space(5) & "[B] " & wsAnswerPos(formNumber)(leftNum)(1) & vbLf)
                            .questionPreview.AppendText(Space(5) & "[C] " & wsAnswerPos(formNumber)(leftNum)(2) & vbLf)
                            .questionPreview.AppendText(Space(5) & "[D] " & wsAnswerPos(formNumber)(leftNum)(3) & vbLf)
                        End If
                    Else
                        ' Numbers below 10 get a leading space so the dots line up. The right
                        ' column starts after padding the first equation to 37 characters.
                        .questionPreview.AppendText(IIf(leftNum + 1 < 10, " ", "") & leftNum + 1 & "." & Space(2) & wsEq1(formNumber)(leftNum) & Space(37 - Len(wsEq1(formNumber)(leftNum))) & IIf(rightNum + 1 < 10, " ", "") & rightNum + 1 & "." & Space(2) & wsEq1(formNumber)(rightNum) & vbLf)
                        .questionPreview.AppendText(Space(5) & wsEq2(formNumber)(leftNum) & Space(rLines - Len(wsEq2(formNumber)(leftNum))) & wsEq2(formNumber)(rightNum) & IIf(fPreview.multChoice.Checked = True, vbLf & vbLf, vbLf))
                        If .multChoice.Checked = True Then
                            .questionPreview.AppendText(Space(5) & "[A] " & wsAnswerPos(formNumber)(leftNum)(0) & Space(lLines - Len(wsAnswerPos(formNumber)(leftNum)(0))) & "[A] " & wsAnswerPos(formNumber)(rightNum)(0) & vbLf)
                            .questionPreview.AppendText(Space(5) & "[B] " & wsAnswerPos(formNumber)(leftNum)(1) & Space(lLines - Len(wsAnswerPos(formNumber)(leftNum)(1))) & "[B] " & wsAnswerPos(formNumber)(rightNum)(1) & vbLf)
                            .questionPreview.AppendText(Space(5) & "[C] " & wsAnswerPos(formNumber)(leftNum)(2) & Space(lLines - Len(wsAnswerPos(formNumber)(leftNum)(2))) & "[C] " & wsAnswerPos(formNumber)(rightNum)(2) & vbLf)
                            .questionPreview.AppendText(Space(5) & "[D] " & wsAnswerPos(formNumber)(leftNum)(3) & Space(lLines - Len(wsAnswerPos(formNumber)(leftNum)(3))) & "[D] " & wsAnswerPos(formNumber)(rightNum)(3) & vbLf)
                        End If
                    End If
                    ' Between rows, a blank line whose font is sized to sizeVertNum acts as the
                    ' vertical gap.
                    If i < iterator + difference - 1 Then
                        .questionPreview.AppendText(vbLf)
                        .questionPreview.Select(.questionPreview.TextLength - 1, 1)
                        .questionPreview.SelectionFont = New Font(.questionPreview.Font.FontFamily, sizeVertNum)
                    Else
                        ' After the last row, a final spacer sized to 721 - textBlockSize fills
                        ' out the rest of the page when saveOneOnly is disabled.
                        If .saveOneOnly.Enabled = False Then
                            .questionPreview.AppendText(vbLf)
                            .questionPreview.Select(.questionPreview.TextLength - 1, 1)
                            .questionPreview.SelectionFont = New Font(.questionPreview.Font.FontFamily, 721 - textBlockSize)
                        End If
                    End If
                    ' Text appended after a sized line keeps the box's own font.
                    .questionPreview.Select(.questionPreview.TextLength, 0)
                    .questionPreview.SelectionFont = .questionPreview.Font
                    If .separator.Checked = True And i < iterator + difference - 1 Then
                        .questionPreview.AppendText("_______________________________________________________________________" & vbLf)
                    End If
                    j = j + 1
                Next

                ' When the For loop exits, i equals iterator + difference, so iterator advances by
                ' 2 × difference, the number of problems placed. For example, 0 becomes 10 after 5
                ' rows.
                iterator = difference + i

                ' When saveOneOnly is enabled, each set ends with a form feed so it starts on a
                ' new printed page.
                If .saveOneOnly.Enabled = True Then
                    .questionPreview.AppendText(vbFormFeed)
                End If
                If sets = 1 Then
                    .questionPreview.AppendText(IIf(.separator.Checked = True, vbLf & vbLf, vbLf))
                End If
                ' When generateForms is disabled, a dashed rule divides consecutive sets in the
                ' preview.
                If .generateForms.Enabled = False And sets_write < sets Then
                    .questionPreview.AppendText("------------------------------------------------------------------------" & vbLf)
                End If
            Next

            ' Puts the caret back at the start of the preview after all the appends.
            .questionPreview.Select(0, 0)

            ' The answer key lists one line per problem, using the same padded numbering as the
            ' worksheet.
            For array = 0 To pmQuesType.totalQuestions - 1
                If .multChoice.Checked = True Then
                    With .answerPreview
                        .Text = .Text & IIf(array + 1 < 10, " ", "") & array + 1 & ". " & wsLetter(formNumber)(array) & vbLf
                    End With
                ElseIf .openEnded.Checked = True Then
                    ' Spaces are removed from wsAns in place, so the stored answers themselves
                    ' change. The exceptions are the two phrase answers, whose spacing is kept.
                    If .saveOneOnly.Enabled = True Then
                        .answerPreview.Font = New Font(.answerPreview.Font.FontFamily, 12)
                        If Not (wsAns(formNumber)(array).Contains("No Solution") Or wsAns(formNumber)(array).Contains("All Real Numbers")) Then
                            'remove spaces
                            wsAns(formNumber)(array) = wsAns(formNumber)(array).Replace(" ", "")
                        End If
                    End If
                    With .answerPreview
                        .Text = .Text & IIf(array + 1 < 10, " ", "") & array + 1 & ". " & wsAns(formNumber)(array) & vbLf
                    End With
                End If
            Next

        End With
    End Sub

End Module

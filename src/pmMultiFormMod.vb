''' <summary>
''' Builds every worksheet form from the single question set that questionType leaves in pmQuesType.
''' For each form it may shuffle the question order and, for each question, shuffle the four
''' choices, copying the results into public jagged arrays indexed by form, then question, then
''' choice. When choices move, the letter of the correct choice is recomputed so the answer key
''' stays in step. createWorksheet(0) runs once all forms are filled.
''' </summary>
Module pmMultiFormMod

    Dim place, i, temp, rand, numerator, denominator As Integer
    Dim questionIndex(), answerIndex() As Integer
    Dim tempNumber, tempAnswer As Decimal

    ''' <summary>
    ''' wsP holds the slot of the correct choice, as text, and wsLetter holds the letter for that
    ''' slot.
    ''' </summary>
    Public wsVar1()(), wsVar2()(), wsEq1()(), wsEq2()(), wsAns()(), wsLetter()(), wsP()() As String
    Public wsAnswerPos()()(), tempAnswerPos()()() As String

    Sub multiForm()

        Dim z As Integer = 0

        For l = 0 To Val(fPreview.numForms.SelectedItem) - 1
            ReDim Preserve wsVar1(l), wsVar2(l), wsAnswerPos(l), wsEq1(l), wsEq2(l), wsAns(l), wsLetter(l), wsP(l), tempAnswerPos(l)

            For x = 0 To pmQuesType.eq1.Length - 1
                ReDim Preserve questionIndex(x)
                questionIndex(x) = x
            Next
            ' questionIndex is rebuilt and reshuffled for each form, so each form can get its own
            ' question order.
            For Each w As Integer In questionIndex
                rand = Int(Rnd() * pmQuesType.eq1.Length)
                temp = questionIndex(w)
                questionIndex(w) = questionIndex(rand)
                questionIndex(rand) = temp
            Next

            For z = 0 To pmQuesType.totalQuestions - 1
                ReDim Preserve wsVar1(l)(z), wsVar2(l)(z), wsAnswerPos(l)(z), wsEq1(l)(z), wsEq2(l)(z), wsAns(l)(z), wsLetter(l)(z), wsP(l)(z), tempAnswerPos(l)(z)

                ' IIf evaluates both branches, so questionIndex(z) is read even when the toggle is
                ' off.
                wsVar1(l)(z) = IIf(fPreview.toggleQuestions.Checked = True, pmQuesType.var1(questionIndex(z)), pmQuesType.var1(z))
                wsVar2(l)(z) = IIf(fPreview.toggleQuestions.Checked = True, pmQuesType.var2(questionIndex(z)), pmQuesType.var2(z))

                wsEq1(l)(z) = IIf(fPreview.toggleQuestions.Checked = True, pmQuesType.eq1(questionIndex(z)), pmQuesType.eq1(z))
                wsEq2(l)(z) = IIf(fPreview.toggleQuestions.Checked = True, pmQuesType.eq2(questionIndex(z)), pmQuesType.eq2(z))

                wsAns(l)(z) = String.Format("({0}, {1}) = ", wsVar1(l)(z), wsVar2(l)(z)) & IIf(fPreview.toggleQuestions.Checked = True, pmQuesType.answer(questionIndex(z)), pmQuesType.answer(z))
                ' These two answers drop the point prefix: with one-letter variables, "(x, y) = "
                ' is exactly 9 characters.
                If wsAns(l)(z).Contains("No Solution") Or wsAns(l)(z).Contains("All Real Numbers") Then wsAns(l)(z) = wsAns(l)(z).Remove(0, 9)

                wsAnswerPos(l)(z) = IIf(fPreview.toggleQuestions.Checked = True, pmQuesType.answerPos(questionIndex(z)), pmQuesType.answerPos(z))
                ' Both fields start out referring to the same source array. The ReDim Preserve
                ' below gives wsAnswerPos a new array, so the reads go through tempAnswerPos,
                ' which keeps the original order.
                tempAnswerPos(l)(z) = IIf(fPreview.toggleQuestions.Checked = True, pmQuesType.answerPos(questionIndex(z)), pmQuesType.answerPos(z))

                wsLetter(l)(z) = IIf(fPreview.toggleQuestions.Checked = True, pmQuesType.letter(questionIndex(z)), pmQuesType.letter(z))

                wsP(l)(z) = IIf(fPreview.toggleQuestions.Checked = True, pmQuesType.p(questionIndex(z)), pmQuesType.p(z))

                If fPreview.toggleAnswers.Checked = True Then

                    For answerChange = 0 To 3
                        ReDim Preserve answerIndex(answerChange)
                        answerIndex(answerChange) = answerChange
                    Next
                    For Each value As Integer In answerIndex
                        rand = Int(Rnd() * 4)
                        temp = answerIndex(value)
                        answerIndex(value) = answerIndex(rand)
                        answerIndex(rand) = temp
                    Next
                    For w = 0 To 3

                        ReDim Preserve wsAnswerPos(l)(z)(w)
                        wsAnswerPos(l)(z)(w) = tempAnswerPos(l)(z)(answerIndex(w))

                        ' The letter follows the correct choice to its new slot: p = 2 with
                        ' answerIndex = {3, 2, 0, 1} gives getLetter(1).
                        If answerIndex(w) = wsP(l)(z) Then wsLetter(l)(z) = pmGetLetterMod.getLetter(w)

                    Next

                End If

            Next

        Next

        pmCreateForm.createWorksheet(0)
    End Sub

End Module

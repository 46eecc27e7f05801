''' <summary>
''' Generates the question set for a systems-of-equations worksheet from the options on fPreview.
''' The checked equation forms are collected in eqType, and the checked solution kinds with their
''' counts in cbQuestype and cbQuestnum. Each question then gets a correct-choice slot p, variable
''' names, an answer, two equations and four distinct choices, all stored in parallel arrays under
''' one running index. Questions whose systems repeat are listed in questRepeat, and then multiForm
''' copies everything into forms.
''' </summary>
Module pmQuesType

    Dim tempCount, quesType, place, i, j, lastIndex, otherTypes, counter As Integer
    Dim answerSubType As String
    Dim answerType() As String = {"unique", "none", "infinity"}
    Dim uniqueAnswer() As String = {"integer", "fraction"}

    Public randum As New System.Random(Date.Now.Millisecond)
    ''' <summary>
    ''' These are parallel arrays with one slot per question in the order generated; p is the
    ''' zero-based slot of the correct choice within answerPos, stored as text.
    ''' </summary>
    Public eq1(), eq2(), answer(), answerPos()(), letter(), p(), var1(), var2() As String

    Public totalQuestions As Integer

    ''' <summary>
    ''' Collections are 1-based, so the paired entries of cbQuestype (1 unique, 2 none, 3 infinite)
    ''' and cbQuestnum are read from index 1.
    ''' </summary>
    Public cbQuestype As New Collection
    Public cbQuestnum As New Collection
    Public cbQuestypeSub As New Collection
    Public cbQuestnumSub As New Collection

    Public eq1List As New ArrayList
    Public eq2List As New ArrayList

    Public questRepeat As New ArrayList
    Public eqType As New ArrayList
    Public questNumberRepeat As New ArrayList


    Sub questionType()

        counter = 0
        totalQuestions = 0

        ' The loop casts every control in GroupBox1 to CheckBox; each checked eqType1 to eqType4
        ' adds its form number to the pool used for each equation.
        For Each eqTypeBox As CheckBox In fPreview.GroupBox1.Controls
            If eqTypeBox.Checked Then
                Select Case eqTypeBox.Name
                    Case "eqType1"
                        eqType.Add(1)
                    Case "eqType2"
                        eqType.Add(2)
                    Case "eqType3"
                        eqType.Add(3)
                    Case "eqType4"
                        eqType.Add(4)
                End Select
            End If
        Next

        ' Kinds are added in the order unique, none, infinite, so unique-solution questions come
        ' first and take the lowest indices.
        If fPreview.uniqueSolution.Checked = True Then
            cbQuestype.Add(1)
            cbQuestnum.Add(fPreview.quesType1.Value)
            totalQuestions = totalQuestions + fPreview.quesType1.Value
        End If

        If fPreview.noSolution.Checked = True Then
            cbQuestype.Add(2)
            cbQuestnum.Add(fPreview.quesType2.Value)
            totalQuestions = totalQuestions + fPreview.quesType2.Value
        End If

        If fPreview.infinity.Checked = True Then
            cbQuestype.Add(3)
            cbQuestnum.Add(fPreview.quesType3.Value)
            totalQuestions = totalQuestions + fPreview.quesType3.Value
        End If

        fPreview.ProgressBar1.Maximum = totalQuestions


        For i = 1 To cbQuestnum.Count
            For k = 0 To cbQuestnum(i) - 1

                ReDim Preserve eq1(counter), eq2(counter), answer(counter), answerPos(counter), letter(counter), p(counter), var1(counter), var2(counter)

                Dim wrongAnswer As New ArrayList
                Dim tempAnswer As String

                ' With only unique-solution questions and answerTypes on, otherTypes picks 0 or 1
                ' at random; 1 limits the correct slot to 0 or 1, and 0 allows 0 to 3.
                If fPreview.answerTypes.Checked = True And fPreview.noSolution.Checked = False And fPreview.infinity.Checked = False Then
                    otherTypes = Int(Rnd() * 2)
                    p(counter) = IIf(otherTypes = 0, Int(Rnd() * 4), Int(Rnd() * 2))

                Else
                    If cbQuestype(i) = 1 And fPreview.answerTypes.Checked = True Then
                        otherTypes = Int(Rnd() * 2)
                    End If
                    ' Otherwise the no-solution answer is fixed at slot 2 and the infinite answer
                    ' at slot 3; when answerTypes is off, otherTypes keeps its previous value,
                    ' initially 0.
                    p(counter) = IIf(cbQuestype(i) = 1, IIf(otherTypes = 0, Int(Rnd() * 4), Int(Rnd() * 2)), IIf(cbQuestype(i) = 2, 2, 3))

                End If

                letter(counter) = pmGetLetterMod.getLetter(p(counter))


                If fPreview.randomVar.Checked = True Then
                    ' Next(2, 25) returns 2 to 24, so varNum - 1 is never below 1.
                    Dim varNum As Integer = randum.Next(2, 25)
                    var1(counter) = pmGetLetterMod.getVariable(varNum)
                    var2(counter) = pmGetLetterMod.getVariable(varNum - 1)
                Else
                    var1(counter) = fPreview.firstVar.Text
                    var2(counter) = fPreview.secondVar.Text
                End If


                Select Case cbQuestype(i)

                    Case 1 'unique solution
                        If fPreview.wholeNumbers.Checked = True And fPreview.fractions.Checked = True Then
                            ' counter spans all questions, but unique ones come first: with a
                            ' count of 3 and five unique questions, indices 0 to 2 get integers
                            ' and 3 to 4 get fractions. If neither box is checked, answerSubType
                            ' keeps its last value.
                            answerSubType = IIf(counter < fPreview.wholeNumbersCount.Value, "integer", "fractions")
                        ElseIf fPreview.wholeNumbers.Checked = True And fPreview.fractions.Checked = False Then
                            answerSubType = "integer"
                        ElseIf fPreview.wholeNumbers.Checked = False And fPreview.fractions.Checked = True Then
                            answerSubType = "fractions"
                        End If

                        answer(counter) = pmGetAnswer.getAnswer(answerSubType, 1, otherTypes, counter, True)

                        Dim eq1Type As Integer = eqType(Int(Rnd() * eqType.Count))
                        eq1(counter) = pmCreateSystem.createSystem(pmCreateCoeffs.coeffX1, pmCreateCoeffs.coeffY1, pmCreateCoeffs.const1, eq1Type, var1(counter), var2(counter))

                        Dim eq2Type As Integer = eqType(Int(Rnd() * eqType.Count))
                        eq2(counter) = pmCreateSystem.createSystem(pmCreateCoeffs.coeffX2, pmCreateCoeffs.coeffY2, pmCreateCoeffs.const2, eq2Type, var1(counter), var2(counter))


                        ' Fills the choices slot by slot: the slot whose index equals p gets the
                        ' correct answer, and the others get a wrong answer. A duplicate is not
                        ' added, so that slot is retried. IIf still calls getAnswer on the correct
                        ' slot. For example, p = 2 gives wrong, wrong, correct, wrong.
                        While wrongAnswer.Count < 4
                            tempAnswer = IIf(wrongAnswer.Count = p(counter), answer(counter), pmGetAnswer.getAnswer(answerSubType, wrongAnswer.Count, otherTypes, counter, False))
                            If wrongAnswer.Contains(tempAnswer) = False Then wrongAnswer.Add(tempAnswer)
                        End While

                    Case 2 'no solution

                        Dim eq1Type As Integer = eqType(Int(Rnd() * eqType.Count))
                        answer(counter) = pmGetAnswer.getAnswer("none", 2, otherTypes, counter, True)
                        eq1(counter) = pmCreateSystem.createSystem(pmCreateCoeffs.coeffX1, pmCreateCoeffs.coeffY1, pmCreateCoeffs.const1, eq1Type, var1(counter), var2(counter))
                        Dim eq2Type As Integer = eqType(Int(Rnd() * eqType.Count))
                        eq2(counter) = pmCreateSystem.createSystem(pmCreateCoeffs.coeffX2, pmCreateCoeffs.coeffY2, pmCreateCoeffs.const2, eq2Type, var1(counter), var2(counter))

                        While wrongAnswer.Count < 4
                            tempAnswer = IIf(wrongAnswer.Count = p(counter), answer(counter), pmGetAnswer.getAnswer("none", wrongAnswer.Count, otherTypes, counter, False))
                            If wrongAnswer.Contains(tempAnswer) = False Then wrongAnswer.Add(tempAnswer)
                        End While

                    Case 3 'infinity

                        Dim eq1Type As Integer = eqType(Int(Rnd() * eqType.Count))
                        answer(counter) = pmGetAnswer.getAnswer("infinity", 3, otherTypes, counter, True)
                        eq1(counter) = pmCreateSystem.createSystem(pmCreateCoeffs.coeffX1, pmCreateCoeffs.coeffY1, pmCreateCoeffs.const1, eq1Type, var1(counter), var2(counter))
                        Dim eq2Type As Integer = eqType(Int(Rnd() * eqType.Count))
                        eq2(counter) = pmCreateSystem.createSystem(pmCreateCoeffs.coeffX2, pmCreateCoeffs.coeffY2, pmCreateCoeffs.const2, eq2Type, var1(counter), var2(counter))

                        While wrongAnswer.Count < 4
                            tempAnswer = IIf(wrongAnswer.Count = p(counter), answer(counter), pmGetAnswer.getAnswer("infinity", wrongAnswer.Count, otherTypes, counter, False))
                            If wrongAnswer.Contains(tempAnswer) = False Then wrongAnswer.Add(tempAnswer)
                        End While

                End Select


                ' wrongAnswer holds all four choices, so answerPos keeps their order and p still
                ' points at the correct one.
                For x = 0 To 3
                    ReDim Preserve answerPos(counter)(x)
                    answerPos(counter)(x) = wrongAnswer(x)
                Next

                eq1List.Add(eq1(counter))
                eq2List.Add(eq2(counter))

                counter = counter + 1

                fPreview.ProgressBar1.Increment(1)
            Next

        Next


        fPreview.warnings.Text = "No messages."
        ' Each pair is compared in both directions, so every copy of a repeated system is listed,
        ' and Exit For keeps each one to a single entry.
        For i = 0 To eq1List.Count - 1
            For j = 0 To eq1List.Count - 1

                If Not i = j Then
                    If eq1List(i) = eq1List(j) And eq2List(i) = eq2List(j) Then
                        ' Numbers are 1-based, and single digits get a leading space: index 4
                        ' gives " 5. " and index 11 gives "12. ".
                        questRepeat.Add(IIf(i + 1 < 10, " " & i + 1 & ". ", i + 1 & ". "))
                        Exit For
                    End If
                End If

            Next
        Next

        ' multiForm reads totalQuestions and the arrays filled above, so it must run after them.
        multiForm()

    End Sub

End Module

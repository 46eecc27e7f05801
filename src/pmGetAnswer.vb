''' <summary>
''' Builds the answer text for one generated system of two linear equations, according to
''' solutionType: an integer solution, a fractional one, no solution or infinitely many. The text is
''' either the correct answer or a wrong choice. A call with valid True fills the coefficients
''' through createCoeffs and sets const1 and const2 until the system has the wanted kind of
''' solution. It leaves the correct answer and its rounded values in module fields. The integer and
''' fraction wrong-answer branches read those fields, so for each system the valid call has to come
''' first. Limits come from fPreview's maxXanswer, maxYanswer and maxConst, and fractions are put in
''' lowest terms by reduce.
''' </summary>
Module pmGetAnswer
    ' gets answer depending on solution type
    Private fAnswer As String

    ''' <summary>
    ''' Cramer's-rule determinants of the current system: detCoeff is the coefficient determinant,
    ''' and detX and detY are the numerators of x and y.
    ''' </summary>
    Private detX As Integer
    Private detY As Integer
    Private detCoeff As Integer
    Private numerator As Integer
    Private denominator As Integer
    ''' <summary>
    ''' Numerators and denominators of a wrong fractional pair, before reduction.
    ''' </summary>
    Private wrongNum1 As Integer
    Private wrongNum2 As Integer
    Private wrongDen1 As Integer
    Private wrongDen2 As Integer
    ''' <summary>
    ''' Slopes -coeffX/coeffY of the two lines, rounded to 7 places so that equal ratios compare
    ''' equal.
    ''' </summary>
    Private slope1 As Decimal
    Private slope2 As Decimal
    ''' <summary>
    ''' Decimal values of the last correct fractional answer. They are kept between calls so that a
    ''' later wrong-answer call can reject a pair that matches.
    ''' </summary>
    Private testCorrectX As Decimal
    Private testCorrectY As Decimal
    Private testWrongX As Decimal
    Private testWrongY As Decimal
    Private found As Boolean

    ''' <summary>
    ''' Untyped, so Object. They hold the correct answer between calls, as a number or, for
    ''' fractions, as an "n/d" string. The integer wrong-answer branch subtracts from them, which
    ''' needs the numeric values that a valid integer call leaves.
    ''' </summary>
    Public xAnswer
    Public yAnswer
    Public wrongX
    Public wrongY

    ''' <summary>
    ''' For valid False, answerPos 0 and 1 build a wrong point, and 2 and 3 give the fixed "No
    ''' Solution" and "All Real Numbers" texts. For integer and fraction systems those fixed texts
    ''' come only when otherType is 1. counter indexes var1 and var2 for the names in the "(x, y) =
    ''' " prefix.
    ''' </summary>
    Function getAnswer(ByVal solutionType As String, ByVal answerPos As Integer, ByVal otherType As Integer, ByVal counter As Integer, ByVal valid As Boolean) As String
        With fPreview
            Select Case solutionType
                Case "integer"
                    If valid = True Then
                        found = False
                        Do
                            ' Random.Next excludes its upper bound, hence the + 1: maxXanswer 5
                            ' gives Next(-5, 6), a value from -5 to 5. The target point and both
                            ' constants are fixed first, and coefficients are then searched to fit
                            ' them.
                            xAnswer = randum.Next(Convert.ToInt32(-.maxXanswer.Value), Convert.ToInt32(.maxXanswer.Value + 1))
                            yAnswer = randum.Next(Convert.ToInt32(-.maxYanswer.Value), Convert.ToInt32(.maxYanswer.Value + 1))
                            const1 = randum.Next(Convert.ToInt32(-.maxConst.Value), Convert.ToInt32(.maxConst.Value + 1))
                            const2 = randum.Next(Convert.ToInt32(-.maxConst.Value), Convert.ToInt32(.maxConst.Value + 1))
                            Dim count As Integer = 1
                            Do
                                createCoeffs()
                                ' Cramer's rule. Example: coefficients 2, 1 and 1, -1 with
                                ' constants 5 and 1 give detCoeff -3, detX -6 and detY -3, so x =
                                ' 2 and y = 1.
                                detCoeff = (coeffX1 * coeffY2) - (coeffY1 * coeffX2)
                                If detCoeff <> 0 Then '1-Unique, 0-Infinite, -1-No solution
                                    detX = (const1 * coeffY2) - (const2 * coeffY1)
                                    detY = (coeffX1 * const2) - (const1 * coeffX2)
                                    ' Abs on both sides makes the divisibility test independent of
                                    ' sign, so only integral solutions get compared with the
                                    ' target point.
                                    If Math.Abs(detX) Mod Math.Abs(detCoeff) = 0 And Math.Abs(detY) Mod Math.Abs(detCoeff) = 0 Then
                                        If xAnswer = (detX / detCoeff) And yAnswer = (detY / detCoeff) Then
                                            found = True
                                            Exit Do
                                        Else
                                            found = False
                                        End If
                                        ' count grows only for integral solutions that miss the
                                        ' target. After 1000 of them the inner loop exits with
                                        ' found False, and the outer loop draws a new target and
                                        ' new constants.
                                        count += 1
                                        If count > 1000 Then
                                            Exit Do
                                        End If
                                    End If
                                End If
                            Loop
                        Loop While found = False
                        ' IIf evaluates both branches, so counter must index var1 and var2 even
                        ' when multChoice is unchecked. Checked gives e.g. "(x, y) = (2, 1)",
                        ' unchecked just "(2, 1)".
                        fAnswer = IIf(.multChoice.Checked, String.Format("({0}, {1}) = ", var1(counter), var2(counter)), "") & "(" & xAnswer & ", " & yAnswer & ")"
                    ElseIf (otherType = 1 And (answerPos = 0 Or answerPos = 1) Or otherType = 0) Then
                        Do
                            ' Each coordinate lies within 3 of the correct one: xAnswer 4 gives
                            ' Next(1, 8), so 1 to 7. The loop retries until the pair differs in at
                            ' least one coordinate and stays inside the answer limits.
                            wrongX = randum.Next(xAnswer - 3, xAnswer + 3 + 1)
                            wrongY = randum.Next(yAnswer - 3, yAnswer + 3 + 1)
                        Loop Until (wrongX <> xAnswer Or wrongY <> yAnswer) And Math.Abs(wrongX) <= .maxXanswer.Value And Math.Abs(wrongY) <= .maxYanswer.Value
                        fAnswer = String.Format("({0}, {1}) = ", var1(counter), var2(counter)) & "(" & wrongX & ", " & wrongY & ")"
                    ElseIf otherType = 1 And answerPos = 2 Then
                        fAnswer = "No Solution"
                    ElseIf otherType = 1 And answerPos = 3 Then
                        fAnswer = "All Real Numbers"
                    End If

                Case "fractions"
                    If valid = True Then
                        ' Constants and coefficients are redrawn together on every pass, and no
                        ' target point is fixed in advance.
                        Do
                            const1 = randum.Next(Convert.ToInt32(-.maxConst.Value), Convert.ToInt32(.maxConst.Value + 1))
                            const2 = randum.Next(Convert.ToInt32(-.maxConst.Value), Convert.ToInt32(.maxConst.Value + 1))
                            createCoeffs()
                            detCoeff = (coeffX1 * coeffY2) - (coeffY1 * coeffX2)
                            ' Keeping |detCoeff| within maxXanswer caps every reduced denominator,
                            ' because a reduced denominator divides detCoeff.
                            If detCoeff <> 0 And Math.Abs(detCoeff) <= .maxXanswer.Value Then '1-Unique, 0-Infinite, -1-No solution
                                detX = (const1 * coeffY2) - (const2 * coeffY1)
                                detY = (coeffX1 * const2) - (const1 * coeffX2)

                                ' Mod is zero exactly when the division is whole, whatever the
                                ' signs. Whole results are stored as numbers, the rest as "n/d"
                                ' text from reduce.
                                If detX Mod detCoeff <> 0 Then
                                    xAnswer = reduce(detX, detCoeff)
                                Else
                                    xAnswer = detX / detCoeff
                                End If
                                If detY Mod detCoeff <> 0 Then
                                    yAnswer = reduce(detY, detCoeff)
                                Else
                                    yAnswer = detY / detCoeff
                                End If
                                ' A draw is kept only if at least one coordinate is non-integral
                                ' and both unreduced numerators are within maxYanswer. Example:
                                ' detX 6, detY -8 and detCoeff -4 give x "-3/2" and y 2, shown as
                                ' "(-3/2, 2)".
                                If Math.Abs(detX) Mod Math.Abs(detCoeff) <> 0 Or Math.Abs(detY) Mod Math.Abs(detCoeff) <> 0 Then
                                    ' Kept in module fields for the wrong-answer check on a later
                                    ' call.
                                    testCorrectX = Math.Round(detX / detCoeff, 7)
                                    testCorrectY = Math.Round(detY / detCoeff, 7)
                                    If Math.Abs(detX) <= .maxYanswer.Value And Math.Abs(detY) <= .maxYanswer.Value Then
                                        Exit Do
                                    End If
                                End If
                            End If
                        Loop
                        fAnswer = IIf(.multChoice.Checked, String.Format("({0}, {1}) = ", var1(counter), var2(counter)), "") & "(" & xAnswer & ", " & yAnswer & ")"
                    ElseIf (otherType = 1 And (answerPos = 0 Or answerPos = 1) Or otherType = 0) Then
                        Do
                            ' As for the answer, maxYanswer caps the numerators and maxXanswer the
                            ' denominators.
                            wrongNum1 = randum.Next(Convert.ToInt32(-.maxYanswer.Value), Convert.ToInt32(.maxYanswer.Value + 1))
                            ' This needs maxXanswer of at least 2 or the loop never ends. It rules
                            ' out denominators 0, 1 and -1.
                            Do
                                wrongDen1 = randum.Next(Convert.ToInt32(-.maxXanswer.Value), Convert.ToInt32(.maxXanswer.Value + 1))
                            Loop Until Math.Abs(wrongDen1) > 1
                            If wrongNum1 Mod wrongDen1 <> 0 Then
                                wrongX = reduce(wrongNum1, wrongDen1)
                            Else
                                wrongX = wrongNum1 / wrongDen1
                            End If
                            ' Rounded to 7 places like testCorrectX, so the two can be compared.
                            testWrongX = Math.Round(wrongNum1 / wrongDen1, 7)

                            wrongNum2 = randum.Next(Convert.ToInt32(-.maxYanswer.Value), Convert.ToInt32(.maxYanswer.Value + 1))
                            Do
                                wrongDen2 = randum.Next(Convert.ToInt32(-.maxXanswer.Value), Convert.ToInt32(.maxXanswer.Value + 1))
                            Loop Until Math.Abs(wrongDen2) > 1
                            If wrongNum2 Mod wrongDen2 <> 0 Then
                                wrongY = reduce(wrongNum2, wrongDen2)
                            Else
                                wrongY = wrongNum2 / wrongDen2
                            End If
                            ' As with the correct answer, a wrong pair needs at least one
                            ' non-integral coordinate. It must also differ from the correct answer
                            ' in both coordinates, and a match in either one sends the loop round
                            ' again.
                            If Math.Abs(wrongNum2) Mod Math.Abs(wrongDen2) <> 0 Or Math.Abs(wrongNum1) Mod Math.Abs(wrongDen1) <> 0 Then
                                testWrongY = Math.Round(wrongNum2 / wrongDen2, 7)
                                If testWrongX <> testCorrectX And testWrongY <> testCorrectY Then
                                    Exit Do
                                End If
                            End If
                        Loop
                        fAnswer = String.Format("({0}, {1}) = ", var1(counter), var2(counter)) & "(" & wrongX & ", " & wrongY & ")"
                    ElseIf otherType = 1 And answerPos = 2 Then
                        fAnswer = "No Solution"
                    ElseIf otherType = 1 And answerPos = 3 Then
                        fAnswer = "All Real Numbers"
                    End If

                ' Here valid only builds the system and sets no text. The returned text comes from
                ' the answerPos checks after this block, which run whether valid is True or not.
                Case "none"
                    If valid = True Then
                        Dim xAns1 As Integer
                        Dim xAns2 As Integer
                        Dim yAns1 As Integer
                        Dim yAns2 As Integer
                        ' The loop ends on equal slopes, differing intercepts const/coeffY and
                        ' both constants within maxConst, which means two parallel, distinct lines
                        ' with no common point.
                        Do
                            createCoeffs()
                            slope1 = Math.Round((-1 * coeffX1) / coeffY1, 7)
                            slope2 = Math.Round((-1 * coeffX2) / coeffY2, 7)
                            ' Int(Rnd() * max + 1) gives 1 to max, and (-1) ^ Int(Rnd() * 2) gives
                            ' 1 or -1, so each coordinate is nonzero and within its limit, e.g. -3
                            ' with max 5. Each constant is then computed so that its line passes
                            ' through its own chosen point.
                            xAns1 = Int(Rnd() * .maxXanswer.Value + 1) * (-1) ^ Int(Rnd() * 2)
                            yAns1 = Int(Rnd() * .maxYanswer.Value + 1) * (-1) ^ Int(Rnd() * 2)
                            const1 = (coeffX1 * xAns1) + (coeffY1 * yAns1)
                            xAns2 = Int(Rnd() * .maxXanswer.Value + 1) * (-1) ^ Int(Rnd() * 2)
                            yAns2 = Int(Rnd() * .maxYanswer.Value + 1) * (-1) ^ Int(Rnd() * 2)
                            const2 = (coeffX2 * xAns2) + (coeffY2 * yAns2)
                        Loop Until slope1 = slope2 And Math.Round(const1 / coeffY1, 7) <> Math.Round(const2 / coeffY2, 7) And (const1 >= -.maxConst.Value And const1 <= .maxConst.Value) And (const2 >= -.maxConst.Value And const2 <= .maxConst.Value)
                    ElseIf (answerPos = 0 Or answerPos = 1) Then
                        ' The lines share no point, so any random point serves as a wrong pair
                        ' without checking against an answer.
                        wrongX = randum.Next(Convert.ToInt32(-.maxXanswer.Value), Convert.ToInt32(.maxXanswer.Value + 1))
                        wrongY = randum.Next(Convert.ToInt32(-.maxYanswer.Value), Convert.ToInt32(.maxYanswer.Value + 1))
                        fAnswer = String.Format("({0}, {1}) = ", var1(counter), var2(counter)) & "(" & wrongX & ", " & wrongY & ")"
                    End If
                    If answerPos = 2 Then
                        fAnswer = "No Solution"
                    End If
                    If answerPos = 3 Then
                        fAnswer = "All Real Numbers"
                    End If

                Case "infinity"
                    If valid = True Then
                        Dim intercept1 As Decimal
                        Dim intercept2 As Decimal
                        slope1 = 100
                        ' The loop ends when both lines have the same slope and intercept, so one
                        ' equation is a multiple of the other. coeffX1 <> coeffX2 rules out two
                        ' identical equations. Example: 2x + 4y = 6 and x + 2y = 3.
                        Do
                            createCoeffs()
                            const1 = randum.Next(Convert.ToInt32(-.maxConst.Value), Convert.ToInt32(.maxConst.Value + 1))
                            const2 = randum.Next(Convert.ToInt32(-.maxConst.Value), Convert.ToInt32(.maxConst.Value + 1))
                            slope1 = Math.Round((-1 * coeffX1) / coeffY1, 7)
                            slope2 = Math.Round((-1 * coeffX2) / coeffY2, 7)
                            intercept1 = Math.Round(const1 / coeffY1, 7)
                            intercept2 = Math.Round(const2 / coeffY2, 7)
                        Loop Until slope1 = slope2 And intercept1 = intercept2 And coeffX1 <> coeffX2
                    ElseIf (answerPos = 0 Or answerPos = 1) Then
                        ' The point is drawn within the answer limits, as in the no-solution case.
                        Dim infWrongX As Integer = randum.Next(Convert.ToInt32(-.maxXanswer.Value), Convert.ToInt32(.maxXanswer.Value + 1))
                        Dim infWrongY As Integer = randum.Next(Convert.ToInt32(-.maxYanswer.Value), Convert.ToInt32(.maxYanswer.Value + 1))
                        fAnswer = String.Format("({0}, {1}) = ", var1(counter), var2(counter)) & "(" & infWrongX & ", " & infWrongY & ")"
                    End If
                    If answerPos = 2 Then
                        fAnswer = "No Solution"
                    End If
                    If answerPos = 3 Then
                        fAnswer = "All Real Numbers"
                    End If

            End Select

            ' fAnswer is module-level, so a call that sets no text returns whatever the previous
            ' call left.
            getAnswer = fAnswer

        End With
    End Function

    ''' <summary>
    ''' The fraction numerator/denominator in lowest terms as "n/d", with the sign on the
    ''' numerator: reduce(6, -4) is "-3/2".
    ''' </summary>
    Function reduce(ByVal numerator As Integer, ByVal denominator As Integer) As String
        ' Euclid's algorithm, after which divisor holds the greatest common divisor. For 6 and -4
        ' the pairs run (6, 4), (4, 2), (2, 0), leaving 2.
        Dim divisor As Integer = Math.Abs(numerator)
        Dim remainder As Integer = Math.Abs(denominator)
        While remainder <> 0
            Dim nextRemainder As Integer = divisor Mod remainder
            divisor = remainder
            remainder = nextRemainder
        End While
        ' Multiplication binds tighter than \, so the denominator's sign moves onto the numerator
        ' before dividing: (-1 * 6) \ 2 is -3 and 4 \ 2 is 2. Each call in this module passes a
        ' nonzero denominator that does not divide the numerator.
        reduce = (Math.Sign(denominator) * numerator \ divisor) & "/" & (Math.Abs(denominator) \ divisor)
    End Function

End Module

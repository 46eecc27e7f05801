''' <summary>
''' Formats one linear equation in two variables as display text from two integer coefficients, a
''' constant and the two variable names, and eqType picks the layout. Types 1 and 2 put both terms
''' to the left of "= constant": type 1 puts var1 first and type 2 puts var2 first. Types 3 and 4
''' keep one term on the left and write the other on the right with its sign flipped, followed by
''' the constant. A coefficient of 1 or -1 prints as the bare name or "-name".
''' </summary>
Module pmCreateSystem

    ''' <summary>
    ''' The joining operator of the second term comes from that coefficient's sign, and its
    ''' magnitude is printed separately, so a negative coefficient never shows as "+ -3y".
    ''' </summary>
    Function createSystem(ByVal coef1 As Integer, ByVal coef2 As Integer, ByVal constant As Integer, ByVal eqType As Integer, ByVal var1 As String, ByVal var2 As String) As String
        Dim displayLine As String
        Dim displayLine1 As String
        Dim displayLine2 As String
        Select Case eqType
            Case 1 'ax+by=c
                If coef1 = 1 Then
                    ' A coefficient of 1 prints only the name, with a leading space where a minus
                    ' sign would stand.
                    displayLine1 = String.Format(" {0}", var1)
                ElseIf coef1 = -1 Then
                    displayLine1 = String.Format("-{0}", var1)
                Else
                    ' Any other value, 0 included, prints as the number followed by the name: 3
                    ' gives "3x" and -4 gives "-4x".
                    displayLine1 = coef1 & String.Format("{0}", var1)
                End If
                If coef2 = 1 Then
                    displayLine2 = displayLine1 & String.Format(" + {0} = ", var2) & constant
                ElseIf coef2 = -1 Then
                    displayLine2 = displayLine1 & String.Format(" - {0} = ", var2) & constant
                ElseIf coef2 > 1 Then
                    displayLine2 = displayLine1 & " + " & coef2 & String.Format("{0} = ", var2) & constant
                Else
                    ' Example: coef1 2, coef2 -3, constant 5 with names x and y reaches this
                    ' branch and yields "2x - 3y = 5".
                    displayLine2 = displayLine1 & " - " & Math.Abs(coef2) & String.Format("{0} = ", var2) & constant
                End If
                displayLine = displayLine2

            ' Same layout as type 1 with the roles swapped: coef2 -1 and coef1 2, constant 7, with
            ' x and y, gives "-y + 2x = 7".
            Case 2 'bx+ay=c
                If coef2 = 1 Then
                    displayLine1 = String.Format(" {0}", var2)
                ElseIf coef2 = -1 Then
                    displayLine1 = String.Format("-{0}", var2)
                Else
                    displayLine1 = coef2 & String.Format("{0}", var2)
                End If
                If coef1 = 1 Then
                    displayLine2 = displayLine1 & String.Format(" + {0} = ", var1) & constant
                ElseIf coef1 = -1 Then
                    displayLine2 = displayLine1 & String.Format(" - {0} = ", var1) & constant
                ElseIf coef1 > 1 Then
                    displayLine2 = displayLine1 & " + " & coef1 & String.Format("{0} = ", var1) & constant
                Else
                    displayLine2 = displayLine1 & " - " & Math.Abs(coef1) & String.Format("{0} = ", var1) & constant
                End If
                displayLine = displayLine2

            ' The var2 term goes to the right of the equals sign, so each branch flips its sign:
            ' coef2 1 prints "-y", -1 prints "y", 3 prints "-3y" and -3 prints "3y".
            Case 3 'x=b+-y+-z
                If coef1 = 1 Then
                    displayLine1 = String.Format(" {0} = ", var1)
                ElseIf coef1 = -1 Then
                    displayLine1 = String.Format("-{0} = ", var1)
                Else
                    displayLine1 = coef1 & String.Format("{0} = ", var1)
                End If

                If coef2 = 1 Then
                    displayLine2 = displayLine1 & String.Format("-{0}", var2)
                ElseIf coef2 = -1 Then
                    displayLine2 = displayLine1 & String.Format("{0}", var2)
                ElseIf coef2 > 1 Then
                    displayLine2 = displayLine1 & "-" & coef2 & String.Format("{0}", var2)
                Else
                    displayLine2 = displayLine1 & Math.Abs(coef2) & String.Format("{0}", var2)
                End If
                ' The constant keeps its own sign, and a zero constant adds nothing. Example:
                ' coef1 2, coef2 3, constant -4 with x and y gives "2x = -3y - 4".
                If constant < 0 Then
                    displayLine = displayLine2 & IIf(constant = 0, "", " - " & (Math.Abs(constant)))
                Else
                    displayLine = displayLine2 & IIf(constant = 0, "", " + " & constant)
                End If


            ' Mirror of type 3 with var2 on the left and var1 moved right; here a coefficient of 1
            ' gets no leading space, so coef2 1 gives "y = ".
            Case 4 'y=b+-x+-z
                If coef2 = 1 Then
                    displayLine1 = String.Format("{0} = ", var2)
                ElseIf coef2 = -1 Then
                    displayLine1 = String.Format("-{0} = ", var2)
                Else
                    displayLine1 = coef2 & String.Format("{0} = ", var2)
                End If
                If coef1 = 1 Then
                    displayLine2 = displayLine1 & String.Format("-{0}", var1)
                ElseIf coef1 = -1 Then
                    displayLine2 = displayLine1 & String.Format("{0}", var1)
                ElseIf coef1 > 1 Then
                    displayLine2 = displayLine1 & "-" & coef1 & String.Format("{0}", var1)
                Else
                    displayLine2 = displayLine1 & Math.Abs(coef1) & String.Format("{0}", var1)
                End If
                If constant < 0 Then
                    displayLine = displayLine2 & IIf(constant = 0, "", " - " & (Math.Abs(constant)))
                Else
                    displayLine = displayLine2 & IIf(constant = 0, "", " + " & constant)
                End If

        End Select
        ' An eqType outside 1 to 4 leaves displayLine unassigned, so the result is Nothing.
        createSystem = displayLine
    End Function

End Module

''' <summary>
''' Maps small integers to display letters. getLetter turns a choice index from 0 to 3 into A to D.
''' getVariable turns 1 to 24 into a lowercase variable name, counting down from z at 1 to a at 24.
''' </summary>
Module pmGetLetterMod

    Function getLetter(ByVal x As Integer) As String
        Select Case x
            Case 0
                getLetter = "A"
            Case 1
                getLetter = "B"
            Case 2
                getLetter = "C"
            Case 3
                getLetter = "D"
            Case Else

        End Select
    End Function

    ''' <summary>
    ''' The letters l and o have no number, so 13 is m and 11 is p. A number outside 1 to 24 leaves
    ''' the result unset, so it is Nothing.
    ''' </summary>
    Function getVariable(ByVal number As Integer) As String
        Select Case number
            Case 24
                getVariable = "a"
            Case 23
                getVariable = "b"
            Case 22
                getVariable = "c"
            Case 21
                getVariable = "d"
            Case 20
                getVariable = "e"
            Case 19
                getVariable = "f"
            Case 18
                getVariable = "g"
            Case 17
                getVariable = "h"
            Case 16
                getVariable = "i"
            Case 15
                getVariable = "j"
            Case 14
                getVariable = "k"
            Case 13
                getVariable = "m"
            Case 12
                getVariable = "n"
            Case 11
                getVariable = "p"
            Case 10
                getVariable = "q"
            Case 9
                getVariable = "r"
            Case 8
                getVariable = "s"
            Case 7
                getVariable = "t"
            Case 6
                getVariable = "u"
            Case 5
                getVariable = "v"
            Case 4
                getVariable = "w"
            Case 3
                getVariable = "x"
            Case 2
                getVariable = "y"
            Case 1
                getVariable = "z"
        End Select
    End Function

End Module

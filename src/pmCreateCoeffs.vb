Module pmCreateCoeffs

    ''' <summary>
    ''' The two equations coeffX1 x + coeffY1 y = const1 and coeffX2 x + coeffY2 y = const2.
    ''' createCoeffs sets the coefficients; getAnswer draws or computes the constants.
    ''' </summary>
    Public coeffX1, coeffY1, coeffX2, coeffY2, const1, const2 As Integer

    ''' <summary>
    ''' Draws the four coefficients, never 0: x coefficients within plus or minus maxXcoeff, y
    ''' coefficients within plus or minus maxYcoeff. The leading x coefficients stay positive
    ''' unless leadCoeffSign is checked.
    ''' </summary>
    Sub createCoeffs()
        With fPreview
            coeffX1 = randum.Next(1, Convert.ToInt32(.maxXcoeff.Value + 1)) * IIf(.leadCoeffSign.Checked, randomSign(), 1)
            coeffY1 = randum.Next(1, Convert.ToInt32(.maxYcoeff.Value + 1)) * randomSign()
            coeffX2 = randum.Next(1, Convert.ToInt32(.maxXcoeff.Value + 1)) * IIf(.leadCoeffSign.Checked, randomSign(), 1)
            coeffY2 = randum.Next(1, Convert.ToInt32(.maxYcoeff.Value + 1)) * randomSign()
        End With
    End Sub

    Private Function randomSign() As Integer
        randomSign = IIf(randum.Next(2) = 0, 1, -1)
    End Function

End Module

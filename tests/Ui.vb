<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Opens the program's windows and answers its dialogs the way a user does.
''' </summary>
Module Ui

    ''' <summary>
    ''' A new main window, as the program opens it, with a new header window behind it.
    ''' </summary>
    Function openWindow() As fPreview
        ' No questions yet, as at the program's start.
        pmQuesType.totalQuestions = 0
        pmQuesType.questRepeat.Clear()
        With Global.systemOfEquations.My.MyProject.Forms
            .fPreview = Nothing
            .fHeader = Nothing
            .fLargePreview = Nothing
            .fPreview.Show()
            Return .fPreview
        End With
    End Function

    Function header() As fHeader
        Return Global.systemOfEquations.My.MyProject.Forms.fHeader
    End Function

    Function largePreview() As fLargePreview
        Return Global.systemOfEquations.My.MyProject.Forms.fLargePreview
    End Function

    ''' <summary>
    ''' Checks the question kinds with these counts, in a window with only the first equation
    ''' form, and generates.
    ''' </summary>
    Function generate(ByVal window As fPreview, ByVal unique As Integer, ByVal none As Integer, ByVal infinity As Integer) As fPreview
        With window
            .uniqueSolution.Checked = unique > 0
            If unique > 0 Then .quesType1.Value = unique
            .noSolution.Checked = none > 0
            If none > 0 Then .quesType2.Value = none
            .infinity.Checked = infinity > 0
            If infinity > 0 Then .quesType3.Value = infinity
            .generateForms.PerformClick()
        End With
        Return window
    End Function

    ''' <summary>
    ''' Answers the next dialog: types entry into its editable box, if it has one, and presses
    ''' its default button.
    ''' </summary>
    Sub answerDialog(ByVal entry As String)
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   Dim dialog As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(form) form.Modal)
                                   If dialog Is Nothing Then Return
                                   timer.Stop()
                                   For Each box In dialog.Controls.OfType(Of ComboBox)().Where(Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList)
                                       box.Text = entry
                                   Next
                                   dialog.AcceptButton.PerformClick()
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>
    ''' The words of a text in order, whatever the spacing, lines and pages between them.
    ''' </summary>
    Function words(ByVal text As String) As String
        Return String.Join(" ", text.Split(New Char() {" "c, vbLf, vbCr, vbFormFeed}, StringSplitOptions.RemoveEmptyEntries))
    End Function

    ''' <summary>
    ''' a, b and c of an equation printed as "ax + by = c".
    ''' </summary>
    Function coefficients(ByVal equation As String) As Integer()
        Dim parts = Text.RegularExpressions.Regex.Match(equation.Replace(" ", ""), "^(-?\d*)[a-z]([+-]\d*)[a-z]=(-?\d+)$")
        Assert.True(parts.Success, equation)
        Return New Integer() {coefficient(parts.Groups(1).Value), coefficient(parts.Groups(2).Value), CInt(parts.Groups(3).Value)}
    End Function

    Private Function coefficient(ByVal written As String) As Integer
        If written = "" Or written = "+" Then Return 1
        If written = "-" Then Return -1
        Return CInt(written)
    End Function

    ''' <summary>
    ''' The point in an answer "(x, y) = (p, q)", with p and q whole numbers or fractions.
    ''' </summary>
    Function point(ByVal answer As String) As Double()
        Dim values = answer.Substring(answer.LastIndexOf("(") + 1).TrimEnd(")"c).Split(","c)
        Return values.Select(Function(value) value.Split("/"c).Select(Function(part) CDbl(part)).Aggregate(Function(numerator, denominator) numerator / denominator)).ToArray()
    End Function

End Module

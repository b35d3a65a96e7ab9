Imports System.Reflection

''' <summary>The key rules of mdlInputValidation, as the forms put them on their boxes.</summary>
Public Class InputValidationTests

    ''' <summary>
    ''' Gives a fresh box holding the text the rule, then raises KeyPress through the protected
    ''' OnKeyPress as typing would; a key counts as refused when a handler sets Handled, so False
    ''' means the key reaches the text.
    ''' </summary>
    Private Shared Function Refused(ByVal type As ValidationType, ByVal text As String, ByVal key As Char) As Boolean
        Dim box As New TextBox With {.Text = text}
        AssignValidation(box, type)
        Dim e As New KeyPressEventArgs(key)
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {e})
        Return e.Handled
    End Function

    <Fact>
    Public Sub DecimalTakesDigitsAndOneDecimalSeparator()
        ' Read from the current culture, so the test holds whether the machine writes decimals
        ' with a dot or a comma.
        Dim sep As Char = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator(0)
        Assert.False(Refused(ValidationType.Only_Decimal, "12", "5"c))
        Assert.False(Refused(ValidationType.Only_Decimal, "12", sep))
        ' With "12" and a separator already in the text, a second separator is refused.
        Assert.True(Refused(ValidationType.Only_Decimal, "12" & sep & "5", sep))
        Assert.True(Refused(ValidationType.Only_Decimal, "12", "a"c))
        ' Backspace passes, so a wrong digit can still be deleted.
        Assert.False(Refused(ValidationType.Only_Decimal, "12", ControlChars.Back))
    End Sub

    <Fact>
    Public Sub CharactersTakeLettersOnly()
        Assert.False(Refused(ValidationType.Only_Characters, "", "B"c))
        Assert.True(Refused(ValidationType.Only_Characters, "", "1"c))
    End Sub

    <Fact>
    Public Sub CoaTakesDigitsAndDots()
        Assert.False(Refused(ValidationType.Only_COA, "111", "."c))
        Assert.False(Refused(ValidationType.Only_COA, "111.", "4"c))
        Assert.True(Refused(ValidationType.Only_COA, "111", "-"c))
    End Sub

    <Fact>
    Public Sub NumbersTakeDigitsOnly()
        Assert.False(Refused(ValidationType.Only_Numbers, "3", "0"c))
        Assert.True(Refused(ValidationType.Only_Numbers, "3", "."c))
    End Sub
End Class

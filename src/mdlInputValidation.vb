''' <summary>
''' Restricts what can be typed into a TextBox. Control keys (backspace, copy, paste) always pass.
''' </summary>
Module mdlInputValidation

    Public Enum ValidationType
        ''' <summary>Digits, the group separator and one decimal separator (amounts, quantities).</summary>
        Only_Decimal
        ''' <summary>Letters only (department codes).</summary>
        Only_Characters
        ''' <summary>Digits and dots: account codes in the form 999.999.999.</summary>
        Only_COA
        ''' <summary>Digits only (a number of days).</summary>
        Only_Numbers
    End Enum

    Public Sub AssignValidation(ByVal ctl As TextBox, ByVal type As ValidationType)
        AddHandler ctl.KeyPress, Sub(sender As Object, e As KeyPressEventArgs) ValidateKeyPress(ctl, type, e)
    End Sub

    Private Sub ValidateKeyPress(ByVal box As TextBox, ByVal type As ValidationType, ByVal e As KeyPressEventArgs)
        If Char.IsControl(e.KeyChar) Then Return
        Dim numbers As Globalization.NumberFormatInfo = Globalization.CultureInfo.CurrentCulture.NumberFormat
        Select Case type
            Case ValidationType.Only_Decimal
                If e.KeyChar.ToString = numbers.NumberDecimalSeparator Then
                    e.Handled = box.Text.Remove(box.SelectionStart, box.SelectionLength).Contains(numbers.NumberDecimalSeparator)
                Else
                    e.Handled = Not (Char.IsDigit(e.KeyChar) OrElse e.KeyChar.ToString = numbers.NumberGroupSeparator)
                End If
            Case ValidationType.Only_Characters
                e.Handled = Not Char.IsLetter(e.KeyChar)
            Case ValidationType.Only_COA
                e.Handled = Not (Char.IsDigit(e.KeyChar) OrElse e.KeyChar = "."c)
            Case ValidationType.Only_Numbers
                e.Handled = Not Char.IsDigit(e.KeyChar)
        End Select
    End Sub
End Module

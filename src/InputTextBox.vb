''' <summary>
''' A dialog that collects up to five text values from the user. The caller sets how many boxes are
''' active (SetInputBox), the prompt text (SetPertanyaan), the field labels (SetDefaultLabel) and
''' any starting text (SetDefaultTextBox). Save checks that each enabled box is filled, copies the
''' trimmed text into the public strValue fields, sets bolPick and closes the form. Cancel closes
''' the form without changing those fields, so the caller checks bolPick after the form closes to
''' tell which button was used.
''' </summary>
Public Class InputTextBox

    ''' <summary>
    ''' strValue1 to strValue5 hold the trimmed text of TextBox1 to TextBox5. They are written only
    ''' when Save passes validation, so after Cancel they keep whatever they held before.
    ''' </summary>
    Public strValue1 As String = ""
    Public strValue2 As String = ""
    Public strValue3 As String = ""
    Public strValue4 As String = ""
    Public strValue5 As String = ""

    ''' <summary>
    ''' True only after Save has copied the values. Load resets it to False, so a value left over
    ''' from an earlier showing of the form does not carry over.
    ''' </summary>
    Public bolPick As Boolean = False


    Private Sub InputTextBox_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        bolPick = False
    End Sub


    ''' <summary>
    ''' Enables the first N boxes and disables the rest; for example, 3 enables TextBox1 to TextBox3
    ''' and disables TextBox4 and TextBox5. A value outside 1 to 5 matches no case and leaves every
    ''' Enabled state as it was.
    ''' </summary>
    Public Sub SetInputBox(parJumlahTextBox As Integer)

        Select Case parJumlahTextBox
            Case 1
                TextBox1.Enabled = True
                TextBox2.Enabled = False
                TextBox3.Enabled = False
                TextBox4.Enabled = False
                TextBox5.Enabled = False
            Case 2
                TextBox1.Enabled = True
                TextBox2.Enabled = True
                TextBox3.Enabled = False
                TextBox4.Enabled = False
                TextBox5.Enabled = False
            Case 3
                TextBox1.Enabled = True
                TextBox2.Enabled = True
                TextBox3.Enabled = True
                TextBox4.Enabled = False
                TextBox5.Enabled = False
            Case 4
                TextBox1.Enabled = True
                TextBox2.Enabled = True
                TextBox3.Enabled = True
                TextBox4.Enabled = True
                TextBox5.Enabled = False
            Case 5
                TextBox1.Enabled = True
                TextBox2.Enabled = True
                TextBox3.Enabled = True
                TextBox4.Enabled = True
                TextBox5.Enabled = True

        End Select
    End Sub

    Public Sub SetPertanyaan(partxt1 As String)
        lblPertanyaan.Text = partxt1
    End Sub


    ''' <summary>
    ''' Any label not passed is set to "" by the optional defaults, so text from an earlier call
    ''' does not remain.
    ''' </summary>
    Public Sub SetDefaultLabel(partxt1 As String, Optional partxt2 As String = "",
                               Optional partxt3 As String = "", Optional partxt4 As String = "",
                               Optional partxt5 As String = "")
        lbl1.Text = partxt1
        lbl2.Text = partxt2
        lbl3.Text = partxt3
        lbl4.Text = partxt4
        lbl5.Text = partxt5
    End Sub

    Public Sub SetDefaultTextBox(partxt1 As String, Optional partxt2 As String = "",
                               Optional partxt3 As String = "", Optional partxt4 As String = "",
                               Optional partxt5 As String = "")
        TextBox1.Text = partxt1
        TextBox2.Text = partxt2
        TextBox3.Text = partxt3
        TextBox4.Text = partxt4
        TextBox5.Text = partxt5
    End Sub

    ''' <summary>
    ''' Checks the enabled boxes in order from 1 to 5 and stops at the first one that is blank after
    ''' trimming. It shows that box's label text in the message and leaves the form open so the user
    ''' can fill it in.
    ''' </summary>
    Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If TextBox1.Enabled = True And Trim(TextBox1.Text) = "" Then
            MessageBox.Show(lbl1.Text + "harus diisi!", "Failed Save",
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If TextBox2.Enabled = True And Trim(TextBox2.Text) = "" Then
            MessageBox.Show(lbl2.Text + "harus diisi!", "Failed Save",
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If TextBox3.Enabled = True And Trim(TextBox3.Text) = "" Then
            MessageBox.Show(lbl3.Text + "harus diisi!", "Failed Save",
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If TextBox4.Enabled = True And Trim(TextBox4.Text) = "" Then
            MessageBox.Show(lbl4.Text + "harus diisi!", "Failed Save",
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If TextBox5.Enabled = True And Trim(TextBox5.Text) = "" Then
            MessageBox.Show(lbl5.Text + "harus diisi!", "Failed Save",
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' Disabled boxes are not validated, but their trimmed text is still copied, so those
        ' fields may receive an empty string or whatever default text the box held.
        strValue1 = Trim(TextBox1.Text)
        strValue2 = Trim(TextBox2.Text)
        strValue3 = Trim(TextBox3.Text)
        strValue4 = Trim(TextBox4.Text)
        strValue5 = Trim(TextBox5.Text)
        bolPick = True

        Me.Close()

    End Sub

    ''' <summary>
    ''' Closes without assigning any values, so bolPick stays False.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()

    End Sub
End Class

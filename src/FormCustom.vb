''' <summary>
''' Lets the user edit up to four text boxes, each picked by a radio button, by typing letters and
''' inserting symbol text taken from labels. The sharp, flat and natural buttons copy a label's text
''' to the clipboard and paste it over the character at the caret of the chosen box, and the clear
''' button empties that box. Key filters on four text boxes let through only A to G plus a few
''' editing and arrow keys. The radio buttons are the only shared state: each button handler tests
''' them in order 1 to 4, acts on the first checked one, and does nothing to any box when none is
''' checked.
''' </summary>
Public Class FormCustom
    Private Sub BtnClear_Click(sender As Object, e As EventArgs) Handles BtnClear.Click
        ' Any runtime error in this handler jumps to xErr, which shows a message box and ends the
        ' handler without retrying.
        On Error GoTo xErr
        ' Because of the nested Else chain, only the first checked button, tested from 1 to 4,
        ' chooses the box; with none checked, nothing is cleared.
        If CustomRadioButton1.Checked = True Then
            TextBox1SharpFlat.Text = ""
        Else
            If CustomRadioButton2.Checked = True Then
                TextBox2SharpFlat.Text = ""
            Else
                If CustomRadioButton3.Checked = True Then
                    TextBox3SharpFlat.Text = ""
                Else
                    If CustomRadioButton4.Checked = True Then
                        TextBox4SharpFlat.Text = ""
                    End If
                End If
            End If
        End If
        Exit Sub
xErr:
        MsgBox("error in Button Clear", MsgBoxStyle.Critical, Nothing)
    End Sub
    Private Sub BtnFlat_Click(sender As Object, e As EventArgs) Handles BtnFlat.Click
        On Error GoTo xErr
        ' x holds the caret index as a Single, so CInt converts it back to an integer when the
        ' caret is restored.
        Dim x As Single = 0
        ' The label text replaces whatever the clipboard held, and Paste below reads it from
        ' there, so this must run first. If the label is empty, SetText raises an error, the xErr
        ' message shows, and no box is changed.
        Clipboard.SetText(LblFlat.Text)
        If CustomRadioButton1.Checked = True Then

            ' For example, if the box holds "CDE" with the caret at 1, SelectionLength 1 selects
            ' "D", Paste replaces it with the label text, and the caret moves to 2, just past a
            ' one-character symbol. At the end of the text the selection is empty, so the symbol
            ' is appended instead of overwriting a character.
            x = TextBox1SharpFlat.SelectionStart
            TextBox1SharpFlat.SelectionLength = 1
            TextBox1SharpFlat.Paste()
            ' DeselectAll and then setting SelectionStart leave an empty selection at x + 1, so
            ' the next typed key is inserted rather than replacing selected text.
            TextBox1SharpFlat.DeselectAll()
            TextBox1SharpFlat.SelectionStart = CInt(x + 1)

        Else
            ' Boxes 2 to 4 repeat the same overwrite-and-advance steps as box 1.
            If CustomRadioButton2.Checked = True Then
                x = TextBox2SharpFlat.SelectionStart
                TextBox2SharpFlat.SelectionLength = 1
                TextBox2SharpFlat.Paste()
                TextBox2SharpFlat.DeselectAll()
                TextBox2SharpFlat.SelectionStart = CInt(x + 1)
            Else
                If CustomRadioButton3.Checked = True Then
                    x = TextBox3SharpFlat.SelectionStart
                    TextBox3SharpFlat.SelectionLength = 1
                    TextBox3SharpFlat.Paste()
                    TextBox3SharpFlat.DeselectAll()
                    TextBox3SharpFlat.SelectionStart = CInt(x + 1)
                Else
                    If CustomRadioButton4.Checked = True Then
                        x = TextBox4SharpFlat.SelectionStart
                        TextBox4SharpFlat.SelectionLength = 1
                        TextBox4SharpFlat.Paste()
                        TextBox4SharpFlat.DeselectAll()
                        TextBox4SharpFlat.SelectionStart = CInt(x + 1)
                    End If
                End If
            End If
        End If
        Exit Sub
xErr:
        MsgBox("error in Button Flat", MsgBoxStyle.Critical, Nothing)
    End Sub
    Private Sub BtnNatural_Click(sender As Object, e As EventArgs) Handles BtnNatural.Click
        On Error GoTo xErr
        Dim x As Single = 0
        ' These are the same clipboard-and-paste steps as the flat button, but the inserted text
        ' comes from LblSpace.
        Clipboard.SetText(LblSpace.Text)
        If CustomRadioButton1.Checked = True Then
            x = TextBox1SharpFlat.SelectionStart
            TextBox1SharpFlat.SelectionLength = 1
            TextBox1SharpFlat.Paste()
            TextBox1SharpFlat.DeselectAll()
            TextBox1SharpFlat.SelectionStart = CInt(x + 1)
        Else
            If CustomRadioButton2.Checked = True Then
                x = TextBox2SharpFlat.SelectionStart
                TextBox2SharpFlat.SelectionLength = 1
                TextBox2SharpFlat.Paste()
                TextBox2SharpFlat.DeselectAll()
                TextBox2SharpFlat.SelectionStart = CInt(x + 1)
            Else
                If CustomRadioButton3.Checked = True Then
                    x = TextBox3SharpFlat.SelectionStart
                    TextBox3SharpFlat.SelectionLength = 1
                    TextBox3SharpFlat.Paste()
                    TextBox3SharpFlat.DeselectAll()
                    TextBox3SharpFlat.SelectionStart = CInt(x + 1)
                Else
                    If CustomRadioButton4.Checked = True Then
                        x = TextBox4SharpFlat.SelectionStart
                        TextBox4SharpFlat.SelectionLength = 1
                        TextBox4SharpFlat.Paste()
                        TextBox4SharpFlat.DeselectAll()
                        TextBox4SharpFlat.SelectionStart = CInt(x + 1)
                    End If
                End If
            End If
        End If
        Exit Sub
xErr:
        MsgBox("error in Button Natural", MsgBoxStyle.Critical, Nothing)
    End Sub
    Private Sub BtnSharp_Click(sender As Object, e As EventArgs) Handles BtnSharp.Click
        On Error GoTo xErr
        Dim x As Single = 0
        ' These are the same steps again, using LblSharp's text.
        Clipboard.SetText(LblSharp.Text)
        If CustomRadioButton1.Checked = True Then
            x = TextBox1SharpFlat.SelectionStart
            TextBox1SharpFlat.SelectionLength = 1
            TextBox1SharpFlat.Paste()
            TextBox1SharpFlat.DeselectAll()
            TextBox1SharpFlat.SelectionStart = CInt(x + 1)
        Else
            If CustomRadioButton2.Checked = True Then
                x = TextBox2SharpFlat.SelectionStart
                TextBox2SharpFlat.SelectionLength = 1
                TextBox2SharpFlat.Paste()
                TextBox2SharpFlat.DeselectAll()
                TextBox2SharpFlat.SelectionStart = CInt(x + 1)
            Else
                If CustomRadioButton3.Checked = True Then
                    x = TextBox3SharpFlat.SelectionStart
                    TextBox3SharpFlat.SelectionLength = 1
                    TextBox3SharpFlat.Paste()
                    TextBox3SharpFlat.DeselectAll()
                    TextBox3SharpFlat.SelectionStart = CInt(x + 1)
                Else
                    If CustomRadioButton4.Checked = True Then
                        x = TextBox4SharpFlat.SelectionStart
                        TextBox4SharpFlat.SelectionLength = 1
                        TextBox4SharpFlat.Paste()
                        TextBox4SharpFlat.DeselectAll()
                        TextBox4SharpFlat.SelectionStart = CInt(x + 1)
                    End If
                End If
            End If
        End If
        Exit Sub
xErr:
        MsgBox("error in Button Sharp", MsgBoxStyle.Critical, Nothing)
    End Sub
    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        On Error GoTo xErr
        ' C walks the key codes of A to G; Ok turns True on any match and stays False otherwise.
        Dim C As Integer = 0
        Dim Ok As Boolean = False

        ' Codes 65 to 71 are the A to G keys; the key code must equal one of them. Shift is not
        ' checked, so lower and upper case letters share a code and both pass.
        For C = Asc("A") To Asc("G") ' check A to G
            If e.KeyCode = C Then Ok = True
        Next


        ' Backspace, Delete and the Left and Right arrows are also let through so the text can be
        ' edited and the caret moved. Every other key, including digits, space, Home and End, is
        ' blocked.
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Then Ok = True
        If Not Ok Then
            ' SuppressKeyPress stops the key from reaching the text box, so no character is added.
            ' Allowed keys are left untouched and handled normally.
            e.SuppressKeyPress = True
            Exit Sub
        End If
        Exit Sub
xErr:
        ' On an error the key is only reported, not suppressed, so it reaches the box as usual.
        MsgBox("error in Custom 1 Text Box", MsgBoxStyle.Critical, Nothing)
    End Sub
    ''' <summary>
    ''' This is the same filter as TextBox1_KeyDown: A to G, Backspace, Delete, Left and Right pass,
    ''' and all other keys are suppressed.
    ''' </summary>
    Private Sub TextBox2_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox2.KeyDown
        On Error GoTo xErr
        Dim C As Integer = 0
        Dim Ok As Boolean = False

        For C = Asc("A") To Asc("G") ' check A to G
            If e.KeyCode = C Then Ok = True
        Next


        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Then Ok = True
        If Not Ok Then
            e.SuppressKeyPress = True
            Exit Sub
        End If
        Exit Sub
xErr:
        MsgBox("error in Custom 2 Text Box", MsgBoxStyle.Critical, Nothing)
    End Sub
    ''' <summary>
    ''' This is the same A to G plus editing-key filter, applied to TextBox3.
    ''' </summary>
    Private Sub TextBox3_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox3.KeyDown
        On Error GoTo xErr
        Dim C As Integer = 0
        Dim Ok As Boolean = False

        For C = Asc("A") To Asc("G") ' check A to G
            If e.KeyCode = C Then Ok = True
        Next


        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Then Ok = True
        If Not Ok Then
            e.SuppressKeyPress = True
            Exit Sub
        End If
        Exit Sub
xErr:
        MsgBox("error in Custom 3 Text Box", MsgBoxStyle.Critical, Nothing)
    End Sub
    ''' <summary>
    ''' This is the same A to G plus editing-key filter, applied to TextBox4.
    ''' </summary>
    Private Sub TextBox4_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox4.KeyDown
        On Error GoTo xErr
        Dim C As Integer = 0
        Dim Ok As Boolean = False

        For C = Asc("A") To Asc("G") ' check A to G
            If e.KeyCode = C Then Ok = True
        Next


        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Then Ok = True
        If Not Ok Then
            e.SuppressKeyPress = True
            Exit Sub
        End If
        Exit Sub
xErr:
        MsgBox("error in Custom 4 Text Box", MsgBoxStyle.Critical, Nothing)
    End Sub
End Class

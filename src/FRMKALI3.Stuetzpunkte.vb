' Checks a chain of up to fifteen numeric entry boxes, ST1 to ST15. Each box is compared with the
' box before it (ST1 with ST0), and the absolute difference of each neighbouring pair goes into
' the matching K box. Every handler runs the same steps: reject text longer than four characters,
' reject text that is not numeric or contains a comma, then either show the next box and its label
' and recompute the difference, or hide them when the box is empty. Warning message and caption
' texts come from MDIRAMS.Bez. Each box with text shows only the next box and label, so the user
' opens the chain by filling the boxes in order.
Option Strict Off
Option Explicit On

Partial Public Class FRMKALI3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when ST1, the first box compared with ST0, changes; K1 gets |ST1 − ST0| whenever ST1
    ''' holds accepted text. Setting ST1.Text to "" in either check below changes the text, so
    ''' TextChanged fires again and re-enters this handler with empty text before the outer call
    ''' goes on.
    ''' </summary>
    Private Sub ST1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ST1.TextChanged
        ' The limit is four characters: "1234" and "12.5" pass, "12345" gets message 47 and the
        ' box is emptied.
        If Len(ST1.Text) > 4 Then
            Dim message As String = MDIRAMS.Bez(47)
            Dim caption As String = MDIRAMS.Bez(134)
            Dim buttons As MessageBoxButtons = MessageBoxButtons.OK
            Dim icon As MessageBoxIcon = MessageBoxIcon.Warning
            ' The message box is modal, so the box is cleared only after the user closes the
            ' warning.
            MessageBox.Show(message, caption, buttons, icon)
            ST1.Text = ""
        End If
        ' VB treats Nothing as an empty string in this comparison, so ST1.Text <> Nothing is a
        ' non-empty test, and a box emptied by the length check skips this second warning.
        ' Otherwise the text must pass IsNumeric and contain no comma: "1,5" is refused even where
        ' the current culture would let IsNumeric accept the comma, while "1.5" and "-3" pass.
        If (IsNumeric(ST1.Text) And InStr(ST1.Text, ",") = 0) = False And ST1.Text <> Nothing Then
            Dim message As String = MDIRAMS.Bez(46)
            Dim caption As String = MDIRAMS.Bez(134)
            Dim buttons As MessageBoxButtons = MessageBoxButtons.OK
            Dim icon As MessageBoxIcon = MessageBoxIcon.Warning
            MessageBox.Show(message, caption, buttons, icon)
            ST1.Text = ""
        End If
        ' For strings, > "" is true for any non-empty text, so this branch runs only for accepted
        ' input. After a rejection the text is "" and the Else branch hides ST2 and L2.
        If ST1.Text > "" Then
            ST2.Visible = True
            L2.Visible = True
            ' Val reads the number with a period as the decimal separator and returns 0 for empty
            ' text, so an empty ST0 makes K1 equal ST1. Example: ST0 "120" and ST1 "150" take this
            ' branch and give K1 = 30; ST0 "150" and ST1 "120" take the Else branch and also give
            ' 30.
            If Val(ST1.Text) > Val(ST0.Text) Then
                ' Option Strict Off lets the Double difference go into the Text property with an
                ' implicit conversion, which formats it with the current culture's number
                ' settings.
                K1.Text = Val(ST1.Text) - Val(ST0.Text)
                K1.Visible = True
            Else
                K1.Text = Val(ST0.Text) - Val(ST1.Text)
                K1.Visible = True
            End If
        Else
            ' Runs for an empty ST1. Only ST2 and L2 are hidden here: K1 keeps its last text and
            ' visibility, and ST2 keeps its text.
            ST2.Visible = False
            L2.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same steps one position down: ST2 is compared with ST1 and the result goes into K2. K2 is
    ''' computed only here, so a later edit to ST1 updates K1 but leaves K2 unchanged until ST2
    ''' changes again.
    ''' </summary>
    Private Sub ST2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ST2.TextChanged
        If Len(ST2.Text) > 4 Then
            Dim message As String = MDIRAMS.Bez(47)
            Dim caption As String = MDIRAMS.Bez(134)
            Dim buttons As MessageBoxButtons = MessageBoxButtons.OK
            Dim icon As MessageBoxIcon = MessageBoxIcon.Warning
            MessageBox.Show(message, caption, buttons, icon)
            ST2.Text = ""
        End If

        ' Refuses entries such as "abc" or "3,2" with message 46. The cleared box re-enters the
        ' handler with empty text, and that inner call only hides ST3 and L3.
        If (IsNumeric(ST2.Text) And InStr(ST2.Text, ",") = 0) = False And ST2.Text <> Nothing Then
            Dim message As String = MDIRAMS.Bez(46)
            Dim caption As String = MDIRAMS.Bez(134)
            Dim buttons As MessageBoxButtons = MessageBoxButtons.OK
            Dim icon As MessageBoxIcon = MessageBoxIcon.Warning
            MessageBox.Show(message, caption, buttons, icon)
            ST2.Text = ""
        End If
        If ST2.Text > "" Then
            ST3.Visible = True
            L3.Visible = True
            ' Example: ST1 "80" and ST2 "65.5" take the Else branch, giving K2 = 80 − 65.5 = 14.5.
            If Val(ST2.Text) > Val(ST1.Text) Then
                K2.Text = Val(ST2.Text) - Val(ST1.Text)
                K2.Visible = True
            Else
                K2.Text = Val(ST1.Text) - Val(ST2.Text)
                K2.Visible = True
            End If
        Else
            ST3.Visible = False
            L3.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' ST3 is compared with ST2 and the result goes into K3; text in ST3 shows ST4 and L4.
    ''' </summary>
    Private Sub ST3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ST3.TextChanged
        If Len(ST3.Text) > 4 Then
            Dim message As String = MDIRAMS.Bez(47)
            Dim caption As String = MDIRAMS.Bez(134)
            Dim buttons As MessageBoxButtons = MessageBoxButtons.OK
            Dim icon As MessageBoxIcon = MessageBoxIcon.Warning
            MessageBox.Show(message, caption, buttons, icon)
            ST3.Text = ""
        End If
        ' Text emptied by the length check reaches this test as "", which fails the non-empty
        ' part, so only one warning appears for any one entry.
        If (IsNumeric(ST3.Text) And InStr(ST3.Text, ",") = 0) = False And ST3.Text <> Nothing Then
            Dim message As String = MDIRAMS.Bez(46)
            Dim caption As String = MDIRAMS.Bez(134)
            Dim buttons As MessageBoxButtons = MessageBoxButtons.OK
            Dim icon As MessageBoxIcon = MessageBoxIcon.Warning
            MessageBox.Show(message, caption, buttons, icon)
            ST3.Text = ""
        End If
        If ST3.Text > "" Then
            ST4.Visible = True
            L4.Visible = True
            ' Equal values fall to the Else branch and give 0: ST2 "40" and ST3 "40" show K3 = 0.
            If Val(ST3.Text) > Val(ST2.Text) Then
                K3.Text = Val(ST3.Text) - Val(ST2.Text)
                K3.Visible = True
            Else
                K3.Text = Val(ST2.Text) - Val(ST3.Text)
                K3.Visible = True
            End If
        Else
            ST4.Visible = False
            L4.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' ST4 is compared with ST3 and the result goes into K4; accepted text in ST4 shows ST5 and L5.
    ''' </summary>
    Private Sub ST4_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ST4.TextChanged
        If Len(ST4.Text) > 4 Then
            Dim message As String = MDIRAMS.Bez(47)
            Dim caption As String = MDIRAMS.Bez(134)
            Dim buttons As MessageBoxButtons = MessageBoxButtons.OK
            Dim icon As MessageBoxIcon = MessageBoxIcon.Warning
            MessageBox.Show(message, caption, buttons, icon)
            ST4.Text = ""
        End If
        ' Both checks clear the box instead of trimming it, so the user must type the whole value
        ' again after a warning.
        If (IsNumeric(ST4.Text) And InStr(ST4.Text, ",") = 0) = False And ST4.Text <> Nothing Then
            Dim message As String = MDIRAMS.Bez(46)
            Dim caption As String = MDIRAMS.Bez(134)
            Dim buttons As MessageBoxButtons = MessageBoxButtons.OK
            Dim icon As MessageBoxIcon = MessageBoxIcon.Warning
            MessageBox.Show(message, caption, buttons, icon)
            ST4.Text = ""
        End If
        If ST4.Text > "" Then
            ST5.Visible = True
            L5.Visible = True
            ' Negative values pass both checks: ST3 "-10" and ST4 "5" give 5 > −10, so K4 = 15.
            If Val(ST4.Text) > Val(ST3.Text) Then
                K4.Text = Val(ST4.Text) - Val(ST3.Text)
                K4.Visible = True
            Else
                K4.Text = Val(ST3.Text) - Val(ST4.Text)
                K4.Visible = True
            End If
        Else
            ST5.Visible = False
            L5.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' ST5 is compared with ST4 and the result goes into K5; text in ST5 shows ST6 and L6.
    ''' </summary>
    Private Sub ST5_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles ST5.TextChanged
        If Len(ST5.Text) > 4 Then
            Dim message As String = MDIRAMS.Bez(47)
            Dim caption As String = MDIRAMS.Bez(134)
            Dim buttons As MessageBoxButtons = MessageBoxButtons.OK
            Dim icon As MessageBoxIcon = MessageBoxIcon.Warning
            MessageBox.Show(message, caption, buttons, icon)
            ST5.Text = ""
        End If
        ' A value such as "7.25" passes both the four-character limit and this test, and Val reads
        ' it as 7.25 below.
        If (IsNumeric(ST5.Text) And InStr(ST5.Text, ",") = 0) = False And ST5.Text <> Nothing Then
            Dim message As String = MDIRAMS.Bez(46)
            Dim caption As String = MDIRAMS.Bez(134)
            Dim buttons As MessageBoxButtons = MessageBoxButtons.OK
            Dim icon As MessageBoxIcon = MessageBoxIcon.Warning
            MessageBox.Show(message, caption, buttons, icon)
            ST5.Text = ""
        End If
        If ST5.Text > "" Then
            ST6.Visible = True
            L6.Visible = True
            ' Example: ST4 "3" and ST5 "7.25" give K5 = 4.25.
            If Val(ST5.Text) > Val(ST4.Text) Then
                K5.Text = Val(ST5.Text) - Val(ST4.Text)
                K5.Visible = True
            Else
                K5.Text = Val(ST4.Text) - Val(ST5.Text)
                K5.Visible = True
            End If
        Else
            ST6.Visible = False
            L6.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' ST6 is compared with ST5 and the result goes into K6. The statements joined by colons below
    ''' run in the same order as the separate lines in the earlier handlers.
    ''' </summary>
    Private Sub ST6_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles ST6.TextChanged
        If Len(ST6.Text) > 4 Then
            Dim message As String = MDIRAMS.Bez(47)
            Dim caption As String = MDIRAMS.Bez(134)
            Dim buttons As MessageBoxButtons = MessageBoxButtons.OK
            Dim icon As MessageBoxIcon = MessageBoxIcon.Warning
            MessageBox.Show(message, caption, buttons, icon)
            ST6.Text = ""
        End If
        If (IsNumeric(ST6.Text) And InStr(ST6.Text, ",") = 0) = False And ST6.Text <> Nothing Then
            Dim message As String = MDIRAMS.Bez(46)
            Dim caption As String = MDIRAMS.Bez(134)
            Dim buttons As MessageBoxButtons = MessageBoxButtons.OK
            Dim icon As MessageBoxIcon = MessageBoxIcon.Warning
            MessageBox.Show(message, caption, buttons, icon)
            ST6.Text = ""
        End If
        If ST6.Text > "" Then
            ST7.Visible = True : L7.Visible = True
            ' Both branches make K6 visible, so K6 shows as soon as ST6 holds accepted text, even
            ' if ST5 is empty and Val returns 0 for it.
            If Val(ST6.Text) > Val(ST5.Text) Then
                K6.Text = Val(ST6.Text) - Val(ST5.Text) : K6.Visible = True
            Else
                K6.Text = Val(ST5.Text) - Val(ST6.Text) : K6.Visible = True
            End If
        Else
            ST7.Visible = False : L7.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' ST7 is compared with ST6 and the result goes into K7; text in ST7 shows ST8 and L8.
    ''' </summary>
    Private Sub ST7_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles ST7.TextChanged
        If Len(ST7.Text) > 4 Then
            Dim message As String = MDIRAMS.Bez(47)
            Dim caption As String = MDIRAMS.Bez(134)
            Dim buttons As MessageBoxButtons = MessageBoxButtons.OK
            Dim icon As MessageBoxIcon = MessageBoxIcon.Warning
            MessageBox.Show(message, caption, buttons, icon)
            ST7.Text = ""
        End If
        If (IsNumeric(ST7.Text) And InStr(ST7.Text, ",") = 0) = False And ST7.Text <> Nothing Then
            Dim message As String = MDIRAMS.Bez(46)
            Dim caption As String = MDIRAMS.Bez(134)
            Dim buttons As MessageBoxButtons = MessageBoxButtons.OK
            Dim icon As MessageBoxIcon = MessageBoxIcon.Warning
            MessageBox.Show(message, caption, buttons, icon)
            ST7.Text = ""
        End If
        If ST7.Text > "" Then
            ST8.Visible = True : L8.Visible = True
            If Val(ST7.Text) > Val(ST6.Text) Then
                K7.Text = Val(ST7.Text) - Val(ST6.Text) : K7.Visible = True
            Else
                K7.Text = Val(ST6.Text) - Val(ST7.Text) : K7.Visible = True
            End If
        Else
            ' Emptying ST7 hides ST8 and L8 but does not clear ST8, so its old value appears again
            ' when ST7 is filled once more.
            ST8.Visible = False : L8.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' ST8 is compared with ST7 and the result goes into K8; text in ST8 shows ST9 and L9.
    ''' </summary>
    Private Sub ST8_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles ST8.TextChanged
        If Len(ST8.Text) > 4 Then
            Dim message As String = MDIRAMS.Bez(47)
            Dim caption As String = MDIRAMS.Bez(134)
            Dim buttons As MessageBoxButtons = MessageBoxButtons.OK
            Dim icon As MessageBoxIcon = MessageBoxIcon.Warning
            MessageBox.Show(message, caption, buttons, icon)
            ST8.Text = ""
        End If
        If (IsNumeric(ST8.Text) And InStr(ST8.Text, ",") = 0) = False And ST8.Text <> Nothing Then
            Dim message As String = MDIRAMS.Bez(46)
            Dim caption As String = MDIRAMS.Bez(134)
            Dim buttons As MessageBoxButtons = MessageBoxButtons.OK
            Dim icon As MessageBoxIcon = MessageBoxIcon.Warning
            MessageBox.Show(message, caption, buttons, icon)
            ST8.Text = ""
        End If
        If ST8.Text > "" Then
            ST9.Visible = True : L9.Visible = True
            ' Example: ST7 "0.75" and ST8 "1.5" give 1.5 > 0.75, so K8 = 0.75.
            If Val(ST8.Text) > Val(ST7.Text) Then
                K8.Text = Val(ST8.Text) - Val(ST7.Text) : K8.Visible = True
            Else
                K8.Text = Val(ST7.Text) - Val(ST8.Text) : K8.Visible = True
            End If
        Else
            ST9.Visible = False : L9.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' ST9 is compared with ST8 and the result goes into K9; text in ST9 shows ST10 and L10.
    ''' </summary>
    Private Sub ST9_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles ST9.TextChanged
        If Len(ST9.Text) > 4 Then
            Dim message As String = MDIRAMS.Bez(47)
            Dim caption As String = MDIRAMS.Bez(134)
            Dim buttons As MessageBoxButtons = MessageBoxButtons.OK
            Dim icon As MessageBoxIcon = MessageBoxIcon.Warning
            MessageBox.Show(message, caption, buttons, icon)
            ST9.Text = ""
        End If
        If (IsNumeric(ST9.Text) And InStr(ST9.Text, ",") = 0) = False And ST9.Text <> Nothing Then
            Dim message As String = MDIRAMS.Bez(46)
            Dim caption As String = MDIRAMS.Bez(134)
            Dim buttons As MessageBoxButtons = MessageBoxButtons.OK
            Dim icon As MessageBoxIcon = MessageBoxIcon.Warning
            MessageBox.Show(message, caption, buttons, icon)
            ST9.Text = ""
        End If
        If ST9.Text > "" Then
            ST10.Visible = True : L10.Visible = True
            ' Example: ST8 "500" and ST9 "499" take the first branch? No, 499 is not greater than
            ' 500, so the Else branch gives K9 = 1.
            If Val(ST9.Text) > Val(ST8.Text) Then
                K9.Text = Val(ST9.Text) - Val(ST8.Text) : K9.Visible = True
            Else
                K9.Text = Val(ST8.Text) - Val(ST9.Text) : K9.Visible = True
            End If
        Else
            ST10.Visible = False : L10.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' ST10 is compared with ST9 and the result goes into K10; text in ST10 shows ST11 and L11.
    ''' </summary>
    Private Sub ST10_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ST10.TextChanged
        If Len(ST10.Text) > 4 Then
            Dim message As String = MDIRAMS.Bez(47)
            Dim caption As String = MDIRAMS.Bez(134)
            Dim buttons As MessageBoxButtons = MessageBoxButtons.OK
            Dim icon As MessageBoxIcon = MessageBoxIcon.Warning
            MessageBox.Show(message, caption, buttons, icon)
            ST10.Text = ""
        End If
        If (IsNumeric(ST10.Text) And InStr(ST10.Text, ",") = 0) = False And ST10.Text <> Nothing Then
            Dim message As String = MDIRAMS.Bez(46)
            Dim caption As String = MDIRAMS.Bez(134)
            Dim buttons As MessageBoxButtons = MessageBoxButtons.OK
            Dim icon As MessageBoxIcon = MessageBoxIcon.Warning
            MessageBox.Show(message, caption, buttons, icon)
            ST10.Text = ""
        End If
        If ST10.Text > "" Then
            ST11.Visible = True : L11.Visible = True
            ' Only the direct neighbour ST9 is read, so K10 depends on nothing earlier in the
            ' chain.
            If Val(ST10.Text) > Val(ST9.Text) Then
                K10.Text = Val(ST10.Text) - Val(ST9.Text) : K10.Visible = True
            Else
                K10.Text = Val(ST9.Text) - Val(ST10.Text) : K10.Visible = True
            End If
        Else
            ST11.Visible = False : L11.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' ST11 is compared with ST10 and the result goes into K11; text in ST11 shows ST12 and L12.
    ''' </summary>
    Private Sub ST11_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles ST11.TextChanged
        If Len(ST11.Text) > 4 Then
            Dim message As String = MDIRAMS.Bez(47)
            Dim caption As String = MDIRAMS.Bez(134)
            Dim buttons As MessageBoxButtons = MessageBoxButtons.OK
            Dim icon As MessageBoxIcon = MessageBoxIcon.Warning
            MessageBox.Show(message, caption, buttons, icon)
            ST11.Text = ""
        End If
        If (IsNumeric(ST11.Text) And InStr(ST11.Text, ",") = 0) = False And ST11.Text <> Nothing Then
            Dim message As String = MDIRAMS.Bez(46)
            Dim caption As String = MDIRAMS.Bez(134)
            Dim buttons As MessageBoxButtons = MessageBoxButtons.OK
            Dim icon As MessageBoxIcon = MessageBoxIcon.Warning
            MessageBox.Show(message, caption, buttons, icon)
            ST11.Text = ""
        End If
        If ST11.Text > "" Then
            ST12.Visible = True : L12.Visible = True
            If Val(ST11.Text) > Val(ST10.Text) Then
                K11.Text = Val(ST11.Text) - Val(ST10.Text) : K11.Visible = True
            Else
                K11.Text = Val(ST10.Text) - Val(ST11.Text) : K11.Visible = True
            End If
        Else
            ST12.Visible = False : L12.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' ST12 is compared with ST11 and the result goes into K12; text in ST12 shows ST13 and L13.
    ''' </summary>
    Private Sub ST12_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles ST12.TextChanged
        If Len(ST12.Text) > 4 Then
            Dim message As String = MDIRAMS.Bez(47)
            Dim caption As String = MDIRAMS.Bez(134)
            Dim buttons As MessageBoxButtons = MessageBoxButtons.OK
            Dim icon As MessageBoxIcon = MessageBoxIcon.Warning
            MessageBox.Show(message, caption, buttons, icon)
            ST12.Text = ""
        End If
        If (IsNumeric(ST12.Text) And InStr(ST12.Text, ",") = 0) = False And ST12.Text <> Nothing Then
            Dim message As String = MDIRAMS.Bez(46)
            Dim caption As String = MDIRAMS.Bez(134)
            Dim buttons As MessageBoxButtons = MessageBoxButtons.OK
            Dim icon As MessageBoxIcon = MessageBoxIcon.Warning
            MessageBox.Show(message, caption, buttons, icon)
            ST12.Text = ""
        End If
        If ST12.Text > "" Then
            ST13.Visible = True : L13.Visible = True
            If Val(ST12.Text) > Val(ST11.Text) Then
                K12.Text = Val(ST12.Text) - Val(ST11.Text) : K12.Visible = True
            Else
                K12.Text = Val(ST11.Text) - Val(ST12.Text) : K12.Visible = True
            End If
        Else
            ST13.Visible = False : L13.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' ST13 is compared with ST12 and the result goes into K13; text in ST13 shows ST14 and L14.
    ''' </summary>
    Private Sub ST13_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles ST13.TextChanged
        If Len(ST13.Text) > 4 Then
            Dim message As String = MDIRAMS.Bez(47)
            Dim caption As String = MDIRAMS.Bez(134)
            Dim buttons As MessageBoxButtons = MessageBoxButtons.OK
            Dim icon As MessageBoxIcon = MessageBoxIcon.Warning
            MessageBox.Show(message, caption, buttons, icon)
            ST13.Text = ""
        End If
        If (IsNumeric(ST13.Text) And InStr(ST13.Text, ",") = 0) = False And ST13.Text <> Nothing Then
            Dim message As String = MDIRAMS.Bez(46)
            Dim caption As String = MDIRAMS.Bez(134)
            Dim buttons As MessageBoxButtons = MessageBoxButtons.OK
            Dim icon As MessageBoxIcon = MessageBoxIcon.Warning
            MessageBox.Show(message, caption, buttons, icon)
            ST13.Text = ""
        End If
        If ST13.Text > "" Then
            ST14.Visible = True : L14.Visible = True
            If Val(ST13.Text) > Val(ST12.Text) Then
                K13.Text = Val(ST13.Text) - Val(ST12.Text) : K13.Visible = True
            Else
                K13.Text = Val(ST12.Text) - Val(ST13.Text) : K13.Visible = True
            End If
        Else
            ST14.Visible = False : L14.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' ST14 is compared with ST13 and the result goes into K14; text in ST14 shows ST15 and L15.
    ''' </summary>
    Private Sub ST14_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ST14.TextChanged
        If Len(ST14.Text) > 4 Then
            Dim message As String = MDIRAMS.Bez(47)
            Dim caption As String = MDIRAMS.Bez(134)
            Dim buttons As MessageBoxButtons = MessageBoxButtons.OK
            Dim icon As MessageBoxIcon = MessageBoxIcon.Warning
            MessageBox.Show(message, caption, buttons, icon)
            ST14.Text = ""
        End If
        If (IsNumeric(ST14.Text) And InStr(ST14.Text, ",") = 0) = False And ST14.Text <> Nothing Then
            Dim message As String = MDIRAMS.Bez(46)
            Dim caption As String = MDIRAMS.Bez(134)
            Dim buttons As MessageBoxButtons = MessageBoxButtons.OK
            Dim icon As MessageBoxIcon = MessageBoxIcon.Warning
            MessageBox.Show(message, caption, buttons, icon)
            ST14.Text = ""
        End If
        If ST14.Text > "" Then
            ST15.Visible = True : L15.Visible = True
            If Val(ST14.Text) > Val(ST13.Text) Then
                K14.Text = Val(ST14.Text) - Val(ST13.Text) : K14.Visible = True
            Else
                K14.Text = Val(ST13.Text) - Val(ST14.Text) : K14.Visible = True
            End If
        Else
            ST15.Visible = False : L15.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' ST15, the last box handled here, is compared with ST14 and the result goes into K15.
    ''' Accepted text in ST15 shows ST16 and L16.
    ''' </summary>
    Private Sub ST15_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles ST15.TextChanged
        If Len(ST15.Text) > 4 Then
            Dim message As String = MDIRAMS.Bez(47)
            Dim caption As String = MDIRAMS.Bez(134)
            Dim buttons As MessageBoxButtons = MessageBoxButtons.OK
            Dim icon As MessageBoxIcon = MessageBoxIcon.Warning
            MessageBox.Show(message, caption, buttons, icon)
            ST15.Text = ""
        End If
        If (IsNumeric(ST15.Text) And InStr(ST15.Text, ",") = 0) = False And ST15.Text <> Nothing Then
            Dim message As String = MDIRAMS.Bez(46)
            Dim caption As String = MDIRAMS.Bez(134)
            Dim buttons As MessageBoxButtons = MessageBoxButtons.OK
            Dim icon As MessageBoxIcon = MessageBoxIcon.Warning
            MessageBox.Show(message, caption, buttons, icon)
            ST15.Text = ""
        End If
        If ST15.Text > "" Then
            ST16.Visible = True : L16.Visible = True
            ' Example: ST14 "12" and ST15 "20" give K15 = 8; swapping the two values gives 8
            ' through the Else branch.
            If Val(ST15.Text) > Val(ST14.Text) Then
                K15.Text = Val(ST15.Text) - Val(ST14.Text) : K15.Visible = True
            Else
                K15.Text = Val(ST14.Text) - Val(ST15.Text) : K15.Visible = True
            End If
        Else
            ST16.Visible = False : L16.Visible = False
        End If
    End Sub

End Class

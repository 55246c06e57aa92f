' Splits the range between a start and an end value into evenly spaced points and manages a chain
' of reading boxes. Entering the end value fills STP0 to STP16. Each reading box ST0, ST1, …
' checks its text and reveals the next box once filled. Each reading handler writes the absolute
' gap to the previous reading into its K label. Picking a parameter resets the readings to a
' single visible box, except when the first reading is 400 or more or the parameter is BEZ(49).
' The end value and the parameter are copied to RAMSBASIC and FRMKALIkor2 on every change.
Partial Class FRMKALI2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every keystroke in the end box. The warnings here only inform: unlike the reading
    ''' boxes, the text is not cleared, so the copying and point calculation below still run with
    ''' whatever was typed.
    ''' </summary>
    Private Sub TXTEnde_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXTEnde.TextChanged
        ' Comparing with "" or vbNullString is true for any non-empty text, so an empty box raises
        ' no warning. A comma counts as invalid even where IsNumeric accepts it, because Val stops
        ' reading at the comma ("1,5" gives 1).
        If TXTEnde.Text > "" Or TXTEnde.Text > vbNullString Then
            If Not (IsNumeric(TXTEnde.Text) And InStr(TXTEnde.Text, ",") = 0) Then
                MessageBox.Show(MDIRAMS.BEZ(46), MDIRAMS.BEZ(134), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
        ' Counts characters, not digits, so "12.5" passes while "100.5", with five characters,
        ' shows the length warning.
        If TXTEnde.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.BEZ(47), MDIRAMS.BEZ(134), MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If


        ' The unit label and box appear only while an end value is present and disappear again
        ' when the box is emptied.
        If TXTEnde.Text > "" Then
            LBLunit.Visible = True
            TXTunit.Visible = True
        Else
            LBLunit.Visible = False
            TXTunit.Visible = False

        End If
        ' The raw text is copied to the other forms on each change, including empty or invalid
        ' text.
        RAMSBASIC.MBE2.Text = TXTEnde.Text
        FRMKALIkor2.TXTEnde.Text = TXTEnde.Text


        ' STPn = start + n × (end − start) / 16, giving 17 points with STP0 at the start and STP16
        ' at the end. Example: start 100, end 500 gives a step of 25, so STP1 = 125, STP8 = 300
        ' and STP16 = 500. Val reads only leading digits and turns empty text into 0, so an empty
        ' start box makes the range begin at 0.
        STP0.Text = (Val(TXTEnde.Text) - Val(TXTAnfang.Text)) / 16 * 0 + Val(TXTAnfang.Text)
        STP1.Text = (Val(TXTEnde.Text) - Val(TXTAnfang.Text)) / 16 * 1 + Val(TXTAnfang.Text)
        STP2.Text = (Val(TXTEnde.Text) - Val(TXTAnfang.Text)) / 16 * 2 + Val(TXTAnfang.Text)
        STP3.Text = (Val(TXTEnde.Text) - Val(TXTAnfang.Text)) / 16 * 3 + Val(TXTAnfang.Text)
        STP4.Text = (Val(TXTEnde.Text) - Val(TXTAnfang.Text)) / 16 * 4 + Val(TXTAnfang.Text)
        STP5.Text = (Val(TXTEnde.Text) - Val(TXTAnfang.Text)) / 16 * 5 + Val(TXTAnfang.Text)
        STP6.Text = (Val(TXTEnde.Text) - Val(TXTAnfang.Text)) / 16 * 6 + Val(TXTAnfang.Text)
        STP7.Text = (Val(TXTEnde.Text) - Val(TXTAnfang.Text)) / 16 * 7 + Val(TXTAnfang.Text)
        STP8.Text = (Val(TXTEnde.Text) - Val(TXTAnfang.Text)) / 16 * 8 + Val(TXTAnfang.Text)
        STP9.Text = (Val(TXTEnde.Text) - Val(TXTAnfang.Text)) / 16 * 9 + Val(TXTAnfang.Text)
        STP10.Text = (Val(TXTEnde.Text) - Val(TXTAnfang.Text)) / 16 * 10 + Val(TXTAnfang.Text)
        STP11.Text = (Val(TXTEnde.Text) - Val(TXTAnfang.Text)) / 16 * 11 + Val(TXTAnfang.Text)
        STP12.Text = (Val(TXTEnde.Text) - Val(TXTAnfang.Text)) / 16 * 12 + Val(TXTAnfang.Text)
        STP13.Text = (Val(TXTEnde.Text) - Val(TXTAnfang.Text)) / 16 * 13 + Val(TXTAnfang.Text)
        STP14.Text = (Val(TXTEnde.Text) - Val(TXTAnfang.Text)) / 16 * 14 + Val(TXTAnfang.Text)
        STP15.Text = (Val(TXTEnde.Text) - Val(TXTAnfang.Text)) / 16 * 15 + Val(TXTAnfang.Text)
        STP16.Text = (Val(TXTEnde.Text) - Val(TXTAnfang.Text)) / 16 * 16 + Val(TXTAnfang.Text)

    End Sub

    ''' <summary>
    ''' Readings are reset only when the first reading is below 400 and the chosen parameter is not
    ''' BEZ(49). Example: ST0 "450" gives Val 450, so the form stays as it is. ST0 "399", or an
    ''' empty ST0 (Val 0), with another parameter clears every reading.
    ''' </summary>
    Private Sub CBparameter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBparameter.SelectedIndexChanged

        ' The empty branch leaves the readings and Pb untouched, but the parameter is still copied
        ' to the other forms at the end.
        If Val(ST0.Text) >= 400 Then
        ElseIf CBparameter.Text <> MDIRAMS.BEZ(49) Then
            ' Clearing ST0 to ST9 raises their TextChanged handlers, which hide the following box
            ' for empty text. The explicit hiding below then fixes the final state, whatever those
            ' handlers did.
            Pb.Visible = True
            ST0.Text = ""
            ST1.Text = ""
            ST2.Text = ""
            ST3.Text = ""
            ST4.Text = ""
            ST5.Text = ""
            ST6.Text = ""
            ST7.Text = ""
            ST8.Text = ""
            ST9.Text = ""
            ST10.Text = ""
            ST11.Text = ""
            ST12.Text = ""
            ST13.Text = ""
            ST14.Text = ""
            ST15.Text = ""
            ST16.Text = ""

            ' Only the first label and box stay shown, so entry restarts at ST0. The K gap labels
            ' are hidden, but they keep their old text until new readings overwrite it.
            L0.Visible = True
            ST0.Visible = True
            L1.Visible = False
            L2.Visible = False
            L3.Visible = False
            L4.Visible = False
            L5.Visible = False
            L6.Visible = False
            L7.Visible = False
            L8.Visible = False
            L9.Visible = False
            L10.Visible = False
            L11.Visible = False
            L12.Visible = False
            L13.Visible = False
            L14.Visible = False
            L15.Visible = False
            L16.Visible = False
            ST1.Visible = False
            ST2.Visible = False
            ST3.Visible = False
            ST4.Visible = False
            ST5.Visible = False
            ST6.Visible = False
            ST7.Visible = False
            ST8.Visible = False
            ST9.Visible = False
            ST10.Visible = False
            ST11.Visible = False
            ST12.Visible = False
            ST13.Visible = False
            ST14.Visible = False
            ST15.Visible = False
            ST16.Visible = False
            K1.Visible = False
            K2.Visible = False
            K3.Visible = False
            K4.Visible = False
            K5.Visible = False
            K6.Visible = False
            K7.Visible = False
            K8.Visible = False
            K9.Visible = False
            K10.Visible = False
            K11.Visible = False
            K12.Visible = False
            K13.Visible = False
            K14.Visible = False
            K15.Visible = False
            K16.Visible = False
        Else
            ' With parameter BEZ(49), the readings are kept and only Pb is hidden.
            Pb.Visible = False
        End If
        ' Copied in every branch, including when the first reading is 400 or more.
        RAMSBASIC.Para2.Text = Me.CBparameter.Text
        FRMKALIkor2.TXTparameter.Text = Me.CBparameter.Text
    End Sub

    Private Sub ST0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ST0.TextChanged
        ' The limit counts characters, so a sign or decimal point uses one of the four. An
        ' over-long or non-numeric value is cleared after the warning, as in the other boxes.
        If ST0.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.BEZ(47), MDIRAMS.BEZ(134), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Assigning the text raises this handler again. The nested run sees an empty box,
            ' passes both checks and hides ST1, and then this run continues with the empty text.
            ' Example: "abcde" shows only the length warning, because the numeric check then sees
            ' an empty box.
            ST0.Text = ""
        End If
        ' IsNumeric follows the current culture but Val always reads a period as the decimal
        ' point, so a comma counts as not numeric here.
        If Not (IsNumeric(ST0.Text) And InStr(ST0.Text, ",") = 0) And Not (ST0.Text = vbNullString) Then
            MessageBox.Show(MDIRAMS.BEZ(46), MDIRAMS.BEZ(134), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ST0.Text = ""
        End If
        ' ST1 is offered only while ST0 holds a value.
        If ST0.Text <> vbNullString Then
            ST1.Visible = True
            L1.Visible = True
        Else
            ST1.Visible = False
            L1.Visible = False
        End If
        ' The gap K1 to the second reading follows a change of the first.
        ST1_TextChanged(sender, e)

        ' STP0 always equals the start value, because the step is multiplied by 0.
        STP0.Text = (Val(TXTEnde.Text) - Val(TXTAnfang.Text)) / 16 * 0 + Val(TXTAnfang.Text)
    End Sub

    ''' <summary>
    ''' Checks the second reading the same way as ST0, then sets K1 = |ST1 − ST0|. Example: ST0
    ''' "120" and ST1 "95" give K1 = 25. Equal values take the Else branch and give 0. With ST0
    ''' empty, Val gives 0, so K1 equals ST1.
    ''' </summary>
    Private Sub ST1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ST1.TextChanged

        If ST1.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.BEZ(47), MDIRAMS.BEZ(134), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ST1.Text = ""
        End If
        If Not (IsNumeric(ST1.Text) And InStr(ST1.Text, ",") = 0) And Not (ST1.Text = vbNullString) Then
            MessageBox.Show(MDIRAMS.BEZ(46), MDIRAMS.BEZ(134), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ST1.Text = ""
        End If
        ' When ST1 is emptied, ST2 and L2 are hidden, but ST2 keeps its text and K1 keeps its last
        ' value and stays visible.
        If ST1.Text > "" Then
            ST2.Visible = True
            L2.Visible = True
            ' Only ST0's handler calls on into the next reading's handler. K2 is refreshed only
            ' from ST2's own handler, so editing ST1 leaves K2 at the gap computed when ST2 last
            ' changed.
            If Val(ST1.Text) > Val(ST0.Text) Then
                K1.Text = Val(ST1.Text) - Val(ST0.Text)
                K1.Visible = True
            Else
                K1.Text = Val(ST0.Text) - Val(ST1.Text)
                K1.Visible = True
            End If
        Else
            ST2.Visible = False

            L2.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Third reading. K2 = |ST2 − ST1|, for example ST1 "8" and ST2 "10.5" give 2.5. Filling ST2
    ''' reveals ST3 and L3.
    ''' </summary>
    Private Sub ST2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ST2.TextChanged
        If ST2.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.BEZ(47), MDIRAMS.BEZ(134), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ST2.Text = ""
        End If
        If Not (IsNumeric(ST2.Text) And InStr(ST2.Text, ",") = 0) And Not (ST2.Text = vbNullString) Then
            MessageBox.Show(MDIRAMS.BEZ(46), MDIRAMS.BEZ(134), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ST2.Text = ""
        End If
        ' Emptying ST2 hides ST3 and L3 but leaves K2 and ST3's text as they were.
        If ST2.Text > "" Then
            ST3.Visible = True
            L3.Visible = True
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
    ''' Fourth reading. It follows the same pattern, comparing against ST2 and revealing ST4 and L4
    ''' once filled.
    ''' </summary>
    Private Sub ST3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ST3.TextChanged
        If ST3.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.BEZ(47), MDIRAMS.BEZ(134), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ST3.Text = ""
        End If
        If Not (IsNumeric(ST3.Text) And InStr(ST3.Text, ",") = 0) And Not (ST3.Text = vbNullString) Then
            MessageBox.Show(MDIRAMS.BEZ(46), MDIRAMS.BEZ(134), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ST3.Text = ""
        End If
        If ST3.Text > "" Then
            ST4.Visible = True
            L4.Visible = True
            ' The larger value is subtracted from so the gap is never negative: ST2 "300" and ST3
            ' "250" give K3 = 50.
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
    ''' Fifth reading. K4 = |ST4 − ST3|. Signed values pass IsNumeric, so ST3 "-5" and ST4 "5" give
    ''' 10.
    ''' </summary>
    Private Sub ST4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ST4.TextChanged

        If ST4.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.BEZ(47), MDIRAMS.BEZ(134), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ST4.Text = ""
        End If
        If Not (IsNumeric(ST4.Text) And InStr(ST4.Text, ",") = 0) And Not (ST4.Text = vbNullString) Then
            MessageBox.Show(MDIRAMS.BEZ(46), MDIRAMS.BEZ(134), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ST4.Text = ""
        End If
        ' Any non-empty text that survived both checks reveals ST5 and L5.
        If ST4.Text > "" Then
            ST5.Visible = True

            L5.Visible = True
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
    ''' Sixth reading. K5 holds the gap to ST4, and filling ST5 reveals ST6 and L6.
    ''' </summary>
    Private Sub ST5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ST5.TextChanged
        If ST5.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.BEZ(47), MDIRAMS.BEZ(134), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ST5.Text = ""
        End If
        ' The numeric check runs after the length check, so text that was already cleared for
        ' length is skipped here because it is empty.
        If Not (IsNumeric(ST5.Text) And InStr(ST5.Text, ",") = 0) And Not (ST5.Text = vbNullString) Then
            MessageBox.Show(MDIRAMS.BEZ(46), MDIRAMS.BEZ(134), MessageBoxButtons.OK, MessageBoxIcon.Warning)

            ST5.Text = ""
        End If
        If ST5.Text > "" Then
            ST6.Visible = True
            L6.Visible = True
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
    ''' Seventh reading. K6 holds the gap to ST5, and filling ST6 reveals ST7 and L7.
    ''' </summary>
    Private Sub ST6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ST6.TextChanged
        If ST6.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.BEZ(47), MDIRAMS.BEZ(134), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ST6.Text = ""
        End If
        If Not (IsNumeric(ST6.Text) And InStr(ST6.Text, ",") = 0) And Not (ST6.Text = vbNullString) Then
            MessageBox.Show(MDIRAMS.BEZ(46), MDIRAMS.BEZ(134), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ST6.Text = ""
        End If
        If ST6.Text > "" Then
            ST7.Visible = True
            L7.Visible = True
            If Val(ST6.Text) > Val(ST5.Text) Then
                K6.Text = Val(ST6.Text) - Val(ST5.Text)
                K6.Visible = True
            Else
                K6.Text = Val(ST5.Text) - Val(ST6.Text)
                K6.Visible = True

            End If
        Else
            ST7.Visible = False
            L7.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Eighth reading. K7 holds the gap to ST6, and filling ST7 reveals ST8 and L8.
    ''' </summary>
    Private Sub ST7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ST7.TextChanged
        If ST7.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.BEZ(47), MDIRAMS.BEZ(134), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ST7.Text = ""
        End If
        If Not (IsNumeric(ST7.Text) And InStr(ST7.Text, ",") = 0) And Not (ST7.Text = vbNullString) Then
            MessageBox.Show(MDIRAMS.BEZ(46), MDIRAMS.BEZ(134), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ST7.Text = ""
        End If
        If ST7.Text > "" Then
            ST8.Visible = True
            L8.Visible = True
            If Val(ST7.Text) > Val(ST6.Text) Then
                K7.Text = Val(ST7.Text) - Val(ST6.Text)
                K7.Visible = True
            Else
                K7.Text = Val(ST6.Text) - Val(ST7.Text)
                K7.Visible = True

            End If
        Else
            ST8.Visible = False
            L8.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Ninth reading. K8 holds the gap to ST7, for example ST7 "0.5" and ST8 "2" give 1.5. Filling
    ''' ST8 reveals ST9 and L9.
    ''' </summary>
    Private Sub ST8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ST8.TextChanged
        If ST8.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.BEZ(47), MDIRAMS.BEZ(134), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ST8.Text = ""
        End If
        If Not (IsNumeric(ST8.Text) And InStr(ST8.Text, ",") = 0) And Not (ST8.Text = vbNullString) Then
            MessageBox.Show(MDIRAMS.BEZ(46), MDIRAMS.BEZ(134), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ST8.Text = ""
        End If
        If ST8.Text > "" Then
            ST9.Visible = True
            L9.Visible = True
            If Val(ST8.Text) > Val(ST7.Text) Then
                K8.Text = Val(ST8.Text) - Val(ST7.Text)
                K8.Visible = True
            Else
                K8.Text = Val(ST7.Text) - Val(ST8.Text)
                K8.Visible = True

            End If
        Else
            ST9.Visible = False
            L9.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Tenth reading. K9 = |ST9 − ST8|, and filling ST9 reveals ST10 and L10.
    ''' </summary>
    Private Sub ST9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ST9.TextChanged
        If ST9.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.BEZ(47), MDIRAMS.BEZ(134), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ST9.Text = ""
        End If
        If Not (IsNumeric(ST9.Text) And InStr(ST9.Text, ",") = 0) And Not (ST9.Text = vbNullString) Then
            MessageBox.Show(MDIRAMS.BEZ(46), MDIRAMS.BEZ(134), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ST9.Text = ""
        End If
        ' Emptying ST9 hides ST10 and L10, but K9 keeps its last gap and stays visible.
        If ST9.Text > "" Then
            ST10.Visible = True
            L10.Visible = True
            If Val(ST9.Text) > Val(ST8.Text) Then
                K9.Text = Val(ST9.Text) - Val(ST8.Text)
                K9.Visible = True
            Else
                K9.Text = Val(ST8.Text) - Val(ST9.Text)
                K9.Visible = True

            End If
        Else
            ST10.Visible = False
            L10.Visible = False
        End If
    End Sub

End Class

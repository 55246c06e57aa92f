' Validates a chain of step entries, ST9 to ST16. Each valid entry reveals the next entry and
' shows its absolute difference from the previous entry in the matching K label. The last entry
' reveals CBok instead. CBschreiben_Click packs the sixteen K differences into a 21-byte frame
' with an XOR check byte and passes it to RAMSBASIC.PLesenSchreiben. The frame also carries a mode
' byte, built from the curve, follow-up and parameter choices, and the ST0 value. It then builds a
' second 21-byte frame from Byte3 to Byte8 plus six bytes each from FRMKALI2 and FRMKALI3, sends
' it the same way, calls S4 and hides the form.
Imports System.Text
Imports System.Math

Partial Public Class FRMkali1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every edit of ST9. Invalid input is wiped by assigning an empty string, which raises
    ''' TextChanged again. That nested run sees empty text and hides ST10 and L10 before this run
    ''' carries on with the empty text.
    ''' </summary>
    Private Sub ST9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ST9.TextChanged

        ' Entries are capped at four characters, and a fifth typed character discards the whole
        ' entry, not just the extra character.
        If ST9.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.Bez(47), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST9.Text = ""
        End If

        ' Rejects anything IsNumeric refuses and any comma, so an entry such as 1,5 is refused.
        ' The Nothing test lets an empty box pass without a message, since VB treats an empty
        ' string as equal to Nothing.
        If Not (IsNumeric(ST9.Text) And InStr(ST9.Text, ",") = 0) And Not ST9.Text = Nothing Then
            MessageBox.Show(MDIRAMS.Bez(46), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST9.Text = ""
        End If

        ' Any non-empty text compares greater than the empty string, so this is a plain not-empty
        ' test.
        If ST9.Text > "" Then

            ST10.Visible = True
            L10.Visible = True

            ' K9 gets the absolute difference to ST8, and Val of an empty ST8 is 0. Example: ST8
            ' 120 and ST9 95 give 25 by the Else branch.
            If Val(ST9.Text) > Val(ST8.Text) Then
                K9.Text = Val(ST9.Text) - Val(ST8.Text)
                K9.Visible = True
            Else
                K9.Text = Val(ST8.Text) - Val(ST9.Text)
                K9.Visible = True

            End If
        Else
            ' Only the next box and label are hidden; K9 and any text already in ST10 are left as
            ' they are.
            ST10.Visible = False
            L10.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Same checks as for ST9, one step further: ST10 is compared with ST9, fills K10 and reveals
    ''' ST11 and L11.
    ''' </summary>
    Private Sub ST10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ST10.TextChanged


        If ST10.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.Bez(47), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST10.Text = ""
        End If

        If Not (IsNumeric(ST10.Text) And InStr(ST10.Text, ",") = 0) And Not ST10.Text = Nothing Then
            MessageBox.Show(MDIRAMS.Bez(46), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST10.Text = ""
        End If

        If ST10.Text > "" Then

            ST11.Visible = True
            L11.Visible = True

            If Val(ST10.Text) > Val(ST9.Text) Then
                K10.Text = Val(ST10.Text) - Val(ST9.Text)
                K10.Visible = True
            Else
                K10.Text = Val(ST9.Text) - Val(ST10.Text)
                K10.Visible = True

            End If
        Else
            ST11.Visible = False
            L11.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same pattern: ST11 against ST10 into K11, revealing ST12 and L12.
    ''' </summary>
    Private Sub ST11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ST11.TextChanged


        If ST11.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.Bez(47), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST11.Text = ""
        End If

        If Not (IsNumeric(ST11.Text) And InStr(ST11.Text, ",") = 0) And Not ST11.Text = Nothing Then
            MessageBox.Show(MDIRAMS.Bez(46), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST11.Text = ""
        End If

        If ST11.Text > "" Then

            ST12.Visible = True
            L12.Visible = True

            If Val(ST11.Text) > Val(ST10.Text) Then
                K11.Text = Val(ST11.Text) - Val(ST10.Text)
                K11.Visible = True
            Else
                K11.Text = Val(ST10.Text) - Val(ST11.Text)
                K11.Visible = True

            End If
        Else
            ST12.Visible = False
            L12.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Same pattern: ST12 against ST11 into K12, revealing ST13 and L13.
    ''' </summary>
    Private Sub ST12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ST12.TextChanged

        If ST12.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.Bez(47), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST12.Text = ""
        End If

        If Not (IsNumeric(ST12.Text) And InStr(ST12.Text, ",") = 0) And Not ST12.Text = Nothing Then
            MessageBox.Show(MDIRAMS.Bez(46), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST12.Text = ""
        End If

        If ST12.Text > "" Then

            ST13.Visible = True
            L13.Visible = True

            If Val(ST12.Text) > Val(ST11.Text) Then
                K12.Text = Val(ST12.Text) - Val(ST11.Text)
                K12.Visible = True
            Else
                K12.Text = Val(ST11.Text) - Val(ST12.Text)
                K12.Visible = True

            End If
        Else
            ST13.Visible = False
            L13.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Same pattern: ST13 against ST12 into K13, revealing ST14 and L14.
    ''' </summary>
    Private Sub ST13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ST13.TextChanged


        If ST13.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.Bez(47), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST13.Text = ""
        End If

        If Not (IsNumeric(ST13.Text) And InStr(ST13.Text, ",") = 0) And Not ST13.Text = Nothing Then
            MessageBox.Show(MDIRAMS.Bez(46), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST13.Text = ""
        End If

        If ST13.Text > "" Then

            ST14.Visible = True
            L14.Visible = True

            If Val(ST13.Text) > Val(ST12.Text) Then
                K13.Text = Val(ST13.Text) - Val(ST12.Text)
                K13.Visible = True
            Else
                K13.Text = Val(ST12.Text) - Val(ST13.Text)
                K13.Visible = True

            End If

        Else
            ST14.Visible = False
            L14.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same pattern: ST14 against ST13 into K14, revealing ST15 and L15.
    ''' </summary>
    Private Sub ST14_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ST14.TextChanged


        If ST14.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.Bez(47), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST14.Text = ""
        End If

        If Not (IsNumeric(ST14.Text) And InStr(ST14.Text, ",") = 0) And Not ST14.Text = Nothing Then
            MessageBox.Show(MDIRAMS.Bez(46), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST14.Text = ""
        End If

        If ST14.Text > "" Then

            ST15.Visible = True
            L15.Visible = True

            If Val(ST14.Text) > Val(ST13.Text) Then
                K14.Text = Val(ST14.Text) - Val(ST13.Text)
                K14.Visible = True
            Else
                K14.Text = Val(ST13.Text) - Val(ST14.Text)
                K14.Visible = True

            End If

        Else
            ST15.Visible = False
            L15.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Same pattern: ST15 against ST14 into K15, revealing ST16 and L16.
    ''' </summary>
    Private Sub ST15_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ST15.TextChanged

        If ST15.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.Bez(47), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST15.Text = ""
        End If

        If Not (IsNumeric(ST15.Text) And InStr(ST15.Text, ",") = 0) And Not ST15.Text = Nothing Then
            MessageBox.Show(MDIRAMS.Bez(46), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST15.Text = ""
        End If

        If ST15.Text > "" Then

            ST16.Visible = True
            L16.Visible = True

            If Val(ST15.Text) > Val(ST14.Text) Then
                K15.Text = Val(ST15.Text) - Val(ST14.Text)
                K15.Visible = True
            Else
                K15.Text = Val(ST14.Text) - Val(ST15.Text)
                K15.Visible = True

            End If

        Else
            ST16.Visible = False
            L16.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Last entry of the chain: it shows CBok instead of revealing another box, while the
    ''' difference to ST15 still goes to K16.
    ''' </summary>
    Private Sub ST16_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ST16.TextChanged

        If ST16.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.Bez(47), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST16.Text = ""
        End If

        If Not (IsNumeric(ST16.Text) And InStr(ST16.Text, ",") = 0) And Not ST16.Text = Nothing Then
            MessageBox.Show(MDIRAMS.Bez(46), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST16.Text = ""
        End If

        If ST16.Text > "" Then

            If Val(ST16.Text) > Val(ST15.Text) Then
                K16.Text = Val(ST16.Text) - Val(ST15.Text)
                K16.Visible = True
            Else
                K16.Text = Val(ST15.Text) - Val(ST16.Text)
                K16.Visible = True

            End If

            ' CBok appears only while ST16 holds a valid number.
            CBok.Visible = True

        Else
            CBok.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Builds and sends two frames in a fixed order, then calls S4 and hides the form.
    ''' </summary>
    Public Sub CBschreiben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBschreiben.Click
        Dim f, i, u As Integer
        Dim CRCLow As Byte
        Dim ff As Decimal
        ' Indices 0 to 20 make 21 bytes: two header bytes, a mode byte, a scaled value, sixteen
        ' data bytes and the XOR check byte.
        Dim strRueck(20) As Byte
        ' Each K difference is converted implicitly from Double to Byte. That conversion rounds to
        ' the nearest integer and raises an OverflowException for values outside 0 to 255.
        strRueck(4) = Val(K1.Text)
        strRueck(5) = Val(K2.Text)
        strRueck(6) = Val(K3.Text)
        strRueck(7) = Val(K4.Text)
        strRueck(8) = Val(K5.Text)
        strRueck(9) = Val(K6.Text)
        strRueck(10) = Val(K7.Text)
        strRueck(11) = Val(K8.Text)
        strRueck(12) = Val(K9.Text)
        strRueck(13) = Val(K10.Text)
        strRueck(14) = Val(K11.Text)
        strRueck(15) = Val(K12.Text)
        strRueck(16) = Val(K13.Text)
        strRueck(17) = Val(K14.Text)
        strRueck(18) = Val(K15.Text)
        strRueck(19) = Val(K16.Text)


        strRueck(0) = 115       's
        strRueck(1) = 49        '1
        ' Base of the mode byte is 96 when the curve text equals Bez(19), otherwise 64; the
        ' follow-up option then adds 16.
        If TXTkurve.Text = MDIRAMS.Bez(19) Then
            strRueck(2) = 96
        Else
            strRueck(2) = 64
        End If

        If RBnachja.Checked Then
            strRueck(2) = strRueck(2) + 16
        End If

        ' Parameter index 0 to 11 adds its own value, 12 adds 14 and 13 adds 15, so codes 12 and
        ' 13 are never produced. Example: base 64, follow-up 16 and index 12 give 94.
        Select Case CBparameter.SelectedIndex
            Case 0
                strRueck(2) = strRueck(2) + 0
            Case 1
                strRueck(2) = strRueck(2) + 1
            Case 2
                strRueck(2) = strRueck(2) + 2
            Case 3
                strRueck(2) = strRueck(2) + 3
            Case 4
                strRueck(2) = strRueck(2) + 4
            Case 5
                strRueck(2) = strRueck(2) + 5
            Case 6
                strRueck(2) = strRueck(2) + 6
            Case 7
                strRueck(2) = strRueck(2) + 7
            Case 8
                strRueck(2) = strRueck(2) + 8
            Case 9
                strRueck(2) = strRueck(2) + 9
            Case 10
                strRueck(2) = strRueck(2) + 10
            Case 11
                strRueck(2) = strRueck(2) + 11
            Case 12
                strRueck(2) = strRueck(2) + 14
            Case 13
                strRueck(2) = strRueck(2) + 15

        End Select

        ' The finished mode byte is kept in the Bytekali1 field for other code of the form.
        Bytekali1 = strRueck(2)

        ' ST0 is sent in units of 8, rounded by the Byte conversion. Example: 1000 gives 125,
        ' while values from 2044 up round past 255 and overflow.
        strRueck(3) = Val(ST0.Text) / 8

        ' XOR of bytes 0 to 19 goes into byte 20, so the XOR of all 21 bytes is zero. Any change
        ' to the frame layout must keep the check over the first 20 bytes.
        CRCLow = 0
        For u = 0 To 19 'CR
            CRCLow = CRCLow Xor strRueck(u)
        Next u
        strRueck(20) = CRCLow

        ' The last argument, 21, matches the frame length.
        RAMSBASIC.PLesenSchreiben(strRueck, 2, 5, 5, 21)

        ' Without the follow-up option, Byte3 to Byte8 are all zeroed and the write button stays
        ' visible; with it, the button is hidden.
        If RBnachja.Checked Then

            CBschreiben.Visible = False

            If RBgk.Checked Then

                ' Limit mode is flag 16 plus a parameter code. Index 0 to 10 maps to 1 to 11, 11
                ' to 13, 12 to 14 and 13 to 15, so code 12 is skipped, unlike in the mode byte
                ' above.
                Byte3 = 16

                Select Case CBvonparameter.SelectedIndex
                    Case 0
                        Byte3 = Byte3 + 1
                    Case 1
                        Byte3 = Byte3 + 2
                    Case 2
                        Byte3 = Byte3 + 3
                    Case 3
                        Byte3 = Byte3 + 4
                    Case 4
                        Byte3 = Byte3 + 5
                    Case 5
                        Byte3 = Byte3 + 6
                    Case 6
                        Byte3 = Byte3 + 7
                    Case 7
                        Byte3 = Byte3 + 8
                    Case 8
                        Byte3 = Byte3 + 9
                    Case 9
                        Byte3 = Byte3 + 10
                    Case 10
                        Byte3 = Byte3 + 11
                    Case 11
                        Byte3 = Byte3 + 13
                    Case 12
                        Byte3 = Byte3 + 14
                    Case 13
                        Byte3 = Byte3 + 15
                End Select

                ' Math.Round rounds halves to the even neighbour. Example: 1004 / 8 = 125.5 gives
                ' 126, but 1012 / 8 = 126.5 also gives 126. Limits from 2044 up give 255.
                ff = Math.Min(Round(Val(TXTgrenzwert.Text) / 8, 0), 255)
                Byte4 = Convert.ToByte(ff)

                ' Undershoot fills Byte5 and Byte6 and zeroes Byte7 and Byte8. The other case
                ' fills Byte7 and Byte8 and zeroes Byte5 and Byte6.
                If RBunterschreiten.Checked Then

                    ' A fixed value is flagged with 32 and sent divided by 8; for example, 400
                    ' gives 50. Otherwise flag 16 plus the takeover parameter code is sent and the
                    ' value byte is 0.
                    If RBFestwert.Checked Then
                        Byte5 = 32
                        Byte6 = Round(Round(Val(TXTfestwert.Text) / 8, 0), 0)
                        Byte7 = 0
                        Byte8 = 0
                    Else
                        Byte5 = 16
                        ' Takeover index 0 to 10 maps to 1 to 11, 11 to 14 and 12 to 15, so codes
                        ' 12 and 13 are skipped.
                        Select Case CBuebernahmeparameter.SelectedIndex
                            Case 0
                                Byte5 = Byte5 + 1
                            Case 1
                                Byte5 = Byte5 + 2
                            Case 2
                                Byte5 = Byte5 + 3
                            Case 3
                                Byte5 = Byte5 + 4
                            Case 4
                                Byte5 = Byte5 + 5
                            Case 5
                                Byte5 = Byte5 + 6
                            Case 6
                                Byte5 = Byte5 + 7
                            Case 7
                                Byte5 = Byte5 + 8
                            Case 8
                                Byte5 = Byte5 + 9
                            Case 9
                                Byte5 = Byte5 + 10
                            Case 10
                                Byte5 = Byte5 + 11
                            Case 11
                                Byte5 = Byte5 + 14
                            Case 12
                                Byte5 = Byte5 + 15
                        End Select
                        Byte6 = 0
                        Byte7 = 0
                        Byte8 = 0
                    End If
                Else
                    ' Same encoding as the undershoot case, but written into Byte7 and Byte8.
                    If RBFestwert.Checked Then
                        Byte7 = 32
                        Byte8 = Round(Round(Val(TXTfestwert.Text) / 8, 0), 0)
                    Else
                        Byte7 = 16
                        Select Case CBuebernahmeparameter.SelectedIndex
                            Case 0
                                Byte7 = Byte7 + 1
                            Case 1
                                Byte7 = Byte7 + 2
                            Case 2
                                Byte7 = Byte7 + 3
                            Case 3
                                Byte7 = Byte7 + 4
                            Case 4
                                Byte7 = Byte7 + 5
                            Case 5
                                Byte7 = Byte7 + 6
                            Case 6
                                Byte7 = Byte7 + 7
                            Case 7
                                Byte7 = Byte7 + 8
                            Case 8
                                Byte7 = Byte7 + 9
                            Case 9
                                Byte7 = Byte7 + 10
                            Case 10
                                Byte7 = Byte7 + 11
                            Case 11
                                Byte7 = Byte7 + 14
                            Case 12
                                Byte7 = Byte7 + 15
                        End Select
                        Byte8 = 0
                        Byte5 = 0
                        Byte6 = 0
                    End If
                    ' These two lines zero Byte5 and Byte6 in both the fixed-value and parameter
                    ' cases of this branch.
                    Byte5 = 0
                    Byte6 = 0
                End If

            Else

                ' Linear mode is flag 32 plus the CBlinpara code, mapped the same way as the
                ' takeover parameter.
                Byte3 = 32

                Select Case CBlinpara.SelectedIndex
                    Case 0
                        Byte3 = Byte3 + 1
                    Case 1
                        Byte3 = Byte3 + 2
                    Case 2
                        Byte3 = Byte3 + 3
                    Case 3
                        Byte3 = Byte3 + 4
                    Case 4
                        Byte3 = Byte3 + 5
                    Case 5
                        Byte3 = Byte3 + 6
                    Case 6
                        Byte3 = Byte3 + 7
                    Case 7
                        Byte3 = Byte3 + 8
                    Case 8
                        Byte3 = Byte3 + 9
                    Case 9
                        Byte3 = Byte3 + 10
                    Case 10
                        Byte3 = Byte3 + 11
                    Case 11
                        Byte3 = Byte3 + 14
                    Case 12
                        Byte3 = Byte3 + 15
                End Select

                ' Int truncates rather than rounds. Example: 100 / 8 = 12.5 gives 12.
                Byte4 = Int(Val(TXTminus.Text) / 8)

                ' The flag is 32 when RBsub is checked, 16 otherwise.
                If RBsub.Checked Then
                    Byte5 = 32
                Else
                    Byte5 = 16
                End If

                ' The integer part of the factor is added onto the 16 or 32 flag. It is kept under
                ' 16, so it does not carry into the flag bits.
                Byte5 = Byte5 + Math.Min(Int(Val(TXTfaktor.Text)), 15)

                ' Val reads only a point as decimal separator, so 1,5 would give 1 and lose the
                ' fraction. The first comma found turns every comma into a point. The length does
                ' not change, so the loop bounds stay valid. Byte5 above is unaffected, because
                ' Val already stopped at the comma after the integer part.
                For f = 0 To TXTfaktor.Text.Length - 1
                    If TXTfaktor.Text.Substring(f, 1) = "," Then
                        Dim sb As New StringBuilder(TXTfaktor.Text)
                        sb.Replace(",", ".")
                        TXTfaktor.Text = sb.ToString()
                    End If
                Next

                ' The fraction is sent in steps of about 1/256. Example: a factor of 1.5 gives 0.5
                ' / 0.0039063 = 128. Fractions from about 0.998 up give 255.
                Byte6 = Math.Min(Round(Round(((Val(TXTfaktor.Text)) - Int(Val(TXTfaktor.Text))) / 0.0039063, 0), 0), 255)

            End If
        Else

            Byte3 = 0
            Byte4 = 0
            Byte5 = 0
            Byte6 = 0
            Byte7 = 0
            Byte8 = 0
            ' The write button is shown again only when no follow-up action is sent.
            CBschreiben.Visible = True
        End If

        ' The same array is reused: indices 0 to 19 are all overwritten here and index 20 is
        ' recomputed, so nothing from the first frame carries over.
        strRueck(0) = 115       's
        strRueck(1) = 55        '7
        strRueck(2) = Byte3
        strRueck(3) = Byte4
        strRueck(4) = Byte5
        strRueck(5) = Byte6
        strRueck(6) = Byte7
        strRueck(7) = Byte8
        ' Bytes 8 to 13 come from FRMKALI2 and 14 to 19 from FRMKALI3, taken as those forms hold
        ' them at this moment.
        strRueck(8) = FRMKALI2.Byte9
        strRueck(9) = FRMKALI2.Byte10
        strRueck(10) = FRMKALI2.Byte11
        strRueck(11) = FRMKALI2.Byte12
        strRueck(12) = FRMKALI2.Byte13
        strRueck(13) = FRMKALI2.Byte14
        strRueck(14) = FRMKALI3.Byte15
        strRueck(15) = FRMKALI3.Byte16
        strRueck(16) = FRMKALI3.Byte17
        strRueck(17) = FRMKALI3.Byte18
        strRueck(18) = FRMKALI3.Byte19
        strRueck(19) = FRMKALI3.Byte20

        ' Same XOR check as in the first frame, so the whole second frame also XORs to zero.
        CRCLow = 0
        For i = 0 To 19 'CR
            CRCLow = CRCLow Xor strRueck(i)
        Next i
        strRueck(20) = CRCLow

        ' This frame is sent after the first one, in this order.
        RAMSBASIC.PLesenSchreiben(strRueck, 2, 5, 5, 21)

        S4()

        ' The form is only hidden, so its controls and Byte fields keep their values for a later
        ' call.
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Closes the view without sending anything; entries stay as they are for the next time the
    ''' form is shown.
    ''' </summary>
    Private Sub CBback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBback.Click

        Me.Hide()

    End Sub

End Class

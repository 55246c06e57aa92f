' Builds two 21-byte command frames from the form's entries and hands each to
' RAMSBASIC.PLesenSchreiben. The first frame carries K1 to K16, a record byte and the first
' reading. The second carries six bytes each from FRMkali1 and FRMKALI2 plus six follow-up bytes
' set here. Each frame starts with "s" and a command character and ends with an XOR checksum over
' its first 20 bytes. The change handlers reveal the inputs step by step, from start to end to
' unit to parameter to first reading, and copy each entry into RAMSBASIC and FRMKALIkor3; Byte15
' to Byte20 are class-level state filled by the click handler just before the second frame is
' built.
Partial Public Class FRMKALI3
    Inherits Form

    ''' <summary>
    ''' Sends both frames in turn, then calls S6 and hides the form. With RBnachja checked, the
    ''' follow-up bytes come from the limit, takeover or linear inputs and the write button is
    ''' hidden. Otherwise all six follow-up bytes are zero and the button stays visible.
    ''' </summary>
    Sub CBschreiben_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBschreiben.Click
        Const AnzahlBytes As Byte = 21

        Dim Bytes(AnzahlBytes - 1) As Byte
        Dim a As Byte
        Dim b As Decimal
        Dim i As Integer
        ' Val returns a Double that is narrowed to Byte here. A fraction rounds with halves to
        ' even, so "12.5" gives 12, and any value below 0 or above 255 raises an overflow error
        ' before anything is sent. A blank box gives 0.
        Bytes(4) = Val(Me.K1.Text)
        Bytes(5) = Val(Me.K2.Text)
        Bytes(6) = Val(Me.K3.Text)
        Bytes(7) = Val(Me.K4.Text)
        Bytes(8) = Val(Me.K5.Text)
        Bytes(9) = Val(Me.K6.Text)
        Bytes(10) = Val(Me.K7.Text)
        Bytes(11) = Val(Me.K8.Text)
        Bytes(12) = Val(Me.K9.Text)
        Bytes(13) = Val(Me.K10.Text)
        Bytes(14) = Val(Me.K11.Text)
        Bytes(15) = Val(Me.K12.Text)
        Bytes(16) = Val(Me.K13.Text)
        Bytes(17) = Val(Me.K14.Text)
        Bytes(18) = Val(Me.K15.Text)
        Bytes(19) = Val(Me.K16.Text)
        Bytes(0) = Asc("s")
        Bytes(1) = 51  'Asc("3")  hex 33
        ' Datensatznummer
        If Me.TXTkurve.Text = MDIRAMS.Bez(19) Then
            Bytes(2) = 96 ' DEZ 64 HEX 40   bei Kurvenupdate hex 60 = dez 96
        Else
            Bytes(2) = 64 ' HEX = 40 dez 
        End If

        If Me.RBnachja.Checked = True Then Bytes(2) = Bytes(2) + 16

        ' The code equals the list index for indices 0 to 11, but index 12 adds 13 and index 13
        ' adds 14, so 12 is never added. For example, no curve update, follow-up on and index 12
        ' give 64 + 16 + 13 = 93. Any other index, including -1 when nothing is selected, adds
        ' nothing.
        Select Case Me.CBparameter.SelectedIndex
            Case 0
                Bytes(2) = Bytes(2) + 0
            Case 1
                Bytes(2) = Bytes(2) + 1
            Case 2
                Bytes(2) = Bytes(2) + 2
            Case 3
                Bytes(2) = Bytes(2) + 3
            Case 4
                Bytes(2) = Bytes(2) + 4
            Case 5
                Bytes(2) = Bytes(2) + 5
            Case 6
                Bytes(2) = Bytes(2) + 6
            Case 7
                Bytes(2) = Bytes(2) + 7
            Case 8
                Bytes(2) = Bytes(2) + 8
            Case 9
                Bytes(2) = Bytes(2) + 9
            Case 10
                Bytes(2) = Bytes(2) + 10
            Case 11
                Bytes(2) = Bytes(2) + 11
            Case 12
                Bytes(2) = Bytes(2) + 13
            Case 13
                Bytes(2) = Bytes(2) + 14
        End Select
        ' Bytekali3 keeps the finished record byte after this method returns. The first reading
        ' that follows is stored in eighths with halves rounded to even, so 100 gives 12.5 and
        ' then 12. Readings of 2044 or more do not fit the byte.
        Bytekali3 = Bytes(2)
        ' 2.Datenbyte K0
        Bytes(3) = Val(Me.ST0.Text) / 8


        ' Prüfsumme berechnen
        a = 0
        ' Byte 20 gets the XOR of bytes 0 to 19, command bytes included, so the XOR of all 21
        ' bytes of an intact frame is 0.
        For i = 0 To 19
            a = a Xor Bytes(i)
        Next
        Bytes(20) = a

        ' The same buffer is reused for the second frame below, where bytes 0 to 20 are all
        ' overwritten, so nothing from this frame carries over.
        RAMSBASIC.PLesenSchreiben(Bytes, 2, 5, 5, AnzahlBytes)

        If Me.RBnachja.Checked = True Then
            ' RBnachnein_CheckedChanged shows the button again, and so does the branch below for
            ' an unchecked RBnachja.
            CBschreiben.Visible = False


            ' Byte15 holds the mode, 16 for a limit rule and 32 for a linear rule, plus a
            ' parameter code in the low bits. Source codes run 1 to 11 for indices 0 to 10 and 13
            ' to 15 for indices 11 to 13, so index 11 gives 16 + 13 = 29.
            If Me.RBgk.Checked Then
                Byte15 = 16
                Select Case Me.CBvonparameter.SelectedIndex
                    Case 0
                        Byte15 = Byte15 + 1
                    Case 1
                        Byte15 = Byte15 + 2
                    Case 2
                        Byte15 = Byte15 + 3
                    Case 3
                        Byte15 = Byte15 + 4
                    Case 4
                        Byte15 = Byte15 + 5
                    Case 5
                        Byte15 = Byte15 + 6
                    Case 6
                        Byte15 = Byte15 + 7
                    Case 7
                        Byte15 = Byte15 + 8
                    Case 8
                        Byte15 = Byte15 + 9
                    Case 9
                        Byte15 = Byte15 + 10
                    Case 10
                        Byte15 = Byte15 + 11
                    Case 11
                        Byte15 = Byte15 + 13
                    Case 12
                        Byte15 = Byte15 + 14
                    Case 13
                        Byte15 = Byte15 + 15
                End Select

                ' Math.Round with 0 digits rounds halves to even, so a limit of 12 gives 1.5 and
                ' becomes 2, and 20 gives 2.5 and also becomes 2. Limits from 2044 upward give 255.
                b = Math.Min(Math.Round(Val(Me.TXTgrenzwert.Text) / 8, 0), 255)
                ' b is already capped at 255, but a negative limit text still gives a value below
                ' the byte range, and Convert.ToByte then raises an overflow error.
                Byte16 = Convert.ToByte(b)
                ' Falling below the limit fills Byte17 and Byte18 and zeroes Byte19 and Byte20;
                ' exceeding it does the reverse. In each pair the first byte is 32 when a fixed
                ' value follows in the second byte. It is 16 plus a parameter code when the second
                ' byte stays 0.
                If RBunterschreiten.Checked = True Then
                    If RBFestwert.Checked = True Then
                        Byte17 = 32
                        ' The fixed value is stored in eighths with halves rounded to even, so 100
                        ' gives 12.5 and then 12, and 140 gives 17.5 and then 18.
                        Byte18 = Math.Round(Val(Me.TXTfestwert.Text) / 8, 0)
                        Byte19 = 0
                        Byte20 = 0
                    Else
                        Byte17 = 16
                        ' An index outside 0 to 12, including 13 or no selection, leaves the byte
                        ' at 16.
                        Select Case Me.CBuebernahmeparameter.SelectedIndex
                            ' In this list indices 11 and 12 add 13 and 14, as on the exceeding
                            ' side below.
                            Case 0
                                Byte17 = Byte17 + 1
                            Case 1
                                Byte17 = Byte17 + 2
                            Case 2
                                Byte17 = Byte17 + 3
                            Case 3
                                Byte17 = Byte17 + 4
                            Case 4
                                Byte17 = Byte17 + 5
                            Case 5
                                Byte17 = Byte17 + 6
                            Case 6
                                Byte17 = Byte17 + 7
                            Case 7
                                Byte17 = Byte17 + 8
                            Case 8
                                Byte17 = Byte17 + 9
                            Case 9
                                Byte17 = Byte17 + 10
                            Case 10
                                Byte17 = Byte17 + 11
                            Case 11
                                Byte17 = Byte17 + 13
                            Case 12
                                Byte17 = Byte17 + 14
                        End Select
                        Byte18 = 0
                        Byte19 = 0
                        Byte20 = 0
                    End If
                Else
                    ' On the exceeding side Byte19 and Byte20 take the same codes: 32 with the
                    ' value in eighths, or 16 plus a takeover parameter code.
                    If RBFestwert.Checked = True Then
                        Byte19 = 32
                        Byte20 = Math.Round(Val(Me.TXTfestwert.Text) / 8, 0)
                    Else
                        Byte19 = 16
                        ' Only indices 0 to 12 add a code here; index 13 or no selection leaves
                        ' Byte19 at 16.
                        Select Case Me.CBuebernahmeparameter.SelectedIndex
                            Case 0
                                Byte19 = Byte19 + 1
                            Case 1
                                Byte19 = Byte19 + 2
                            Case 2
                                Byte19 = Byte19 + 3
                            Case 3
                                Byte19 = Byte19 + 4
                            Case 4
                                Byte19 = Byte19 + 5
                            Case 5
                                Byte19 = Byte19 + 6
                            Case 6
                                Byte19 = Byte19 + 7
                            Case 7
                                Byte19 = Byte19 + 8
                            Case 8
                                Byte19 = Byte19 + 9
                            Case 9
                                Byte19 = Byte19 + 10
                            Case 10
                                Byte19 = Byte19 + 11
                            Case 11
                                Byte19 = Byte19 + 13
                            Case 12
                                Byte19 = Byte19 + 14
                        End Select
                        Byte20 = 0
                        Byte17 = 0
                        Byte18 = 0
                    End If
                    ' After either exceeding case the falling pair ends at 0, so only Byte19 and
                    ' Byte20 carry the rule.
                    Byte17 = 0
                    Byte18 = 0
                End If
            Else
                ' The linear rule uses mode 32 with codes 1 to 11, 13 and 14 for indices 0 to 12.
                ' Index 13 or no selection leaves 32.
                Byte15 = 32
                Select Case Me.CBlinpara.SelectedIndex
                    Case 0
                        Byte15 = Byte15 + 1
                    Case 1
                        Byte15 = Byte15 + 2
                    Case 2
                        Byte15 = Byte15 + 3
                    Case 3
                        Byte15 = Byte15 + 4
                    Case 4
                        Byte15 = Byte15 + 5
                    Case 5
                        Byte15 = Byte15 + 6
                    Case 6
                        Byte15 = Byte15 + 7
                    Case 7
                        Byte15 = Byte15 + 8
                    Case 8
                        Byte15 = Byte15 + 9
                    Case 9
                        Byte15 = Byte15 + 10
                    Case 10
                        Byte15 = Byte15 + 11
                    Case 11
                        Byte15 = Byte15 + 13
                    Case 12
                        Byte15 = Byte15 + 14
                End Select
                ' Val reads empty or non-numeric text as 0. Int truncates, so 20 gives 2.5 and
                ' becomes 2, where the limit above rounds instead.
                Byte16 = Int(Val(Me.TXTminus.Text) / 8)
                ' A factor above 15, such as 20, is still read whole for the fraction below, but
                ' only 15 reaches this byte.
                If Me.RBsub.Checked = True Then Byte17 = 32 Else Byte17 = 16
                ' The integer part of the factor shares this byte with the add/sub flag. It is kept
                ' under 16 so it stays in the low four bits, for example add with 2.5 gives 16 + 2
                ' = 18.
                Byte17 = Byte17 + Math.Min(Int(Val(Me.TXTfaktor.Text)), 15)
                ' Val stops at a comma, so "2,5" would read as 2. Each comma becomes a dot so that
                ' the fraction below reads 0.5. The integer part taken above is the same in either
                ' form, and the text length does not change during the loop.
                For i = 0 To Me.TXTfaktor.Text.Length - 1
                    If Me.TXTfaktor.Text.Substring(i, 1) = "," Then
                        Dim sb As New System.Text.StringBuilder(Me.TXTfaktor.Text)
                        sb.Replace(",", ".")
                        Me.TXTfaktor.Text = sb.ToString()
                    End If
                Next
                ' The fraction is counted in steps of about 1/256. A factor of 2.5 gives 0.5 /
                ' 0.0039063, which rounds to 128. Fractions from about 0.998 upward give 255.
                Byte18 = Math.Min(Math.Round((Val(Me.TXTfaktor.Text) - Int(Val(Me.TXTfaktor.Text))) / 0.0039063, 0), 255)
            End If
        Else
            ' Without follow-up all six bytes are reset, so no values from an earlier follow-up
            ' setup reach the second frame.
            Byte15 = 0
            Byte16 = 0
            Byte17 = 0
            Byte18 = 0
            Byte19 = 0
            Byte20 = 0
            CBschreiben.Visible = True
        End If
        ' Command "7" frame. The bytes from FRMkali1 and FRMKALI2 are whatever those forms hold
        ' when this button is pressed.
        Bytes(0) = Asc("s")
        Bytes(1) = 55  'Asc("7")  hex 37

        Bytes(2) = FRMkali1.Byte3
        Bytes(3) = FRMkali1.Byte4
        Bytes(4) = FRMkali1.Byte5
        Bytes(5) = FRMkali1.Byte6
        Bytes(6) = FRMkali1.Byte7
        Bytes(7) = FRMkali1.Byte8
        Bytes(8) = FRMKALI2.Byte9
        Bytes(9) = FRMKALI2.Byte10
        Bytes(10) = FRMKALI2.Byte11
        Bytes(11) = FRMKALI2.Byte12
        Bytes(12) = FRMKALI2.Byte13
        Bytes(13) = FRMKALI2.Byte14
        Bytes(14) = Byte15
        Bytes(15) = Byte16
        Bytes(16) = Byte17
        Bytes(17) = Byte18
        Bytes(18) = Byte19
        Bytes(19) = Byte20
        ' The checksum is recomputed the same way over the new content.
        a = 0
        For i = 0 To 19
            a = a Xor Bytes(i)
        Next i
        Bytes(20) = a
        RAMSBASIC.PLesenSchreiben(Bytes, 2, 5, 5, AnzahlBytes)
        ' S6 runs only after both frames were handed over. The form is then hidden, not closed, so
        ' its entries remain when it is shown again.
        S6()
        Me.Hide()
    End Sub
    ''' <summary>
    ''' The follow-up "how" panel appears when RBnachja is checked. The write button follows Pbei,
    ''' so it stays hidden until a fixed value or takeover parameter has made Pbei visible. On
    ''' unchecking, only the button changes.
    ''' </summary>
    Private Sub RBnachja_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBnachja.CheckedChanged
        If Me.RBnachja.Checked = True Then Me.Pwie.Visible = True
        If Me.Pbei.Visible = True Then
            CBschreiben.Visible = True
        Else
            CBschreiben.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Choosing a source parameter reveals the takeover panel, the next step of the limit rule.
    ''' </summary>
    Private Sub CBvonparameter_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBvonparameter.SelectedIndexChanged
        Puebernahme.Visible = True
    End Sub
    ''' <summary>
    ''' Runs on both checking and unchecking, so the label and the text box change either way. The
    ''' fixed-value panel appears only while follow-up is on.
    ''' </summary>
    Private Sub RBFestwert_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBFestwert.CheckedChanged
        If Me.RBnachja.Checked = True Then Me.Pfestwert.Visible = True
        LBLfestwert.Text = MDIRAMS.Bez(200)
        Me.TXTfestwert.Visible = True
        Me.CBuebernahmeparameter.Visible = False
    End Sub

    ''' <summary>
    ''' Any change to the fixed value, even clearing it, shows Pbei.
    ''' </summary>
    Private Sub TXTfestwert_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTfestwert.TextChanged
        Me.Pbei.Visible = True
    End Sub

    ''' <summary>
    ''' Runs on both checking and unchecking. Unlike RBFestwert it shows the panel without testing
    ''' RBnachja, and it swaps the text box for the parameter list.
    ''' </summary>
    Private Sub RBparameter_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBparameter.CheckedChanged
        Me.Pfestwert.Visible = True
        LBLfestwert.Text = MDIRAMS.Bez(37)
        Me.TXTfestwert.Visible = False
        Me.CBuebernahmeparameter.Visible = True
    End Sub

    ''' <summary>
    ''' Picking a takeover parameter completes the rule and reveals Pbei.
    ''' </summary>
    Private Sub CBuebernahmeparameter_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBuebernahmeparameter.SelectedIndexChanged
        Me.Pbei.Visible = True
    End Sub

    ''' <summary>
    ''' Order matters here. Clearing TXTfestwert and unchecking RBparameter raise their own
    ''' handlers, which make Pbei and Pfestwert visible. Those panels are therefore hidden only
    ''' after the fields are cleared. Each handler fires only when its value actually changes.
    ''' </summary>
    Private Sub RBnachnein_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBnachnein.CheckedChanged
        If Me.RBnachnein.Checked = True Then
            Me.TXTgrenzwert.Text = vbNullString
            Me.CBvonparameter.Text = vbNullString
            Me.RBFestwert.Checked = False
            Me.RBparameter.Checked = False
            Me.CBuebernahmeparameter.Text = vbNullString
            Me.TXTfestwert.Text = vbNullString
            Me.RBueberschreiten.Checked = False
            Me.RBunterschreiten.Checked = False
            Me.Pgrenzwert.Visible = False
            Me.Puebernahme.Visible = False
            Me.Pfestwert.Visible = False
            Me.Pbei.Visible = False
            CBschreiben.Visible = True

            ' The linear-rule inputs, the mode choice and the "how" panel are reset the same way,
            ' so the next follow-up starts from nothing.
            Me.RBadd.Checked = False
            Me.RBsub.Checked = False
            Me.TXTminus.Text = vbNullString
            Me.TXTfaktor.Text = vbNullString
            Me.CBlinpara.Text = vbNullString
            Me.Plinpara.Visible = False
            Me.Paddsub.Visible = False
            Me.Psub.Visible = False
            Me.Pfaktor.Visible = False
            Me.RBgk.Checked = False
            Me.RBlin.Checked = False
            Me.Pwie.Visible = False

            CBschreiben.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Either direction makes the write button available. The click handler treats anything other
    ''' than RBunterschreiten as exceeding.
    ''' </summary>
    Private Sub RBueberschreiten_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBueberschreiten.CheckedChanged
        If Me.RBueberschreiten.Checked = True Then
            CBschreiben.Visible = True
        End If
    End Sub

    Private Sub RBunterschreiten_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBunterschreiten.CheckedChanged
        If Me.RBunterschreiten.Checked = True Then
            CBschreiben.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Text containing a comma is refused even where IsNumeric would accept it, because Val stops
    ''' at the comma. The message only warns, and the text is kept. The &gt; "" test is true for any
    ''' non-empty text.
    ''' </summary>
    Private Sub TXTAnfang_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTAnfang.TextChanged
        If Me.TXTAnfang.Text > "" Or Me.TXTAnfang.Text > vbNullString Then
            If Not (IsNumeric(Me.TXTAnfang.Text) And InStr(Me.TXTAnfang.Text, ",") = 0) Then
                MessageBox.Show(MDIRAMS.Bez(21), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If
        End If
        If Me.TXTAnfang.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.Bez(47), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        ' A non-empty start reveals the end fields. Clearing it hides them but keeps their text.
        If Me.TXTAnfang.Text > "" Then
            Me.LBLende.Visible = True
            Me.TXTEnde.Visible = True
        Else
            Me.LBLende.Visible = False
            Me.TXTEnde.Visible = False
        End If
        ' Copies are made on every change, including invalid text.
        RAMSBASIC.MBA3.Text = Me.TXTAnfang.Text
        FRMKALIkor3.TXTAnfang.Text = Me.TXTAnfang.Text
        ' The support points follow a change of the start.
        TXTEnde_TextChanged(sender, e)
    End Sub


    ''' <summary>
    ''' A unit longer than 10 characters only raises a warning; the text is kept and still copied. A
    ''' non-empty unit reveals the parameter list.
    ''' </summary>
    Private Sub TXTunit_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTunit.TextChanged
        If Me.TXTunit.Text.Length > 10 Then MessageBox.Show(MDIRAMS.Bez(48), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        If Me.TXTunit.Text > "" Then
            Me.LBLparameter.Visible = True
            Me.CBparameter.Visible = True
        Else
            Me.LBLparameter.Visible = False
            Me.CBparameter.Visible = False
        End If
        RAMSBASIC.Einheit3.Text = Me.TXTunit.Text
        FRMKALIkor3.TXTunit.Text = Me.TXTunit.Text
    End Sub


    ''' <summary>
    ''' The checks work as for the start, with another message. Because TXTAnfang_TextChanged calls
    ''' this handler, an invalid end text is reported again on each change of the start.
    ''' </summary>
    Private Sub TXTEnde_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTEnde.TextChanged
        If Me.TXTEnde.Text > "" Or Me.TXTEnde.Text > vbNullString Then
            If Not (IsNumeric(Me.TXTEnde.Text) And InStr(Me.TXTEnde.Text, ",") = 0) Then
                MessageBox.Show(MDIRAMS.Bez(46), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
        If Me.TXTEnde.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.Bez(47), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        ' A non-empty end reveals the unit fields.
        If Me.TXTEnde.Text > "" Then
            Me.LBLunit.Visible = True
            Me.TXTunit.Visible = True
        Else
            Me.LBLunit.Visible = False
            Me.TXTunit.Visible = False
        End If
        RAMSBASIC.MBE3.Text = Me.TXTEnde.Text
        FRMKALIkor3.TXTEnde.Text = Me.TXTEnde.Text
        ' The 17 support points divide the range evenly: start + (end - start) * k / 16. A range
        ' of 0 to 400 gives 0, 25, ..., 400. Val reads blank or non-numeric text as 0. These
        ' update when TXTEnde or TXTAnfang changes.
        Me.STP0.Text = ((Val(Me.TXTEnde.Text) - Val(Me.TXTAnfang.Text)) / 16 * 0) + Val(Me.TXTAnfang.Text)
        Me.STP1.Text = ((Val(Me.TXTEnde.Text) - Val(Me.TXTAnfang.Text)) / 16 * 1) + Val(Me.TXTAnfang.Text)
        Me.STP2.Text = ((Val(Me.TXTEnde.Text) - Val(Me.TXTAnfang.Text)) / 16 * 2) + Val(Me.TXTAnfang.Text)
        Me.STP3.Text = ((Val(Me.TXTEnde.Text) - Val(Me.TXTAnfang.Text)) / 16 * 3) + Val(Me.TXTAnfang.Text)
        Me.STP4.Text = ((Val(Me.TXTEnde.Text) - Val(Me.TXTAnfang.Text)) / 16 * 4) + Val(Me.TXTAnfang.Text)
        Me.STP5.Text = ((Val(Me.TXTEnde.Text) - Val(Me.TXTAnfang.Text)) / 16 * 5) + Val(Me.TXTAnfang.Text)
        Me.STP6.Text = ((Val(Me.TXTEnde.Text) - Val(Me.TXTAnfang.Text)) / 16 * 6) + Val(Me.TXTAnfang.Text)
        Me.STP7.Text = ((Val(Me.TXTEnde.Text) - Val(Me.TXTAnfang.Text)) / 16 * 7) + Val(Me.TXTAnfang.Text)
        Me.STP8.Text = ((Val(Me.TXTEnde.Text) - Val(Me.TXTAnfang.Text)) / 16 * 8) + Val(Me.TXTAnfang.Text)
        Me.STP9.Text = ((Val(Me.TXTEnde.Text) - Val(Me.TXTAnfang.Text)) / 16 * 9) + Val(Me.TXTAnfang.Text)
        Me.STP10.Text = ((Val(Me.TXTEnde.Text) - Val(Me.TXTAnfang.Text)) / 16 * 10) + Val(Me.TXTAnfang.Text)
        Me.STP11.Text = ((Val(Me.TXTEnde.Text) - Val(Me.TXTAnfang.Text)) / 16 * 11) + Val(Me.TXTAnfang.Text)
        Me.STP12.Text = ((Val(Me.TXTEnde.Text) - Val(Me.TXTAnfang.Text)) / 16 * 12) + Val(Me.TXTAnfang.Text)
        Me.STP13.Text = ((Val(Me.TXTEnde.Text) - Val(Me.TXTAnfang.Text)) / 16 * 13) + Val(Me.TXTAnfang.Text)
        Me.STP14.Text = ((Val(Me.TXTEnde.Text) - Val(Me.TXTAnfang.Text)) / 16 * 14) + Val(Me.TXTAnfang.Text)
        Me.STP15.Text = ((Val(Me.TXTEnde.Text) - Val(Me.TXTAnfang.Text)) / 16 * 15) + Val(Me.TXTAnfang.Text)
        Me.STP16.Text = ((Val(Me.TXTEnde.Text) - Val(Me.TXTAnfang.Text)) / 16 * 16) + Val(Me.TXTAnfang.Text)
    End Sub

    ''' <summary>
    ''' When the first reading is 400 or more, nothing in the branch runs: the readings and boxes
    ''' stay as they are, and only the copies at the end change. Any other text than MDIRAMS.Bez(49)
    ''' restarts entry. All readings are cleared, only L0 and ST0 are shown, and K1 to K16 are
    ''' hidden.
    ''' </summary>
    Private Sub CBparameter_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBparameter.SelectedIndexChanged

        If Val(Me.ST0.Text) >= 400 Then
        ElseIf Not Me.CBparameter.Text = MDIRAMS.Bez(49) Then
            RAMSBASIC.Para3.Text = Me.CBparameter.Text
            Me.Pb.Visible = True
            ' Clearing ST0 raises ST0_TextChanged, which hides ST1 and L1 and runs ST1_TextChanged
            ' before the explicit hiding below.
            Me.ST0.Text = vbNullString
            Me.ST1.Text = vbNullString
            Me.ST2.Text = vbNullString
            Me.ST3.Text = vbNullString
            Me.ST4.Text = vbNullString
            Me.ST5.Text = vbNullString
            Me.ST6.Text = vbNullString
            Me.ST7.Text = vbNullString
            Me.ST8.Text = vbNullString
            Me.ST9.Text = vbNullString
            Me.ST10.Text = vbNullString
            Me.ST11.Text = vbNullString
            Me.ST12.Text = vbNullString
            Me.ST13.Text = vbNullString
            Me.ST14.Text = vbNullString
            Me.ST15.Text = vbNullString
            Me.ST16.Text = vbNullString
            Me.L0.Visible = True
            Me.ST0.Visible = True
            Me.L1.Visible = False
            Me.L2.Visible = False
            Me.L3.Visible = False
            Me.L4.Visible = False
            Me.L5.Visible = False
            Me.L6.Visible = False
            Me.L7.Visible = False
            Me.L8.Visible = False
            Me.L9.Visible = False
            Me.L10.Visible = False
            Me.L11.Visible = False
            Me.L12.Visible = False
            Me.L13.Visible = False
            Me.L14.Visible = False
            Me.L15.Visible = False
            Me.L16.Visible = False
            Me.ST1.Visible = False
            Me.ST2.Visible = False
            Me.ST3.Visible = False
            Me.ST4.Visible = False
            Me.ST5.Visible = False
            Me.ST6.Visible = False
            Me.ST7.Visible = False
            Me.ST8.Visible = False
            Me.ST9.Visible = False
            Me.ST10.Visible = False
            Me.ST11.Visible = False
            Me.ST12.Visible = False
            Me.ST13.Visible = False
            Me.ST14.Visible = False
            Me.ST15.Visible = False
            Me.ST16.Visible = False
            Me.K1.Visible = False
            Me.K2.Visible = False
            Me.K3.Visible = False
            Me.K4.Visible = False
            Me.K5.Visible = False
            Me.K6.Visible = False
            Me.K7.Visible = False
            Me.K8.Visible = False
            Me.K9.Visible = False
            Me.K10.Visible = False
            Me.K11.Visible = False
            Me.K12.Visible = False
            Me.K13.Visible = False
            Me.K14.Visible = False
            Me.K15.Visible = False
            Me.K16.Visible = False
        Else
            ' The Bez(49) text hides Pb and leaves the readings untouched.
            Me.Pb.Visible = False
        End If
        RAMSBASIC.Para3.Text = Me.CBparameter.Text
        FRMKALIkor3.TXTparameter.Text = Me.CBparameter.Text
    End Sub

    Private Sub ST0_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ST0.TextChanged
        ' An over-long or non-numeric first reading is cleared after the message, as in the other
        ' boxes. Clearing hides ST1 and L1 again, and K1 follows a change of the first reading.
        If Me.ST0.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.Bez(47), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Assigning the text re-enters this handler with empty text. That inner call hides ST1
            ' and L1 and recomputes STP0, and then the outer call carries on with the same empty
            ' text.
            Me.ST0.Text = vbNullString
        End If
        ' Empty text passes, so clearing the box raises no message.
        If Not (IsNumeric(Me.ST0.Text) And InStr(Me.ST0.Text, ",") = 0) And Not Me.ST0.Text = vbNullString Then
            MessageBox.Show(MDIRAMS.Bez(46), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.ST0.Text = vbNullString
        End If
        If Not Me.ST0.Text = vbNullString Then
            Me.ST1.Visible = True
            Me.L1.Visible = True
        Else
            Me.ST1.Visible = False
            Me.L1.Visible = False
        End If
        ST1_TextChanged(sender, e)
        ' With k = 0 the expression reduces to the start value, so STP0 equals Val of TXTAnfang.
        Me.STP0.Text = ((Val(Me.TXTEnde.Text) - Val(Me.TXTAnfang.Text)) / 16 * 0) + Val(Me.TXTAnfang.Text)
    End Sub

End Class

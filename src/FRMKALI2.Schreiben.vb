' Collects a series of point entries (ST10 to ST16) and a follow-up mode, then writes two 21-byte
' frames through RAMSBASIC.PLesenSchreiben. Each ST TextChanged handler checks its entry, stores
' the distance to the previous entry in the matching K field and shows the next entry, until the
' last one shows CBok. The linear-mode controls show their panels one after another: CBlinpara,
' TXTminus, TXTfaktor, then RBadd or RBsub, which shows CBschreiben. CBschreiben_Click first sends
' K1..K16 with a control byte, then builds a second frame from FRMkali1.Byte3..Byte8, this form's
' Byte9..Byte14 and FRMKALI3.Byte15..Byte20. Each frame ends with an XOR checksum.
Partial Public Class FRMKALI2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Same pattern as ST11 to ST15: check the entry, take the difference from ST9 into K10, and
    ''' show ST11 and L11 only while this box holds text.
    ''' </summary>
    Private Sub ST10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ST10.TextChanged
        ' Entries are limited to four characters. Setting Text to "" raises TextChanged again, so
        ' the nested call runs with an empty box and hides the next field before this call goes
        ' on.
        If ST10.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.Bez(47), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST10.Text = ""
        End If
        ' An empty box passes: IsNumeric("") is False, but VB compares Nothing to a string as "",
        ' so the last term is False. "12,5" is rejected by the comma test even where IsNumeric
        ' accepts it.
        If Not (IsNumeric(ST10.Text) And InStr(ST10.Text, ",") = 0) And ST10.Text <> Nothing Then
            MessageBox.Show(MDIRAMS.Bez(46), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST10.Text = ""
        End If
        ' String comparison: any non-empty text sorts after "", so this is a plain non-empty test.
        If ST10.Text > "" Then
            ST11.Visible = True
            L11.Visible = True
            ' K10 always gets the distance, not a signed difference. ST9 = 120 and ST10 = 200 give
            ' 80, and so does the reverse. A blank ST9 counts as 0 through Val.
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
    ''' One step further along the chain: compared with ST10, writes K11 and shows ST12 and L12.
    ''' </summary>
    Private Sub ST11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ST11.TextChanged
        If ST11.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.Bez(47), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST11.Text = ""
        End If
        If Not (IsNumeric(ST11.Text) And InStr(ST11.Text, ",") = 0) And ST11.Text <> Nothing Then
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
    ''' Compared with ST11, writes K12 and shows ST13 and L13.
    ''' </summary>
    Private Sub ST12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ST12.TextChanged
        If ST12.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.Bez(47), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST12.Text = ""
        End If
        If Not (IsNumeric(ST12.Text) And InStr(ST12.Text, ",") = 0) And ST12.Text <> Nothing Then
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
    ''' Compared with ST12, writes K13 and shows ST14 and L14.
    ''' </summary>
    Private Sub ST13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ST13.TextChanged
        If ST13.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.Bez(47), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST13.Text = ""
        End If
        If Not (IsNumeric(ST13.Text) And InStr(ST13.Text, ",") = 0) And ST13.Text <> Nothing Then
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
    ''' Compared with ST13, writes K14 and shows ST15 and L15.
    ''' </summary>
    Private Sub ST14_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ST14.TextChanged
        If ST14.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.Bez(47), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST14.Text = ""
        End If
        If Not (IsNumeric(ST14.Text) And InStr(ST14.Text, ",") = 0) And ST14.Text <> Nothing Then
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
    ''' Compared with ST14, writes K15 and shows ST16 and L16.
    ''' </summary>
    Private Sub ST15_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ST15.TextChanged
        If ST15.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.Bez(47), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST15.Text = ""
        End If
        If Not (IsNumeric(ST15.Text) And InStr(ST15.Text, ",") = 0) And ST15.Text <> Nothing Then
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
    ''' Last entry of the chain. It writes K16 against ST15 and shows CBok instead of a further
    ''' field, so CBok stays hidden while ST16 is empty.
    ''' </summary>
    Private Sub ST16_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ST16.TextChanged
        If ST16.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.Bez(47), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST16.Text = ""
        End If
        If Not (IsNumeric(ST16.Text) And InStr(ST16.Text, ",") = 0) And ST16.Text <> Nothing Then
            MessageBox.Show(MDIRAMS.Bez(46), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST16.Text = ""
        End If

        ' The non-empty test works as in ST10; see the comment there.
        If ST16.Text > "" Then
            If Val(ST16.Text) > Val(ST15.Text) Then
                K16.Text = Val(ST16.Text) - Val(ST15.Text)
                K16.Visible = True

            Else
                K16.Text = Val(ST15.Text) - Val(ST16.Text)
                K16.Visible = True

            End If
            CBok.Visible = True
        Else
            CBok.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Sends two frames in a fixed order through one 21-byte buffer: the first frame with the K
    ''' distances and the control byte, then the second frame. FRMkali1 and FRMKALI3 byte fields are
    ''' read at click time, so they hold whatever those forms last set.
    ''' </summary>
    Public Sub CBschreiben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBschreiben.Click
        Dim checksum As Byte
        Dim laenge(20) As Byte
        '------------------byte1(Index 3)=Uebernahme parameter
        '-----------bereichstellen
        laenge(4) = Val(K1.Text)
        ' Indexes 4 to 19 carry K1 to K16. Each Val result is narrowed to a Byte, so every
        ' distance has to lie between 0 and 255.
        laenge(5) = Val(K2.Text)
        laenge(6) = Val(K3.Text)
        laenge(7) = Val(K4.Text)
        laenge(8) = Val(K5.Text)
        laenge(9) = Val(K6.Text)
        laenge(10) = Val(K7.Text)
        laenge(11) = Val(K8.Text)
        laenge(12) = Val(K9.Text)
        laenge(13) = Val(K10.Text)
        laenge(14) = Val(K11.Text)
        laenge(15) = Val(K12.Text)
        laenge(16) = Val(K13.Text)
        laenge(17) = Val(K14.Text)
        laenge(18) = Val(K15.Text)
        laenge(19) = Val(K16.Text)

        '--------------------Steuerung----------
        laenge(0) = &H73
        ' Together with 0x73 in index 0, 0x32 in index 1 identifies this first frame. The second
        ' frame uses 0x37.
        laenge(1) = &H32
        ' The control byte starts at 0x60 when TXTkurve shows the text MDIRAMS.Bez(19), and at
        ' 0x40 otherwise.
        If TXTkurve.Text = MDIRAMS.Bez(19) Then
            laenge(2) = &H60
        Else
            laenge(2) = &H40
        End If
        ' Adds 0x10 when the follow-up option RBnachja is chosen. The same flag later decides how
        ' Byte9 to Byte14 are filled.
        If RBnachja.Checked = True Then
            laenge(2) = laenge(2) + &H10
        End If

        ' Indexes 0 to 11 add their own value, index 12 adds 13 and index 13 adds 15. With no
        ' selection (-1) nothing is added. Example: TXTkurve matching, RBnachja checked and index
        ' 12 give 0x60 + 0x10 + 13 = 0x7D.
        Select Case CBparameter.SelectedIndex
            Case 0
                laenge(2) = laenge(2) + 0
            Case 1
                laenge(2) = laenge(2) + 1
            Case 2
                laenge(2) = laenge(2) + 2
            Case 3
                laenge(2) = laenge(2) + 3
            Case 4
                laenge(2) = laenge(2) + 4
            Case 5
                laenge(2) = laenge(2) + 5
            Case 6
                laenge(2) = laenge(2) + 6
            Case 7
                laenge(2) = laenge(2) + 7
            Case 8
                laenge(2) = laenge(2) + 8
            Case 9
                laenge(2) = laenge(2) + 9
            Case 10
                laenge(2) = laenge(2) + 10
            Case 11
                laenge(2) = laenge(2) + 11
            Case 12
                laenge(2) = laenge(2) + 13
            Case 13
                laenge(2) = laenge(2) + 15
        End Select
        ' The finished control byte is kept in bytekali2 after this method returns.
        bytekali2 = laenge(2)
        ' Scales ST0 down by 8. The conversion to Byte rounds halves to even: 800 gives 100, and
        ' 804 (100.5) also gives 100.
        laenge(3) = Val(ST0.Text) / 8

        '----------------Checksumme------------
        checksum = 0
        ' XOR over indexes 0 to 19, so the XOR of all 21 bytes comes out zero.
        For i = 0 To 19 Step 1
            checksum = checksum Xor laenge(i)
        Next
        laenge(20) = checksum

        ' Sends the first frame. The same array is overwritten below for the second frame, so this
        ' call must come first.
        RAMSBASIC.PLesenSchreiben(laenge, 2, 5, 5, 21)

        ' Only with RBnachja checked do Byte9 to Byte14 get content. The write button is hidden,
        ' so it has to be shown again before another write.
        If RBnachja.Checked = True Then
            CBschreiben.Visible = False
            '-----------parameter neu schreiben vom gk in die gm ndb drehzahl
            If RBgk.Checked = True Then
                ' High nibble 0x10 marks this branch and the linear branch uses 0x20.
                ' CBvonparameter indexes 0 to 10 add index + 1, 11 adds 13, 12 adds 14 and 13 adds
                ' 15.
                Byte9 = &H10
                Select Case CBvonparameter.SelectedIndex
                    Case 0
                        Byte9 = Byte9 + 1
                    Case 1
                        Byte9 = Byte9 + 2
                    Case 2
                        Byte9 = Byte9 + 3
                    Case 3
                        Byte9 = Byte9 + 4
                    Case 4
                        Byte9 = Byte9 + 5
                    Case 5
                        Byte9 = Byte9 + 6
                    Case 6
                        Byte9 = Byte9 + 7
                    Case 7
                        Byte9 = Byte9 + 8
                    Case 8
                        Byte9 = Byte9 + 9
                    Case 9
                        Byte9 = Byte9 + 10
                    Case 10
                        Byte9 = Byte9 + 11
                    Case 11
                        Byte9 = Byte9 + 13
                    Case 12
                        Byte9 = Byte9 + 14
                    Case 13
                        Byte9 = Byte9 + 15
                End Select
                ' The limit uses the same scaling. 2044 / 8 = 255.5 rounds to even 256, so limits
                ' from 2044 up give 255.
                Dim mydec As Decimal = Math.Min(Math.Round(Val(TXTgrenzwert.Text) / 8, 0), 255)
                ' mydec is already capped at 255 and is never negative for ordinary input, so
                ' ToByte gets a value inside the byte range.
                Byte10 = System.Convert.ToByte(mydec)

                ' In the undershoot case the action goes into Byte11 and Byte12 and Byte13 and
                ' Byte14 stay 0. In the other case this is reversed.
                If RBunterschreiten.Checked = True Then
                    If RBFestwert.Checked = True Then
                        Byte11 = &H20
                        ' A fixed value uses the same scaling by 8. For example, 800 gives 100,
                        ' and the result has to fit a byte.
                        Byte12 = Math.Round(Val(TXTfestwert.Text) / 8, 0)
                        Byte13 = 0
                        Byte14 = 0

                    Else
                        ' 0x10 marks "take a parameter" and 0x20 above marks "fixed value". The
                        ' parameter code goes into the low nibble.
                        Byte11 = &H10
                        ' Here index 11 adds 13 and 12 adds 15, as in the relay branch below.
                        Select Case CBuebernahmeparameter.SelectedIndex
                            Case 0
                                Byte11 = Byte11 + 1
                            Case 1
                                Byte11 = Byte11 + 2
                            Case 2
                                Byte11 = Byte11 + 3
                            Case 3
                                Byte11 = Byte11 + 4
                            Case 4
                                Byte11 = Byte11 + 5
                            Case 5
                                Byte11 = Byte11 + 6
                            Case 6
                                Byte11 = Byte11 + 7
                            Case 7
                                Byte11 = Byte11 + 8
                            Case 8
                                Byte11 = Byte11 + 9
                            Case 9
                                Byte11 = Byte11 + 10
                            Case 10
                                Byte11 = Byte11 + 11
                            Case 11
                                Byte11 = Byte11 + 13
                            Case 12
                                Byte11 = Byte11 + 15
                        End Select
                        Byte12 = 0
                        Byte13 = 0
                        Byte14 = 0


                    End If
                Else
                    'relais
                    If RBFestwert.Checked = True Then
                        ' Same 0x20 fixed-value marker as in the undershoot branch, but placed in
                        ' Byte13, with the scaled value in Byte14.
                        Byte13 = &H20

                        Byte14 = Math.Round(Val(TXTfestwert.Text) / 8, 0)

                    Else

                        ' Parameter marker 0x10 with the CBuebernahmeparameter code, placed in
                        ' Byte13 for this branch.
                        Byte13 = &H10
                        ' Index 11 adds 13 here, as in the undershoot branch.
                        Select Case CBuebernahmeparameter.SelectedIndex
                            Case 0
                                Byte13 = Byte13 + 1
                            Case 1
                                Byte13 = Byte13 + 2
                            Case 2
                                Byte13 = Byte13 + 3
                            Case 3
                                Byte13 = Byte13 + 4
                            Case 4
                                Byte13 = Byte13 + 5
                            Case 5
                                Byte13 = Byte13 + 6
                            Case 6
                                Byte13 = Byte13 + 7
                            Case 7
                                Byte13 = Byte13 + 8
                            Case 8
                                Byte13 = Byte13 + 9
                            Case 9
                                Byte13 = Byte13 + 10
                            Case 10
                                Byte13 = Byte13 + 11
                            Case 11
                                Byte13 = Byte13 + 13
                            Case 12
                                Byte13 = Byte13 + 15
                        End Select
                        Byte14 = 0
                        Byte11 = 0
                        Byte12 = 0
                    End If
                    ' Clears Byte11 and Byte12 whichever sub-branch ran, so in this case only
                    ' Byte13 and Byte14 carry the action.
                    Byte11 = 0
                    Byte12 = 0
                End If
            Else
                ' Linear mode, with high nibble 0x20. CBlinpara uses the same code table as
                ' CBuebernahmeparameter: 0 to 10 add index + 1, 11 adds 13, 12 adds 15.
                Byte9 = &H20
                Select Case CBlinpara.SelectedIndex
                    Case 0
                        Byte9 = Byte9 + 1
                    Case 1
                        Byte9 = Byte9 + 2
                    Case 2
                        Byte9 = Byte9 + 3
                    Case 3
                        Byte9 = Byte9 + 4
                    Case 4
                        Byte9 = Byte9 + 5
                    Case 5
                        Byte9 = Byte9 + 6
                    Case 6
                        Byte9 = Byte9 + 7
                    Case 7
                        Byte9 = Byte9 + 8
                    Case 8
                        Byte9 = Byte9 + 9
                    Case 9
                        Byte9 = Byte9 + 10
                    Case 10
                        Byte9 = Byte9 + 11
                    Case 11
                        Byte9 = Byte9 + 13
                    Case 12
                        Byte9 = Byte9 + 15
                End Select

                ' Val reads empty or non-numeric text as 0. Int then drops the fraction toward
                ' minus infinity: 100 gives 12.
                Byte10 = Int(Val(TXTminus.Text) / 8) 'minuswert
                ', wenn add bisschen intergratorkonstante die so klein ist das man kaum was darein speichern
                '          kann, wenn man den minimum anhebt
                If RBsub.Checked = True Then
                    ' 0x20 marks subtract and 0x10 add, with the integer part of the factor added
                    ' in the low nibble.
                    Byte11 = &H20
                Else
                    Byte11 = &H10
                End If
                ' Runs before the comma is replaced. Val stops at a comma, so "1,5" already gives
                ' the correct integer part 1. The cap at 15 keeps it inside the low nibble.
                Byte11 = Byte11 + Math.Min(Int(Val(TXTfaktor.Text)), 15) 'faktor , wenn add bisschen intergratorkonstante die so klein 
                '               ist das man kaum was darein speichern kann, wenn man den minimum anhebt
                For i = 0 To TXTfaktor.Text.Length - 1
                    If TXTfaktor.Text.Substring(i, 1) = "," Then
                        Dim sb As New Text.StringBuilder(TXTfaktor.Text)
                        sb.Replace(",", ".")
                        TXTfaktor.Text = sb.ToString
                    End If
                Next
                ' The fraction is stored in steps of about 1/256. Factor 1.5 gives Byte11 + 1 and
                ' Byte12 = Round(0.5 / 0.0039063) = 128. Fractions from about 0.998 up give 255.
                Byte12 = Math.Min(Math.Round((Val(TXTfaktor.Text) - Int((Val((TXTfaktor.Text))))) / 0.0039063, 0), 255)


                'faktor
            End If

        Else
            ' Without the follow-up option, all six bytes are sent as zeros and the write button
            ' stays available.
            Byte9 = 0
            Byte10 = 0
            Byte11 = 0
            Byte12 = 0
            Byte13 = 0
            Byte14 = 0
            CBschreiben.Visible = True
        End If
        '-----------------GM--------------------------------------
        laenge(0) = &H73
        ' Header of the second frame. Indexes 2 to 7 come from FRMkali1, 8 to 13 from this form
        ' and 14 to 19 from FRMKALI3.
        laenge(1) = &H37
        laenge(2) = FRMkali1.Byte3
        laenge(3) = FRMkali1.Byte4
        laenge(4) = FRMkali1.Byte5
        laenge(5) = FRMkali1.Byte6
        laenge(6) = FRMkali1.Byte7
        laenge(7) = FRMkali1.Byte8
        laenge(8) = Byte9
        laenge(9) = Byte10
        laenge(10) = Byte11
        laenge(11) = Byte12
        laenge(12) = Byte13
        laenge(13) = Byte14
        laenge(14) = FRMKALI3.Byte15
        laenge(15) = FRMKALI3.Byte16
        laenge(16) = FRMKALI3.Byte17
        laenge(17) = FRMKALI3.Byte18
        laenge(18) = FRMKALI3.Byte19
        laenge(19) = FRMKALI3.Byte20


        '--------------------Checksumme------------
        checksum = 0
        ' Same XOR checksum as the first frame, computed over the new contents.
        For i = 0 To 19 Step 1
            checksum = checksum Xor laenge(i)
        Next
        laenge(20) = checksum

        ' Sends the second frame with the same transfer arguments as the first.
        RAMSBASIC.PLesenSchreiben(laenge, 2, 5, 5, 21)

        S5()
        ' Hide instead of Close keeps this form's inputs and the bytekali2 and Byte fields for a
        ' later showing.
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Switches to the limit mode (GK): shows Pgrenzwert and resets all linear-mode inputs and
    ''' panels.
    ''' </summary>
    Private Sub RBgk_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBgk.CheckedChanged
        If RBgk.Checked = True Then
            Pgrenzwert.Visible = True
            RBadd.Checked = False
            RBsub.Checked = False
            ' Clearing these boxes can raise their TextChanged handlers, which show Pfaktor and
            ' Paddsub. The Visible = False lines that follow must run after this, or those panels
            ' would stay visible.
            TXTminus.Text = Nothing
            TXTfaktor.Text = Nothing
            CBlinpara.Text = Nothing
            Plinpara.Visible = False
            Paddsub.Visible = False
            Psub.Visible = False
            Pfaktor.Visible = False
        Else
            Pgrenzwert.Visible = False
        End If
        ' The write button is hidden unless the Pbei step of the limit setup is visible.
        If Pbei.Visible = False Then
            CBschreiben.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Switches to linear mode: shows Plinpara and resets all limit-mode inputs, option buttons and
    ''' panels.
    ''' </summary>
    Private Sub RBlin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBlin.CheckedChanged
        If RBlin.Checked = True Then
            Plinpara.Visible = True
            Pgrenzwert.Visible = False
            Puebernahme.Visible = False
            Pfestwert.Visible = False

            Pbei.Visible = False
            ' Clears the limit, source parameter, fixed value and transfer parameter, so no values
            ' from limit mode are left for CBschreiben_Click to read.
            TXTgrenzwert.Text = Nothing
            CBvonparameter.Text = Nothing
            RBFestwert.Checked = False
            RBparameter.Checked = False
            CBuebernahmeparameter.Text = Nothing
            TXTfestwert.Text = Nothing
            RBueberschreiten.Checked = False
            RBunterschreiten.Checked = False
            Pgrenzwert.Visible = False
            Puebernahme.Visible = False
            Pfestwert.Visible = False
            Pbei.Visible = False


        Else
            Plinpara.Visible = False

        End If
        ' The write button stays hidden until the add/subtract step (Paddsub) has been reached.
        If Paddsub.Visible = False Then
            CBschreiben.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Entering a minimum value is the step that shows the factor panel.
    ''' </summary>
    Private Sub TXTminus_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXTminus.TextChanged
        Pfaktor.Visible = True
    End Sub

    ''' <summary>
    ''' Entering a factor shows the add/subtract choice. Clearing the box also triggers this, which
    ''' is why RBgk hides Paddsub afterwards.
    ''' </summary>
    Private Sub TXTfaktor_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXTfaktor.TextChanged
        Paddsub.Visible = True
    End Sub

    ''' <summary>
    ''' Choosing add (or subtract below) is the last linear step and shows the write button.
    ''' </summary>
    Private Sub RBadd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBadd.CheckedChanged
        If RBadd.Checked = True Then
            CBschreiben.Visible = True
        End If
    End Sub


    Private Sub RBsub_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBsub.CheckedChanged
        If RBsub.Checked = True Then
            CBschreiben.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Choosing a linear parameter shows Psub, the first panel of the linear chain.
    ''' </summary>
    Private Sub CBlinpara_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBlinpara.SelectedIndexChanged

        Psub.Visible = True
    End Sub


End Class

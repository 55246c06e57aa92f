Partial Public Class FRMKALI3
    Inherits Form

    Sub CBschreiben_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBschreiben.Click
        Const AnzahlBytes As Byte = 21

        ' Frame layout: bytes 0 to 19 are the command and data, and byte 20 is the XOR checksum of
        ' bytes 0 to 19. The same buffer is sent twice.
        Dim Bytes(AnzahlBytes - 1) As Byte
        Dim a As Byte
        Dim RDS(5) As Byte
        Dim b As Decimal
        Dim i As Integer
        ' Val returns Double. Assigning it to a Byte rounds halves to even and throws
        ' OverflowException outside 0 to 255.
        Bytes(4) = Val(FRMKALI3.K1.Text)
        Bytes(5) = Val(FRMKALI3.K2.Text)
        Bytes(6) = Val(FRMKALI3.K3.Text)
        Bytes(7) = Val(FRMKALI3.K4.Text)
        Bytes(8) = Val(FRMKALI3.K5.Text)
        Bytes(9) = Val(FRMKALI3.K6.Text)
        Bytes(10) = Val(FRMKALI3.K7.Text)
        Bytes(11) = Val(FRMKALI3.K8.Text)
        Bytes(12) = Val(FRMKALI3.K9.Text)
        Bytes(13) = Val(FRMKALI3.K10.Text)
        Bytes(14) = Val(FRMKALI3.K11.Text)
        Bytes(15) = Val(FRMKALI3.K12.Text)
        Bytes(16) = Val(FRMKALI3.K13.Text)
        Bytes(17) = Val(FRMKALI3.K14.Text)
        Bytes(18) = Val(FRMKALI3.K15.Text)
        Bytes(19) = Val(FRMKALI3.K16.Text)
        Bytes(0) = Asc("s")
        Bytes(1) = 51  'Asc("3")  hex 33
        ' Datensatznummer
        If FRMKALI3.TXTkurve.Text = MDIRAMS.Bez(19) Then
            Bytes(2) = 96 ' DEZ 64 HEX 40   bei Kurvenupdate hex 60 = dez 96
        Else
            Bytes(2) = 64 ' HEX = 40 dez 
        End If

        If FRMKALI3.RBnachja.Checked = True Then Bytes(2) = Bytes(2) + 16

        ' Indices 0 to 11 add the index itself, and 12 and 13 add 13 and 14, so offset 12 never
        ' occurs. With no selection (-1) no case matches and Bytes(2) keeps its base. Example:
        ' base 64, rule on (+16), index 12 gives 93.
        Select Case FRMKALI3.CBparameter.SelectedIndex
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
        ' This is saved before the buffer is reused, because the second frame overwrites Bytes(2).
        Bytekali3 = Bytes(2)
        ' 2.Datenbyte K0
        Bytes(3) = Val(FRMKALI3.ST0.Text) / 8


        ' Prüfsumme berechnen
        a = 0
        ' Every byte from 0 to 19 enters the checksum. If only "s" (115) and 51 were set, the
        ' result would be 115 Xor 51 = 64.
        For i = 0 To 19
            a = a Xor Bytes(i)
        Next
        Bytes(20) = a

        RDS = RAMSBASIC.PLesenSchreiben(Bytes, 2, 5, 5, AnzahlBytes)

        ' Only with a rule enabled are Byte15 to Byte20 built. The write button is hidden here and
        ' shown again by the rule inputs.
        If FRMKALI3.RBnachja.Checked = True Then
            CBschreiben.Visible = False


            If FRMKALI3.RBgk.Checked Then
                ' The high part of Byte15 selects the rule type: 16 for a threshold rule here, 32
                ' for linearisation below.
                Byte15 = 16
                ' This mapping is shifted by one, unlike CBparameter: indices 0 to 10 add 1 to 11,
                ' and 11 to 13 add 13 to 15. For example index 11 gives 16 + 13 = 29.
                Select Case FRMKALI3.CBvonparameter.SelectedIndex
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
                ' becomes 2, and 20 gives 2.5 and also becomes 2. Convert.ToByte throws
                ' OverflowException when the rounded result is outside 0 to 255, so limits from
                ' 2044 upward fail.
                b = Math.Round(Val(FRMKALI3.TXTgrenzwert.Text) / 8, 0)
                Byte16 = Convert.ToByte(b)
                ' A falling-below rule carries its action in Byte17 and Byte18, an exceeding rule
                ' in Byte19 and Byte20. In both, 32 means a fixed value (value / 8 follows) and 16
                ' plus an offset means take over a parameter.
                If RBunterschreiten.Checked = True Then
                    If RBFestwert.Checked = True Then
                        Byte17 = 32
                        Byte18 = Math.Round(Val(FRMKALI3.TXTfestwert.Text) / 8, 0)
                        Byte19 = 0
                        Byte20 = 0
                    Else
                        Byte17 = 16
                        Select Case FRMKALI3.CBuebernahmeparameter.SelectedIndex
                            ' In this list indices 11 and 12 add 14 and 15. The same list on the
                            ' exceeding side, below, adds 13 and 14.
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
                                Byte17 = Byte17 + 14
                            Case 12
                                Byte17 = Byte17 + 15
                        End Select
                        Byte18 = 0
                        Byte19 = 0
                        Byte20 = 0
                    End If
                Else
                    If RBFestwert.Checked = True Then
                        Byte19 = 32
                        Byte20 = Math.Round(Val(FRMKALI3.TXTfestwert.Text) / 8, 0)
                    Else
                        Byte19 = 16
                        Select Case FRMKALI3.CBuebernahmeparameter.SelectedIndex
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
                    ' These are cleared in both sub-cases, including the fixed-value one, which
                    ' sets only Byte19 and Byte20. An exceeding rule therefore always leaves bytes
                    ' 16 and 17 at zero.
                    Byte17 = 0
                    Byte18 = 0
                End If
            Else
                Byte15 = 32
                Select Case FRMKALI3.CBlinpara.SelectedIndex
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
                ' The text is divided by 8 before Val sees it, so VB first converts the string to
                ' Double. Empty or non-numeric text throws InvalidCastException here. Int
                ' truncates, so 20 gives 2.5 and becomes 2, where the limit above rounds instead.
                Byte16 = Int(Val(FRMKALI3.TXTminus.Text / 8))
                If FRMKALI3.RBsub.Checked = True Then Byte17 = 32 Else Byte17 = 16
                ' The integer part of the factor shares this byte with the add/sub flag. It stays
                ' in the low four bits only while it is under 16, for example add with 2.5 gives
                ' 16 + 2 = 18.
                Byte17 = Byte17 + Int(Val(FRMKALI3.TXTfaktor.Text))
                ' Val reads only "." as a decimal point, so "2,5" would read as 2 and lose the
                ' fraction. Every comma is replaced on the first hit and written back to the box
                ' before the fraction is taken.
                For i = 0 To FRMKALI3.TXTfaktor.Text.Length - 1
                    If FRMKALI3.TXTfaktor.Text.Substring(i, 1) = "," Then
                        Dim sb As New System.Text.StringBuilder(FRMKALI3.TXTfaktor.Text)
                        sb.Replace(",", ".")
                        FRMKALI3.TXTfaktor.Text = sb.ToString()
                    End If
                Next
                ' The fraction is counted in steps of about 1/256. A factor of 2.5 gives 0.5 /
                ' 0.0039063, which rounds to 128. Fractions from about 0.999 upward round to 256,
                ' which does not fit in a Byte.
                Byte18 = Math.Round((Val(FRMKALI3.TXTfaktor.Text) - Int(Val(FRMKALI3.TXTfaktor.Text))) / 0.0039063, 0)
            End If
        Else
            ' With no rule, the second frame is still sent, with bytes 14 to 19 all zero.
            Byte15 = 0
            Byte16 = 0
            Byte17 = 0
            Byte18 = 0
            Byte19 = 0
            Byte20 = 0
            CBschreiben.Visible = True
        End If
        ' The second frame reuses the buffer. Bytes 2 to 13 come from FRMkali1 and FRMKALI2, so
        ' those forms must already hold their values.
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
        ' The checksum has to be computed again because every data byte of the buffer changed.
        a = 0
        For i = 0 To 19
            a = a Xor Bytes(i)
        Next i
        Bytes(20) = a
        RDS = RAMSBASIC.PLesenSchreiben(Bytes, 2, 5, 5, AnzahlBytes)
        ' Runs only after both frames have been written, and the form is hidden afterwards.
        S6()
        Me.Hide()
    End Sub
    ''' <summary>
    ''' This fires on both check and uncheck. The write button then follows whether the "at" panel
    ''' is shown.
    ''' </summary>
    Private Sub RBnachja_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBnachja.CheckedChanged
        If FRMKALI3.RBnachja.Checked = True Then FRMKALI3.Pwie.Visible = True
        If FRMKALI3.Pbei.Visible = True Then
            CBschreiben.Visible = True
        Else
            CBschreiben.Visible = False
        End If
    End Sub
    Private Sub CBvonparameter_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBvonparameter.SelectedIndexChanged
        Puebernahme.Visible = True
    End Sub
    Private Sub RBFestwert_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBFestwert.CheckedChanged
        If FRMKALI3.RBnachja.Checked = True Then FRMKALI3.Pfestwert.Visible = True
        LBLfestwert.Text = MDIRAMS.Bez(200)
        FRMKALI3.TXTfestwert.Visible = True
        FRMKALI3.CBuebernahmeparameter.Visible = False
    End Sub

    Private Sub TXTfestwert_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTfestwert.TextChanged
        FRMKALI3.Pbei.Visible = True
    End Sub

    Private Sub RBparameter_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBparameter.CheckedChanged
        FRMKALI3.Pfestwert.Visible = True
        LBLfestwert.Text = MDIRAMS.Bez(37)
        FRMKALI3.TXTfestwert.Visible = False
        FRMKALI3.CBuebernahmeparameter.Visible = True
    End Sub

    Private Sub CBuebernahmeparameter_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBuebernahmeparameter.SelectedIndexChanged
        FRMKALI3.Pbei.Visible = True
    End Sub

    ''' <summary>
    ''' Every rule input is reset so that choosing "yes" again starts blank. Unchecking also fires
    ''' this event, but the If skips it.
    ''' </summary>
    Private Sub RBnachnein_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBnachnein.CheckedChanged
        If FRMKALI3.RBnachnein.Checked = True Then
            FRMKALI3.TXTgrenzwert.Text = vbNullString
            FRMKALI3.CBvonparameter.Text = vbNullString
            FRMKALI3.RBFestwert.Checked = False
            FRMKALI3.RBparameter.Checked = False
            FRMKALI3.CBuebernahmeparameter.Text = vbNullString
            FRMKALI3.TXTfestwert.Text = vbNullString
            FRMKALI3.RBueberschreiten.Checked = False
            FRMKALI3.RBunterschreiten.Checked = False
            FRMKALI3.Pgrenzwert.Visible = False
            FRMKALI3.Puebernahme.Visible = False
            FRMKALI3.Pfestwert.Visible = False
            FRMKALI3.Pbei.Visible = False
            CBschreiben.Visible = True

            FRMKALI3.RBadd.Checked = False
            FRMKALI3.RBsub.Checked = False
            FRMKALI3.TXTminus.Text = vbNullString
            FRMKALI3.TXTfaktor.Text = vbNullString
            FRMKALI3.CBlinpara.Text = vbNullString
            FRMKALI3.Plinpara.Visible = False
            FRMKALI3.Paddsub.Visible = False
            FRMKALI3.Psub.Visible = False
            FRMKALI3.Pfaktor.Visible = False
            FRMKALI3.RBgk.Checked = False
            FRMKALI3.RBlin.Checked = False
            FRMKALI3.Pwie.Visible = False

            CBschreiben.Visible = True
        End If
    End Sub

    Private Sub RBueberschreiten_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBueberschreiten.CheckedChanged
        If FRMKALI3.RBueberschreiten.Checked = True Then
            CBschreiben.Visible = True
        End If
    End Sub

    Private Sub RBunterschreiten_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBunterschreiten.CheckedChanged
        If FRMKALI3.RBunterschreiten.Checked = True Then
            CBschreiben.Visible = True
        End If
    End Sub

    Private Sub TXTAnfang_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTAnfang.TextChanged
        ' Both comparisons are true for any non-empty text, so an empty box skips the numeric
        ' check.
        If FRMKALI3.TXTAnfang.Text > "" Or FRMKALI3.TXTAnfang.Text > vbNullString Then
            If Not IsNumeric(FRMKALI3.TXTAnfang.Text) Then
                MessageBox.Show(MDIRAMS.Bez(21), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If
        End If
        ' Too long an entry only warns. The text is kept and still mirrored below.
        If FRMKALI3.TXTAnfang.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.Bez(47), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        ' The end field appears only once a start is entered, which walks the user through start,
        ' end, unit, parameter in that order.
        If FRMKALI3.TXTAnfang.Text > "" Then
            FRMKALI3.LBLende.Visible = True
            FRMKALI3.TXTEnde.Visible = True
        Else
            FRMKALI3.LBLende.Visible = False
            FRMKALI3.TXTEnde.Visible = False
        End If
        ' The range start is mirrored to RAMSBASIC and FRMKALIkor3 on every keystroke.
        RAMSBASIC.MBA3.Text = FRMKALI3.TXTAnfang.Text
        FRMKALIkor3.TXTAnfang.Text = FRMKALI3.TXTAnfang.Text
    End Sub


    Private Sub TXTunit_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTunit.TextChanged
        If FRMKALI3.TXTunit.Text.Length > 10 Then MessageBox.Show(MDIRAMS.Bez(48), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        If FRMKALI3.TXTunit.Text > "" Then
            FRMKALI3.LBLparameter.Visible = True
            FRMKALI3.CBparameter.Visible = True
        Else
            FRMKALI3.LBLparameter.Visible = False
            FRMKALI3.CBparameter.Visible = False
        End If
        RAMSBASIC.Einheit3.Text = FRMKALI3.TXTunit.Text
        FRMKALIkor3.TXTunit.Text = FRMKALI3.TXTunit.Text
    End Sub


    Private Sub TXTEnde_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTEnde.TextChanged
        If FRMKALI3.TXTEnde.Text > "" Or FRMKALI3.TXTEnde.Text > vbNullString Then
            If Not IsNumeric(FRMKALI3.TXTEnde.Text) Then
                MessageBox.Show(MDIRAMS.Bez(46), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
        If FRMKALI3.TXTEnde.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.Bez(47), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        If FRMKALI3.TXTEnde.Text > "" Then
            FRMKALI3.LBLunit.Visible = True
            FRMKALI3.TXTunit.Visible = True
        Else
            FRMKALI3.LBLunit.Visible = False
            FRMKALI3.TXTunit.Visible = False
        End If
        RAMSBASIC.MBE3.Text = FRMKALI3.TXTEnde.Text
        FRMKALIkor3.TXTEnde.Text = FRMKALI3.TXTEnde.Text
        ' The 17 support points divide the range evenly: start + (end - start) * k / 16. A range
        ' of 0 to 400 gives 0, 25, ..., 400. Val reads blank or non-numeric text as 0. These
        ' update only when TXTEnde changes.
        FRMKALI3.STP0.Text = ((Val(FRMKALI3.TXTEnde.Text) - Val(FRMKALI3.TXTAnfang.Text)) / 16 * 0) + Val(FRMKALI3.TXTAnfang.Text)
        FRMKALI3.STP1.Text = ((Val(FRMKALI3.TXTEnde.Text) - Val(FRMKALI3.TXTAnfang.Text)) / 16 * 1) + Val(FRMKALI3.TXTAnfang.Text)
        FRMKALI3.STP2.Text = ((Val(FRMKALI3.TXTEnde.Text) - Val(FRMKALI3.TXTAnfang.Text)) / 16 * 2) + Val(FRMKALI3.TXTAnfang.Text)
        FRMKALI3.STP3.Text = ((Val(FRMKALI3.TXTEnde.Text) - Val(FRMKALI3.TXTAnfang.Text)) / 16 * 3) + Val(FRMKALI3.TXTAnfang.Text)
        FRMKALI3.STP4.Text = ((Val(FRMKALI3.TXTEnde.Text) - Val(FRMKALI3.TXTAnfang.Text)) / 16 * 4) + Val(FRMKALI3.TXTAnfang.Text)
        FRMKALI3.STP5.Text = ((Val(FRMKALI3.TXTEnde.Text) - Val(FRMKALI3.TXTAnfang.Text)) / 16 * 5) + Val(FRMKALI3.TXTAnfang.Text)
        FRMKALI3.STP6.Text = ((Val(FRMKALI3.TXTEnde.Text) - Val(FRMKALI3.TXTAnfang.Text)) / 16 * 6) + Val(FRMKALI3.TXTAnfang.Text)
        FRMKALI3.STP7.Text = ((Val(FRMKALI3.TXTEnde.Text) - Val(FRMKALI3.TXTAnfang.Text)) / 16 * 7) + Val(FRMKALI3.TXTAnfang.Text)
        FRMKALI3.STP8.Text = ((Val(FRMKALI3.TXTEnde.Text) - Val(FRMKALI3.TXTAnfang.Text)) / 16 * 8) + Val(FRMKALI3.TXTAnfang.Text)
        FRMKALI3.STP9.Text = ((Val(FRMKALI3.TXTEnde.Text) - Val(FRMKALI3.TXTAnfang.Text)) / 16 * 9) + Val(FRMKALI3.TXTAnfang.Text)
        FRMKALI3.STP10.Text = ((Val(FRMKALI3.TXTEnde.Text) - Val(FRMKALI3.TXTAnfang.Text)) / 16 * 10) + Val(FRMKALI3.TXTAnfang.Text)
        FRMKALI3.STP11.Text = ((Val(FRMKALI3.TXTEnde.Text) - Val(FRMKALI3.TXTAnfang.Text)) / 16 * 11) + Val(FRMKALI3.TXTAnfang.Text)
        FRMKALI3.STP12.Text = ((Val(FRMKALI3.TXTEnde.Text) - Val(FRMKALI3.TXTAnfang.Text)) / 16 * 12) + Val(FRMKALI3.TXTAnfang.Text)
        FRMKALI3.STP13.Text = ((Val(FRMKALI3.TXTEnde.Text) - Val(FRMKALI3.TXTAnfang.Text)) / 16 * 13) + Val(FRMKALI3.TXTAnfang.Text)
        FRMKALI3.STP14.Text = ((Val(FRMKALI3.TXTEnde.Text) - Val(FRMKALI3.TXTAnfang.Text)) / 16 * 14) + Val(FRMKALI3.TXTAnfang.Text)
        FRMKALI3.STP15.Text = ((Val(FRMKALI3.TXTEnde.Text) - Val(FRMKALI3.TXTAnfang.Text)) / 16 * 15) + Val(FRMKALI3.TXTAnfang.Text)
        FRMKALI3.STP16.Text = ((Val(FRMKALI3.TXTEnde.Text) - Val(FRMKALI3.TXTAnfang.Text)) / 16 * 16) + Val(FRMKALI3.TXTAnfang.Text)
    End Sub

    Private Sub CBparameter_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBparameter.SelectedIndexChanged

        ' When the first point is 400 or more, the points are kept and only the mirrors below
        ' update. Otherwise a new parameter clears all points and shows only the first row, and
        ' choosing Bez(49) hides the point panel.
        If Val(FRMKALI3.ST0.Text) >= 400 Then
        ElseIf Not FRMKALI3.CBparameter.Text = MDIRAMS.Bez(49) Then
            RAMSBASIC.Para3.Text = FRMKALI3.CBparameter.Text
            FRMKALI3.Pb.Visible = True
            FRMKALI3.ST0.Text = vbNullString
            FRMKALI3.ST1.Text = vbNullString
            FRMKALI3.ST2.Text = vbNullString
            FRMKALI3.ST3.Text = vbNullString
            FRMKALI3.ST4.Text = vbNullString
            FRMKALI3.ST5.Text = vbNullString
            FRMKALI3.ST6.Text = vbNullString
            FRMKALI3.ST7.Text = vbNullString
            FRMKALI3.ST8.Text = vbNullString
            FRMKALI3.ST9.Text = vbNullString
            FRMKALI3.ST10.Text = vbNullString
            FRMKALI3.ST11.Text = vbNullString
            FRMKALI3.ST12.Text = vbNullString
            FRMKALI3.ST13.Text = vbNullString
            FRMKALI3.ST14.Text = vbNullString
            FRMKALI3.ST15.Text = vbNullString
            FRMKALI3.ST16.Text = vbNullString
            FRMKALI3.L0.Visible = True
            FRMKALI3.ST0.Visible = True
            FRMKALI3.L1.Visible = False
            FRMKALI3.L2.Visible = False
            FRMKALI3.L3.Visible = False
            FRMKALI3.L4.Visible = False
            FRMKALI3.L5.Visible = False
            FRMKALI3.L6.Visible = False
            FRMKALI3.L7.Visible = False
            FRMKALI3.L8.Visible = False
            FRMKALI3.L9.Visible = False
            FRMKALI3.L10.Visible = False
            FRMKALI3.L11.Visible = False
            FRMKALI3.L12.Visible = False
            FRMKALI3.L13.Visible = False
            FRMKALI3.L14.Visible = False
            FRMKALI3.L15.Visible = False
            FRMKALI3.L16.Visible = False
            FRMKALI3.ST1.Visible = False
            FRMKALI3.ST2.Visible = False
            FRMKALI3.ST3.Visible = False
            FRMKALI3.ST4.Visible = False
            FRMKALI3.ST5.Visible = False
            FRMKALI3.ST6.Visible = False
            FRMKALI3.ST7.Visible = False
            FRMKALI3.ST8.Visible = False
            FRMKALI3.ST9.Visible = False
            FRMKALI3.ST10.Visible = False
            FRMKALI3.ST11.Visible = False
            FRMKALI3.ST12.Visible = False
            FRMKALI3.ST13.Visible = False
            FRMKALI3.ST14.Visible = False
            FRMKALI3.ST15.Visible = False
            FRMKALI3.ST16.Visible = False
            FRMKALI3.K1.Visible = False
            FRMKALI3.K2.Visible = False
            FRMKALI3.K3.Visible = False
            FRMKALI3.K4.Visible = False
            FRMKALI3.K5.Visible = False
            FRMKALI3.K6.Visible = False
            FRMKALI3.K7.Visible = False
            FRMKALI3.K8.Visible = False
            FRMKALI3.K9.Visible = False
            FRMKALI3.K10.Visible = False
            FRMKALI3.K11.Visible = False
            FRMKALI3.K12.Visible = False
            FRMKALI3.K13.Visible = False
            FRMKALI3.K14.Visible = False
            FRMKALI3.K15.Visible = False
            FRMKALI3.K16.Visible = False
        Else
            FRMKALI3.Pb.Visible = False
        End If
        ' This runs in every branch, so the mirrored texts always follow the selection.
        RAMSBASIC.Para3.Text = FRMKALI3.CBparameter.Text
        FRMKALIkor3.TXTparameter.Text = FRMKALI3.CBparameter.Text
    End Sub

    ''' <summary>
    ''' The warnings do not reject input. Any non-empty text reveals the next point row.
    ''' </summary>
    Private Sub ST0_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ST0.TextChanged
        If FRMKALI3.ST0.Text.Length > 4 Then MessageBox.Show(MDIRAMS.Bez(47), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        If Not IsNumeric(FRMKALI3.ST0.Text) And Not FRMKALI3.ST0.Text = vbNullString Then MessageBox.Show(MDIRAMS.Bez(46), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        If Not FRMKALI3.ST0.Text = vbNullString Then
            FRMKALI3.ST1.Visible = True
            FRMKALI3.L1.Visible = True
        End If
        ' With k = 0 this is always Val(TXTAnfang).
        FRMKALI3.STP0.Text = ((Val(FRMKALI3.TXTEnde.Text) - Val(FRMKALI3.TXTAnfang.Text)) / 16 * 0) + Val(FRMKALI3.TXTAnfang.Text)
    End Sub

End Class

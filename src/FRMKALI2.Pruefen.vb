' Validates seventeen step values, ST0 to ST16, and six values, K1 to K6, when CBok is clicked,
' then reveals the panels for the follow-up choices. The remaining handlers show, hide and clear
' those panels as the user picks options. The step check requires every neighbour pair to move in
' the same direction as ST1 against ST0. Each failing check tints a field light pink and ends the
' click. Start value and unit text are mirrored into RAMSBASIC and FRMKALIkor2 on every change.
' Option Strict Off is what lets a Double be assigned to a Text property and lets strings be
' compared with > here.
Option Strict Off
Option Explicit On
Partial Public Class FRMKALI2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stops at the first failing check, so at most one field turns pink per click, and the fields
    ''' checked before it are reset to white. sk records the direction fixed by ST1 against ST0, and
    ''' ks records the direction of the current pair; a mismatch means the sequence changed
    ''' direction. Only strictly greater counts as rising, so equal neighbours count as falling: 8,
    ''' 16, 16 fails at ST2, while 16, 8, 8 passes.
    ''' </summary>
    Private Sub CBok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBok.Click
        Dim ks As Boolean = True
        Dim sk As Boolean = True

        ' ST0 is snapped to the nearest multiple of 8 and written back before any comparison reads
        ' it. Math.Round rounds halves to even, so 13 gives 16 and 12 (1.5) gives 16, but 20 (2.5)
        ' also gives 16. Val reads empty or non-numeric text as 0.
        ST0.Text = Math.Round(Val(ST0.Text) / 8) * 8

        ' Both flags start from this first pair, so it cannot fail itself; it only fixes whether
        ' the rest must rise or must fall. ST1 equal to ST0 fixes the falling direction.
        If Val(ST1.Text) > Val(ST0.Text) Then
            ks = True
            sk = True
        Else
            ks = False
            sk = False
        End If
        If Val(ST2.Text) > Val(ST1.Text) Then
            ks = True
        Else
            ks = False
        End If


        ' The message lines are the same for every step field, so only the pink field shows which
        ' pair broke the direction. The field tinted is always the later of the pair, here ST2.
        If ks <> sk Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbCrLf & MDIRAMS.Bez(51) & vbCrLf & MDIRAMS.Bez(52), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST2.BackColor = Color.LightPink
            Exit Sub
        Else
            ST2.BackColor = Color.White
        End If
        ' The same compare-then-check pattern repeats for each pair up to ST16 against ST15. ks is
        ' overwritten each time, while sk never changes after the first pair.
        If Val(ST3.Text) > Val(ST2.Text) Then
            ks = True
        Else
            ks = False
        End If

        If ks <> sk Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbCrLf & MDIRAMS.Bez(51) & vbCrLf & MDIRAMS.Bez(52), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST3.BackColor = Color.LightPink
            Exit Sub
        Else
            ST3.BackColor = Color.White
        End If


        If Val(ST4.Text) > Val(ST3.Text) Then
            ks = True
        Else
            ks = False
        End If

        If ks <> sk Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbCrLf & MDIRAMS.Bez(51) & vbCrLf & MDIRAMS.Bez(52), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST4.BackColor = Color.LightPink
            Exit Sub
        Else
            ST4.BackColor = Color.White
        End If


        If Val(ST5.Text) > Val(ST4.Text) Then
            ks = True
        Else
            ks = False
        End If

        If ks <> sk Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbCrLf & MDIRAMS.Bez(51) & vbCrLf & MDIRAMS.Bez(52), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST5.BackColor = Color.LightPink
            Exit Sub
        Else
            ST5.BackColor = Color.White
        End If


        If Val(ST6.Text) > Val(ST5.Text) Then
            ks = True
        Else
            ks = False
        End If

        If ks <> sk Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbCrLf & MDIRAMS.Bez(51) & vbCrLf & MDIRAMS.Bez(52), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST6.BackColor = Color.LightPink
            Exit Sub
        Else
            ST6.BackColor = Color.White
        End If


        If Val(ST7.Text) > Val(ST6.Text) Then
            ks = True
        Else
            ks = False
        End If

        If ks <> sk Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbCrLf & MDIRAMS.Bez(51) & vbCrLf & MDIRAMS.Bez(52), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST7.BackColor = Color.LightPink
            Exit Sub
        Else
            ST7.BackColor = Color.White
        End If


        If Val(ST8.Text) > Val(ST7.Text) Then
            ks = True
        Else
            ks = False
        End If

        If ks <> sk Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbCrLf & MDIRAMS.Bez(51) & vbCrLf & MDIRAMS.Bez(52), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST8.BackColor = Color.LightPink
            Exit Sub
        Else
            ST8.BackColor = Color.White
        End If


        If Val(ST9.Text) > Val(ST8.Text) Then
            ks = True
        Else
            ks = False
        End If

        If ks <> sk Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbCrLf & MDIRAMS.Bez(51) & vbCrLf & MDIRAMS.Bez(52), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST9.BackColor = Color.LightPink
            Exit Sub
        Else
            ST9.BackColor = Color.White
        End If


        If Val(ST10.Text) > Val(ST9.Text) Then
            ks = True
        Else
            ks = False
        End If

        If ks <> sk Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbCrLf & MDIRAMS.Bez(51) & vbCrLf & MDIRAMS.Bez(52), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST10.BackColor = Color.LightPink
            Exit Sub
        Else
            ST10.BackColor = Color.White
        End If


        If Val(ST11.Text) > Val(ST10.Text) Then
            ks = True
        Else
            ks = False
        End If

        If ks <> sk Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbCrLf & MDIRAMS.Bez(51) & vbCrLf & MDIRAMS.Bez(52), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST11.BackColor = Color.LightPink
            Exit Sub
        Else
            ST11.BackColor = Color.White
        End If

        If Val(ST12.Text) > Val(ST11.Text) Then
            ks = True
        Else
            ks = False
        End If

        If ks <> sk Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbCrLf & MDIRAMS.Bez(51) & vbCrLf & MDIRAMS.Bez(52), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST12.BackColor = Color.LightPink
            Exit Sub
        Else
            ST12.BackColor = Color.White
        End If


        If Val(ST13.Text) > Val(ST12.Text) Then
            ks = True
        Else
            ks = False
        End If

        If ks <> sk Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbCrLf & MDIRAMS.Bez(51) & vbCrLf & MDIRAMS.Bez(52), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST13.BackColor = Color.LightPink
            Exit Sub
        Else
            ST13.BackColor = Color.White
        End If


        If Val(ST14.Text) > Val(ST13.Text) Then
            ks = True
        Else
            ks = False
        End If

        If ks <> sk Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbCrLf & MDIRAMS.Bez(51) & vbCrLf & MDIRAMS.Bez(52), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST14.BackColor = Color.LightPink
            Exit Sub
        Else
            ST14.BackColor = Color.White
        End If


        If Val(ST15.Text) > Val(ST14.Text) Then
            ks = True
        Else
            ks = False
        End If

        If ks <> sk Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbCrLf & MDIRAMS.Bez(51) & vbCrLf & MDIRAMS.Bez(52), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST15.BackColor = Color.LightPink
            Exit Sub
        Else
            ST15.BackColor = Color.White
        End If


        If Val(ST16.Text) > Val(ST15.Text) Then
            ks = True
        Else
            ks = False
        End If

        If ks <> sk Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbCrLf & MDIRAMS.Bez(51) & vbCrLf & MDIRAMS.Bez(52), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST16.BackColor = Color.LightPink
            Exit Sub
        Else
            ST16.BackColor = Color.White
        End If


        ' Each of K1 to K6 may not exceed 255. A value above it tints the step field with the same
        ' number (K1 tints ST1), and the K field keeps its colour. This can turn a step field pink
        ' again after the direction checks set it white. Negative values and empty text, read as
        ' 0, pass.
        If Val(K1.Text) > 255 Then
            ST1.BackColor = Color.LightPink
            MessageBox.Show(MDIRAMS.Bez(50) & vbCrLf & MDIRAMS.Bez(53) & vbCrLf & MDIRAMS.Bez(54), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            ST1.BackColor = Color.White
        End If

        If Val(K2.Text) > 255 Then

            ST2.BackColor = Color.LightPink
            MessageBox.Show(MDIRAMS.Bez(50) & vbCrLf & MDIRAMS.Bez(53) & vbCrLf & MDIRAMS.Bez(54), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            ST2.BackColor = Color.White
        End If


        If Val(K3.Text) > 255 Then
            ST3.BackColor = Color.LightPink
            MessageBox.Show(MDIRAMS.Bez(50) & vbCrLf & MDIRAMS.Bez(53) & vbCrLf & MDIRAMS.Bez(54), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            ST3.BackColor = Color.White
        End If

        If Val(K4.Text) > 255 Then
            ST4.BackColor = Color.LightPink
            MessageBox.Show(MDIRAMS.Bez(50) & vbCrLf & MDIRAMS.Bez(53) & vbCrLf & MDIRAMS.Bez(54), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            ST4.BackColor = Color.White
        End If

        If Val(K5.Text) > 255 Then
            ST5.BackColor = Color.LightPink
            MessageBox.Show(MDIRAMS.Bez(50) & vbCrLf & MDIRAMS.Bez(53) & vbCrLf & MDIRAMS.Bez(54), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            ST5.BackColor = Color.White
        End If


        If Val(K6.Text) > 255 Then
            ST6.BackColor = Color.LightPink
            MessageBox.Show(MDIRAMS.Bez(50) & vbCrLf & MDIRAMS.Bez(53) & vbCrLf & MDIRAMS.Bez(54), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            ST6.BackColor = Color.White
        End If


        ' Reached only when all checks pass, so ks here equals sk, the direction set by ST1
        ' against ST0. Bez(19) is shown for rising and Bez(20) otherwise.
        If ks Then
            TXTkurve.Text = (MDIRAMS.Bez(19))
        Else
            TXTkurve.Text = (MDIRAMS.Bez(20))
        End If

        ' Substring(3, 2) takes the fourth and fifth characters of RAMSBASIC.TXTprozessor and
        ' throws ArgumentOutOfRangeException if that text is shorter than five characters.
        ' RBnachja is offered only when those characters read 47.
        If RAMSBASIC.TXTprozessor.Text.Substring(3, 2) = "47" Then
            RBnachja.Visible = True
        Else
            RBnachja.Visible = False
            CBschreiben.Visible = True
        End If

        Pkurve.Visible = True
        ' Setting Checked raises CheckedChanged only if RBnachnein was unchecked before. In that
        ' case RBnachnein_CheckedChanged clears every post-processing input and hides its panels,
        ' so the choices restart from the no option.
        RBnachnein.Checked = True
        CBschreiben.Visible = True
        Pnachbehandlung.Visible = True
    End Sub

    ''' <summary>
    ''' Runs on both check and uncheck, because it does not test RBnachja.Checked. CBschreiben
    ''' follows Pbei, which TXTfestwert_TextChanged and CBuebernahmeparameter_SelectedIndexChanged
    ''' make visible once a fixed value or a parameter has been given.
    ''' </summary>
    Private Sub RBnachja_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBnachja.CheckedChanged

        Pwie.Visible = True
        If Pbei.Visible Then
            CBschreiben.Visible = True
        Else
            CBschreiben.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Any change of selection reveals Puebernahme; among these handlers, only
    ''' RBnachnein_CheckedChanged hides it again.
    ''' </summary>
    Private Sub CBvonparameter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBvonparameter.SelectedIndexChanged
        Puebernahme.Visible = True

    End Sub

    ''' <summary>
    ''' Does not test RBFestwert.Checked, so it also runs when RBnachnein_CheckedChanged clears the
    ''' button, relabelling LBLfestwert with Bez(200) and showing TXTfestwert then too. Pfestwert
    ''' appears only while RBnachja is checked, whereas RBparameter_CheckedChanged shows it
    ''' unconditionally.
    ''' </summary>
    Private Sub RBFestwert_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBFestwert.CheckedChanged

        If RBnachja.Checked Then
            Pfestwert.Visible = True
        End If
        LBLfestwert.Text = MDIRAMS.Bez(200)
        TXTfestwert.Visible = True
        CBuebernahmeparameter.Visible = False
    End Sub

    ''' <summary>
    ''' Swaps the typed value for a choice from CBuebernahmeparameter under the Bez(37) label. Like
    ''' RBFestwert_CheckedChanged, it also runs on uncheck.
    ''' </summary>
    Private Sub RBparameter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBparameter.CheckedChanged

        Pfestwert.Visible = True

        LBLfestwert.Text = MDIRAMS.Bez(37)
        TXTfestwert.Visible = False
        CBuebernahmeparameter.Visible = True

    End Sub

    ''' <summary>
    ''' Any edit, including clearing the text, makes Pbei visible. That is why
    ''' RBnachnein_CheckedChanged hides Pbei only after it has cleared TXTfestwert.
    ''' </summary>
    Private Sub TXTfestwert_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXTfestwert.TextChanged
        Pbei.Visible = True
    End Sub

    Private Sub CBuebernahmeparameter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBuebernahmeparameter.SelectedIndexChanged
        Pbei.Visible = True

    End Sub

    ''' <summary>
    ''' Acts only on the check, not the uncheck. The order matters: clearing RBFestwert, RBparameter
    ''' and TXTfestwert can raise their handlers, which show Pfestwert and Pbei again, so the panels
    ''' are hidden only after those clears.
    ''' </summary>
    Private Sub RBnachnein_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBnachnein.CheckedChanged
        If RBnachnein.Checked Then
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
            CBschreiben.Visible = True
            RBadd.Checked = False
            RBsub.Checked = False
            TXTminus.Text = Nothing
            TXTfaktor.Text = Nothing
            CBlinpara.Text = Nothing
            Plinpara.Visible = False
            Paddsub.Visible = False
            Psub.Visible = False
            Pfaktor.Visible = False
            RBgk.Checked = False
            RBlin.Checked = False
            Pwie.Visible = False
            CBschreiben.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' CBschreiben is shown when this direction option is chosen; unchecking leaves it as it is.
    ''' </summary>
    Private Sub RBueberschreiten_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBueberschreiten.CheckedChanged
        If RBueberschreiten.Checked = True Then
            CBschreiben.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Mirrors RBueberschreiten_CheckedChanged for the other direction option.
    ''' </summary>
    Private Sub RBunterschreiten_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBunterschreiten.CheckedChanged
        If RBunterschreiten.Checked = True Then
            CBschreiben.Visible = True
        End If

    End Sub

    Private Sub TXTAnfang_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXTAnfang.TextChanged
        ' Comparing a String with Nothing treats Nothing as an empty string, so both tests mean
        ' the text is non-empty. The value must be numeric and contain no comma, so 12,5 is
        ' rejected. The message only warns: the text stays and is still passed on below.
        If TXTAnfang.Text > "" Or TXTAnfang.Text > Nothing Then
            If Not (IsNumeric(TXTAnfang.Text) And InStr(TXTAnfang.Text, ",") = 0) Then
                MessageBox.Show(MDIRAMS.Bez(21), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        End If
        ' Warns from five characters on, e.g. 12345, but does not trim or block the entry.
        If TXTAnfang.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.Bez(47), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        ' The end field is offered only once a start value exists, so clearing the start hides it
        ' again.
        If TXTAnfang.Text > "" Then
            LBLende.Visible = True
            TXTEnde.Visible = True
        Else
            LBLende.Visible = False
            TXTEnde.Visible = False
        End If
        ' The start value is copied to RAMSBASIC.MBA2 and FRMKALIkor2 on every change, including
        ' empty, non-numeric or over-long text.
        RAMSBASIC.MBA2.Text = TXTAnfang.Text
        FRMKALIkor2.TXTAnfang.Text = (TXTAnfang.Text)
        ' The steps follow a change of the start.
        TXTEnde_TextChanged(sender, e)
    End Sub
    ''' <summary>
    ''' Follows the same pattern as the start value. Over ten characters, e.g. eleven, only warns. A
    ''' non-empty unit reveals the parameter choice, and the text is mirrored into
    ''' RAMSBASIC.Einheit2 and FRMKALIkor2 on every change, whatever its length.
    ''' </summary>
    Private Sub TXTunit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXTunit.TextChanged
        If TXTunit.Text.Length > 10 Then
            MessageBox.Show(MDIRAMS.Bez(48), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        If TXTunit.Text > "" Then
            LBLparameter.Visible = True
            CBparameter.Visible = True
        Else
            LBLparameter.Visible = False
            CBparameter.Visible = False
        End If
        RAMSBASIC.Einheit2.Text = TXTunit.Text
        FRMKALIkor2.TXTunit.Text = (TXTunit.Text)
    End Sub


End Class

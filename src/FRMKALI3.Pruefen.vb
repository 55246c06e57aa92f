' Checks the values in the ST0 to ST16 and K1 to K6 boxes when CBok is clicked, and shows the
' follow-up controls only if every check passes. ST0 is first snapped to a multiple of 8. The step
' from ST0 to ST1 then fixes a direction, and every later neighbouring pair must follow it. K1 to
' K6 are then each limited to 255. The first failure shows a warning, turns a box pink and ends
' the handler; on success, TXTkurve gets the direction and RBnachja's visibility follows
' RAMSBASIC.TXTprozessor.
Imports System.Math


Partial Public Class FRMKALI3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every check leaves through Exit Sub on its first failure, so at most one box turns pink per
    ''' click. Boxes after it keep whatever colour they had. The message texts and caption all come
    ''' from MDIRAMS.Bez by index.
    ''' </summary>
    Public Sub CBok_Click(ByVal sender As System.Object, _
                          ByVal e As System.EventArgs) _
                          Handles CBok.Click

        ' NULL holds the direction of the pair being compared: True when the later box is strictly
        ' greater than the earlier one. Its initial value is always overwritten before it is read.
        Dim NULL As Boolean = True
        ' EINS holds the reference direction from ST1 against ST0 and is not changed after that
        ' first comparison.
        Dim EINS As Boolean = True

        ' Math.Round uses banker's rounding, so a midpoint goes to the even multiple: 12 / 8 = 1.5
        ' gives 16, and 20 / 8 = 2.5 also gives 16. Val reads empty or non-numeric text as 0. The
        ' rounded value is written back before ST1 is compared against it.
        ST0.Text = CStr(Round(Val(ST0.Text) / 8) * 8)


        ' A strictly greater ST1 means rising; an equal or smaller ST1 means falling. For example,
        ' ST0 = 100 becomes 96 because 12.5 rounds to 12, and then ST1 = 120 sets rising.
        If Val(ST1.Text) > Val(ST0.Text) Then
            NULL = True
            EINS = True
        Else
            NULL = False
            EINS = False
        End If

        ' ST1 is never marked by this chain. The ST0/ST1 pair defines the direction, so it cannot
        ' disagree with it, and checking starts at ST2.
        If Val(ST2.Text) > Val(ST1.Text) Then
            NULL = True
        Else
            NULL = False
        End If

        ' A mismatch means the pair breaks the direction. Rising with ST1 = 120 and ST2 = 120
        ' gives NULL False against EINS True, so the warning fires. Falling with ST1 = 96 and ST2
        ' = 96 passes, because 96 is not greater than 96.
        If NULL <> EINS Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbNewLine & MDIRAMS.Bez(51) & vbNewLine & MDIRAMS.Bez(52), MDIRAMS.Bez(22), _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Only the later box of the failing pair is marked. A passing box is reset to white,
            ' so a corrected value clears its old mark.
            ST2.BackColor = Color.LightPink
            Exit Sub
        Else : ST2.BackColor = Color.White
        End If

        ' The same compare-and-match block repeats for each pair up to ST16/ST15. All fifteen
        ' blocks reuse NULL against the fixed EINS, so a change to the rule must be made in each
        ' one.
        If Val(ST3.Text) > Val(ST2.Text) Then
            NULL = True
        Else
            NULL = False
        End If
        If NULL <> EINS Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbNewLine & MDIRAMS.Bez(51) & vbNewLine & MDIRAMS.Bez(52), MDIRAMS.Bez(22), _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ST3.BackColor = Color.LightPink
            Exit Sub
        Else : ST3.BackColor = Color.White
        End If

        If Val(ST4.Text) > Val(ST3.Text) Then
            NULL = True
        Else
            NULL = False
        End If
        If NULL <> EINS Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbNewLine & MDIRAMS.Bez(51) & vbNewLine & MDIRAMS.Bez(52), MDIRAMS.Bez(22), _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)

            ST4.BackColor = Color.LightPink
            Exit Sub
        Else : ST4.BackColor = Color.White
        End If

        If Val(ST5.Text) > Val(ST4.Text) Then
            NULL = True
        Else
            NULL = False
        End If
        If NULL <> EINS Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbNewLine & MDIRAMS.Bez(51) & vbNewLine & MDIRAMS.Bez(52), MDIRAMS.Bez(22), _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ST5.BackColor = Color.LightPink
            Exit Sub
        Else : ST5.BackColor = Color.White
        End If

        If Val(ST6.Text) > Val(ST5.Text) Then
            NULL = True
        Else
            NULL = False
        End If
        If NULL <> EINS Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbNewLine & MDIRAMS.Bez(51) & vbNewLine & MDIRAMS.Bez(52), MDIRAMS.Bez(22), _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ST6.BackColor = Color.LightPink
            Exit Sub
        Else : ST6.BackColor = Color.White
        End If

        If Val(ST7.Text) > Val(ST6.Text) Then
            NULL = True
        Else
            NULL = False
        End If
        If NULL <> EINS Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbNewLine & MDIRAMS.Bez(51) & vbNewLine & MDIRAMS.Bez(52), MDIRAMS.Bez(22), _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ST7.BackColor = Color.LightPink
            Exit Sub
        Else : ST7.BackColor = Color.White
        End If

        If Val(ST8.Text) > Val(ST7.Text) Then
            NULL = True
        Else
            NULL = False
        End If
        If NULL <> EINS Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbNewLine & MDIRAMS.Bez(51) & vbNewLine & MDIRAMS.Bez(52), MDIRAMS.Bez(22), _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ST8.BackColor = Color.LightPink
            Exit Sub
        Else : ST8.BackColor = Color.White
        End If

        If Val(ST9.Text) > Val(ST8.Text) Then
            NULL = True
        Else
            NULL = False
        End If
        If NULL <> EINS Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbNewLine & MDIRAMS.Bez(51) & vbNewLine & MDIRAMS.Bez(52), MDIRAMS.Bez(22), _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ST9.BackColor = Color.LightPink
            Exit Sub
        Else : ST9.BackColor = Color.White
        End If

        If Val(ST10.Text) > Val(ST9.Text) Then
            NULL = True
        Else
            NULL = False
        End If
        If NULL <> EINS Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbNewLine & MDIRAMS.Bez(51) & vbNewLine & MDIRAMS.Bez(52), MDIRAMS.Bez(22), _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ST10.BackColor = Color.LightPink
            Exit Sub
        Else : ST10.BackColor = Color.White
        End If

        If Val(ST11.Text) > Val(ST10.Text) Then
            NULL = True
        Else
            NULL = False
        End If
        If NULL <> EINS Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbNewLine & MDIRAMS.Bez(51) & vbNewLine & MDIRAMS.Bez(52), MDIRAMS.Bez(22), _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ST11.BackColor = Color.LightPink
            Exit Sub
        Else : ST11.BackColor = Color.White
        End If

        If Val(ST12.Text) > Val(ST11.Text) Then
            NULL = True
        Else
            NULL = False
        End If
        If NULL <> EINS Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbNewLine & MDIRAMS.Bez(51) & vbNewLine & MDIRAMS.Bez(52), MDIRAMS.Bez(22), _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ST12.BackColor = Color.LightPink
            Exit Sub
        Else : ST12.BackColor = Color.White
        End If

        If Val(ST13.Text) > Val(ST12.Text) Then
            NULL = True
        Else
            NULL = False
        End If
        If NULL <> EINS Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbNewLine & MDIRAMS.Bez(51) & vbNewLine & MDIRAMS.Bez(52), MDIRAMS.Bez(22), _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ST13.BackColor = Color.LightPink
            Exit Sub
        Else : ST13.BackColor = Color.White
        End If

        If Val(ST14.Text) > Val(ST13.Text) Then
            NULL = True
        Else
            NULL = False
        End If
        If NULL <> EINS Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbNewLine & MDIRAMS.Bez(51) & vbNewLine & MDIRAMS.Bez(52), MDIRAMS.Bez(22), _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ST14.BackColor = Color.LightPink
            Exit Sub
        Else : ST14.BackColor = Color.White
        End If
        If Val(ST15.Text) > Val(ST14.Text) Then
            NULL = True
        Else
            NULL = False
        End If
        If NULL <> EINS Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbNewLine & MDIRAMS.Bez(51) & vbNewLine & MDIRAMS.Bez(52), MDIRAMS.Bez(22), _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ST15.BackColor = Color.LightPink
            Exit Sub
        Else : ST15.BackColor = Color.White
        End If
        ' Getting past this last pair means NULL equals EINS, which the label choice further down
        ' relies on.
        If Val(ST16.Text) > Val(ST15.Text) Then
            NULL = True
        Else
            NULL = False
        End If
        If NULL <> EINS Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbNewLine & MDIRAMS.Bez(51) & vbNewLine & MDIRAMS.Bez(52), MDIRAMS.Bez(22), _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ST16.BackColor = Color.LightPink
            Exit Sub
        Else : ST16.BackColor = Color.White
        End If



        ' The limits run only after the whole ST chain has passed. A K box over 255 marks the
        ' matching ST box, not the K box itself. Val reads empty text as 0, so an empty K box
        ' passes.
        If Val(K1.Text) > 255 Then
            ST1.BackColor = Color.LightPink
            MessageBox.Show(MDIRAMS.Bez(50) & vbNewLine & MDIRAMS.Bez(53) & vbNewLine & MDIRAMS.Bez(54), MDIRAMS.Bez(22), _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Warning)
            Exit Sub
        Else
            ST1.BackColor = Color.White
        End If


        If Val(K2.Text) > 255 Then
            ST2.BackColor = Color.LightPink
            MessageBox.Show(MDIRAMS.Bez(50) & vbNewLine & MDIRAMS.Bez(53) & vbNewLine & MDIRAMS.Bez(54), MDIRAMS.Bez(22), _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Warning)
            Exit Sub
        Else
            ST2.BackColor = Color.White
        End If


        If Val(K3.Text) > 255 Then
            ST3.BackColor = Color.LightPink
            MessageBox.Show(MDIRAMS.Bez(50) & vbNewLine & MDIRAMS.Bez(53) & vbNewLine & MDIRAMS.Bez(54), MDIRAMS.Bez(22), _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Warning)
            Exit Sub
        Else
            ST3.BackColor = Color.White
        End If


        If Val(K4.Text) > 255 Then
            ST4.BackColor = Color.LightPink
            MessageBox.Show(MDIRAMS.Bez(50) & vbNewLine & MDIRAMS.Bez(53) & vbNewLine & MDIRAMS.Bez(54), MDIRAMS.Bez(22), _
                             MessageBoxButtons.OK, _
                             MessageBoxIcon.Warning)
            Exit Sub
        Else
            ST4.BackColor = Color.White
        End If

        If Val(K5.Text) > 255 Then
            ST5.BackColor = Color.LightPink
            MessageBox.Show(MDIRAMS.Bez(50) & vbNewLine & MDIRAMS.Bez(53) & vbNewLine & MDIRAMS.Bez(54), MDIRAMS.Bez(22), _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Warning)
            Exit Sub
        Else
            ST5.BackColor = Color.White
        End If


        If Val(K6.Text) > 255 Then
            ST6.BackColor = Color.LightPink
            MessageBox.Show(MDIRAMS.Bez(50) & vbNewLine & MDIRAMS.Bez(53) & vbNewLine & MDIRAMS.Bez(54), MDIRAMS.Bez(22), _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Warning)
            Exit Sub
        Else
            ST6.BackColor = Color.White
        End If

        ' Every mismatch has already left the handler, so NULL matches EINS here. Bez(19) is shown
        ' for a rising series, and Bez(20) for a falling one or an ST1 equal to ST0.
        If NULL = True Then
            TXTkurve.Text = MDIRAMS.Bez(19)
        Else
            TXTkurve.Text = MDIRAMS.Bez(20)
        End If


        ' Substring(3, 2) takes the fourth and fifth characters of the processor text. It throws
        ' ArgumentOutOfRangeException if that text has fewer than five characters.
        If RAMSBASIC.TXTprozessor.Text.Substring(3, 2) = "47" Then
            RBnachja.Visible = True
        Else
            RBnachja.Visible = False
            CBschreiben.Visible = True
        End If


        ' These steps run in both processor cases. Each successful click shows Pkurve and
        ' Pnachbehandlung and resets the choice to RBnachnein.
        Pkurve.Visible = True
        RBnachnein.Checked = True
        CBschreiben.Visible = True
        Pnachbehandlung.Visible = True

    End Sub


End Class

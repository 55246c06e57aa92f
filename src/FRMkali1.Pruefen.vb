' Checks and prepares the form's calibration entries and builds the frame sent to the device. On
' OK, CBok_Click snaps the start value to a multiple of 8, requires the sixteen ST values to run
' in one direction from it and the six K values to stay at or below 255, then shows the curve type
' and the follow-up panels. The option handlers reveal the input panels one after another as the
' user fills them. Switching between threshold and linear mode clears and hides the other mode's
' inputs. S4 packs the parameter index, start, end and unit into a 21-byte frame with an XOR
' checksum and hands it to RAMSBASIC.PLesenSchreiben.
Imports System.Math
Imports Microsoft.VisualBasic

Partial Public Class FRMkali1
    Inherits System.Windows.Forms.Form

#Region "Vorbereitung Senden"
    ''' <summary>
    ''' Validates in a fixed order and stops at the first failure with a message built from
    ''' MDIRAMS.Bez and a pink field. Fields after the failing one keep whatever color they had.
    ''' Pkurve and Pnachbehandlung are shown only once every check has passed.
    ''' </summary>
    Private Sub CBok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBok.Click
        'auf Abteiler von 8 rufen
        Dim f1 As Boolean = True '100% true
        ' f2 records the direction set by ST1 against the snapped ST0 and is not changed
        ' afterwards, while f1 holds the direction of each following pair.
        Dim f2 As Boolean = True 'Grenzkurve


        ' Snaps the start point to the nearest multiple of 8 and writes it back before ST1 is
        ' compared, e.g. 13 becomes 16. Math.Round rounds halves to even, so 12 gives 16 and 20
        ' also gives 16. Val reads text that is not a number as 0, as in the calls below.
        ST0.Text = Round(Val(ST0.Text) / 8) * 8

        'ST1
        If Val(ST1.Text) > Val(ST0.Text) Then
            f1 = True
            f2 = True
        Else
            ' ST1 equal to ST0 counts as not rising, so the whole series must then be non-rising.
            ' Equal neighbours are allowed in that direction but never in a rising one, where each
            ' value must be strictly greater than the one before.
            f1 = False
            f2 = False
        End If


        'ST2
        If Val(ST2.Text) > Val(ST1.Text) Then
            f1 = True
        Else
            f1 = False
        End If
        ' Example: ST0 16 and ST1 20 set f2 True; ST2 18 gives f1 False, so ST2 turns pink and the
        ' check ends. ST1 is never marked by these direction checks, since it defines the
        ' direction.
        If f1 <> f2 Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbCrLf & MDIRAMS.Bez(51) & vbCrLf & MDIRAMS.Bez(52), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST2.BackColor = Color.LightPink
            Exit Sub
        Else
            ST2.BackColor = Color.White
        End If

        'ST3
        If Val(ST3.Text) > Val(ST2.Text) Then
            f1 = True
        Else
            f1 = False
        End If
        If f1 <> f2 Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbCrLf & MDIRAMS.Bez(51) & vbCrLf & MDIRAMS.Bez(52), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST3.BackColor = Color.LightPink
            Exit Sub
        Else
            ST3.BackColor = Color.White
        End If

        'ST4
        If Val(ST4.Text) > Val(ST3.Text) Then
            f1 = True
        Else
            f1 = False
        End If
        If f1 <> f2 Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbCrLf & MDIRAMS.Bez(51) & vbCrLf & MDIRAMS.Bez(52), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST4.BackColor = Color.LightPink
            Exit Sub
        Else
            ST4.BackColor = Color.White
        End If

        'ST5
        If Val(ST5.Text) > Val(ST4.Text) Then
            f1 = True
        Else
            f1 = False
        End If
        If f1 <> f2 Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbCrLf & MDIRAMS.Bez(51) & vbCrLf & MDIRAMS.Bez(52), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST5.BackColor = Color.LightPink
            Exit Sub
        Else
            ST5.BackColor = Color.White
        End If

        'ST6
        If Val(ST6.Text) > Val(ST5.Text) Then
            f1 = True
        Else
            f1 = False
        End If
        If f1 <> f2 Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbCrLf & MDIRAMS.Bez(51) & vbCrLf & MDIRAMS.Bez(52), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST6.BackColor = Color.LightPink
            Exit Sub
        Else
            ST6.BackColor = Color.White
        End If


        'ST7
        If Val(ST7.Text) > Val(ST6.Text) Then
            f1 = True
        Else
            f1 = False
        End If
        If f1 <> f2 Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbCrLf & MDIRAMS.Bez(51) & vbCrLf & MDIRAMS.Bez(52), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST7.BackColor = Color.LightPink
            Exit Sub
        Else
            ST7.BackColor = Color.White
        End If

        'ST8
        If Val(ST8.Text) > Val(ST7.Text) Then
            f1 = True
        Else
            f1 = False
        End If
        If f1 <> f2 Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbCrLf & MDIRAMS.Bez(51) & vbCrLf & MDIRAMS.Bez(52), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST8.BackColor = Color.LightPink
            Exit Sub
        Else
            ST8.BackColor = Color.White
        End If

        'ST9
        If Val(ST9.Text) > Val(ST8.Text) Then
            f1 = True
        Else
            f1 = False
        End If
        If f1 <> f2 Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbCrLf & MDIRAMS.Bez(51) & vbCrLf & MDIRAMS.Bez(52), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST9.BackColor = Color.LightPink
            Exit Sub
        Else
            ST9.BackColor = Color.White
        End If

        'ST10
        If Val(ST10.Text) > Val(ST9.Text) Then
            f1 = True
        Else
            f1 = False
        End If
        If f1 <> f2 Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbCrLf & MDIRAMS.Bez(51) & vbCrLf & MDIRAMS.Bez(52), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST10.BackColor = Color.LightPink
            Exit Sub
        Else
            ST10.BackColor = Color.White
        End If

        'ST11
        If Val(ST11.Text) > Val(ST10.Text) Then
            f1 = True
        Else
            f1 = False
        End If
        If f1 <> f2 Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbCrLf & MDIRAMS.Bez(51) & vbCrLf & MDIRAMS.Bez(52), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST11.BackColor = Color.LightPink
            Exit Sub
        Else
            ST11.BackColor = Color.White
        End If

        'ST12
        If Val(ST12.Text) > Val(ST11.Text) Then
            f1 = True
        Else
            f1 = False
        End If
        If f1 <> f2 Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbCrLf & MDIRAMS.Bez(51) & vbCrLf & MDIRAMS.Bez(52), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST12.BackColor = Color.LightPink
            Exit Sub
        Else
            ST12.BackColor = Color.White
        End If

        'ST13
        If Val(ST13.Text) > Val(ST12.Text) Then
            f1 = True
        Else
            f1 = False
        End If
        If f1 <> f2 Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbCrLf & MDIRAMS.Bez(51) & vbCrLf & MDIRAMS.Bez(52), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST13.BackColor = Color.LightPink
            Exit Sub
        Else
            ST13.BackColor = Color.White
        End If

        'ST14
        If Val(ST14.Text) > Val(ST13.Text) Then
            f1 = True
        Else
            f1 = False
        End If
        If f1 <> f2 Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbCrLf & MDIRAMS.Bez(51) & vbCrLf & MDIRAMS.Bez(52), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST14.BackColor = Color.LightPink
            Exit Sub
        Else
            ST14.BackColor = Color.White
        End If


        'ST15
        If Val(ST15.Text) > Val(ST14.Text) Then
            f1 = True
        Else
            f1 = False
        End If
        If f1 <> f2 Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbCrLf & MDIRAMS.Bez(51) & vbCrLf & MDIRAMS.Bez(52), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST15.BackColor = Color.LightPink
            Exit Sub
        Else
            ST15.BackColor = Color.White
        End If


        'ST16
        If Val(ST16.Text) > Val(ST15.Text) Then
            f1 = True
        Else
            f1 = False
        End If
        If f1 <> f2 Then
            MessageBox.Show(MDIRAMS.Bez(50) & vbCrLf & MDIRAMS.Bez(51) & vbCrLf & MDIRAMS.Bez(52), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST16.BackColor = Color.LightPink
            Exit Sub
        Else
            ST16.BackColor = Color.White
        End If


        ' Each of K1 to K6 must be at most 255, and the first one above that fails the check. Text
        ' that Val reads as 0 or as a negative number passes.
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


        ' Every direction check has passed at this point, so f1 equals f2 and gives the series
        ' direction: Bez(19) for rising, Bez(20) otherwise.
        If f1 Then
            TXTkurve.Text = MDIRAMS.Bez(19)
        Else
            TXTkurve.Text = MDIRAMS.Bez(20)
        End If

        Pkurve.Visible = True

        ' TXTprozessor needs at least five characters, because Substring(3, 2) throws otherwise.
        ' When its fourth and fifth characters are "47", the RBnachja option is offered.
        If RAMSBASIC.TXTprozessor.Text.Substring(3, 2) = "47" Then
            RBnachja.Visible = True
        Else
            RBnachja.Visible = False
            CBschreiben.Visible = True
        End If
        ' RBnachnein starts checked, and CBschreiben is visible after either branch.
        RBnachnein.Checked = True
        CBschreiben.Visible = True

        Pnachbehandlung.Visible = True

    End Sub
#End Region
#Region "Vorparametrierung"

    ''' <summary>
    ''' Switching to threshold mode clears the linear-mode inputs and hides their panels. The hides
    ''' come after the clears because clearing TXTminus and TXTfaktor can raise their TextChanged
    ''' handlers, which would show Pfaktor and Paddsub again.
    ''' </summary>
    Private Sub RBgk_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBgk.CheckedChanged
        If RBgk.Checked Then
            Pgrenzwert.Visible = True
            RBadd.Checked = False
            RBsub.Checked = False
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
        ' Runs on both check and uncheck; the write button stays offered only while Pbei is shown.
        If Pbei.Visible = False Then
            CBschreiben.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Switching to linear mode clears the threshold inputs and hides their panels. The four panels
    ''' are hidden a second time after the clears, so they end hidden whatever the clearing steps
    ''' trigger.
    ''' </summary>
    Private Sub RBlin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBlin.CheckedChanged
        If RBlin.Checked Then
            Plinpara.Visible = True
            Pgrenzwert.Visible = False
            Puebernahme.Visible = False
            Pfestwert.Visible = False
            Pbei.Visible = False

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
        ' CBschreiben stays offered only while Paddsub is visible, and the linear chain below
        ' reaches Paddsub through TXTfaktor.
        If Paddsub.Visible = False Then
            CBschreiben.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Together with the next handlers this reveals the linear-mode panels in order: a CBlinpara
    ''' choice shows Psub, text in TXTminus shows Pfaktor, text in TXTfaktor shows Paddsub, and
    ''' checking RBadd or RBsub shows CBschreiben. These handlers only ever show panels; hiding is
    ''' left to RBgk and RBlin.
    ''' </summary>
    Private Sub CBlinpara_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBlinpara.SelectedIndexChanged
        Psub.Visible = True
    End Sub

    Private Sub TXTminus_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXTminus.TextChanged
        Pfaktor.Visible = True
    End Sub

    Private Sub TXTfaktor_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXTfaktor.TextChanged
        Paddsub.Visible = True
    End Sub

    ''' <summary>
    ''' Only the checked state acts, since unchecking RBadd, as RBgk does, raises this event too.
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
#End Region
#Region "Senden"
    ''' <summary>
    ''' Frame layout: bytes 0 and 1 are 's' and '4', byte 2 is the parameter index, bytes 3 to 5
    ''' hold the start, bytes 6 to 8 the end, and bytes 9 to 19 the unit padded with '$'. Byte 20 is
    ''' the XOR of bytes 0 to 19.
    ''' </summary>
    Public Sub S4()
        Dim i As Integer
        Dim LRC As Byte
        Dim sendarray(20) As Byte
        ' The encoding below holds 0 to 2047, so the range is sent within those bounds.
        Dim Anfang As Double = Math.Min(Math.Max(Val(TXTAnfang.Text), 0), 2047)
        Dim Ende As Double = Math.Min(Math.Max(Val(TXTEnde.Text), 0), 2047)
        sendarray(0) = 115 's
        sendarray(1) = 52 '4
        ' A selection is required, because a SelectedIndex of -1 does not fit in a Byte and raises
        ' an OverflowException.
        sendarray(2) = CBparameter.SelectedIndex
        ' Above 255 the value is split into quotient and remainder by 8 with flag '1', e.g. 300
        ' gives 37, 4, '1'. Otherwise the value goes in byte 3 followed by '0', '0'.
        If Anfang > 255 Then
            ' At the upper bound 2047 this gives 255 and 7, so the quotient still fits in one
            ' byte. A fraction from Val is floored by Int for the quotient, while a value of 255
            ' or less is rounded when stored as a byte.
            sendarray(3) = Int(Anfang / 8)
            sendarray(4) = Anfang Mod 8
            sendarray(5) = 49 '1
        Else
            sendarray(3) = Anfang
            sendarray(4) = 48
            sendarray(5) = 48
        End If
        ' The end value uses the same three-byte scheme, e.g. 40 gives 40, '0', '0'.
        If Ende > 255 Then
            sendarray(6) = Int(Ende / 8)
            sendarray(7) = Ende Mod 8
            sendarray(8) = 49 '1
        Else
            sendarray(6) = Ende
            sendarray(7) = 48
            sendarray(8) = 48
        End If
        ' There is room for 11 unit characters; any further ones are not sent.
        For i = 9 To 9 + Math.Min(TXTunit.Text.Length, 11) - 1
            sendarray(i) = Asc(TXTunit.Text.Substring(i - 9, 1))
        Next
        ' Pads from the first unused position up to byte 19. For example, unit "mV" fills bytes 9
        ' and 10 and puts '$' in 11 to 19; with 11 or more characters this loop does not run.
        For i = 9 + TXTunit.Text.Length To 19
            sendarray(i) = 36 '$
        Next

        LRC = 0
        For i = 0 To 19
            ' XOR over the 20 data bytes, so the XOR of all 21 bytes, checksum included, comes out
            ' 0.
            LRC = LRC Xor sendarray(i)
        Next
        sendarray(20) = LRC

        RAMSBASIC.PLesenSchreiben(sendarray, 2, 5, 5, 21)
    End Sub
#End Region

End Class

' Drives a calibration form: event handlers reveal panels one step at a time as the user picks a
' mode and fills in its fields, and S6 packs the entered range and unit into a checked byte
' packet. Checking RBgk or RBlin clears the other mode's inputs and hides its panels. Then
' TXTminus shows Pfaktor, TXTfaktor shows Paddsub, CBlinpara shows Psub, and RBadd or RBsub shows
' CBschreiben. S6 reads the form's current values and sends them through
' RAMSBASIC.PLesenSchreiben.
Option Strict Off
Option Explicit On

Partial Public Class FRMKALI3
    Inherits System.Windows.Forms.Form

#Region "Code"
    Private Sub ST16_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ST16.TextChanged
        If ST16.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.Bez(47), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Clearing the text raises TextChanged again with empty text, and that nested run
            ' hides CBok.
            ST16.Text = ""
        End If
        ' Input that is not numeric, or that contains a comma, is rejected; empty text is allowed.
        If Not (IsNumeric(ST16.Text) And InStr(ST16.Text, ",") = 0) And Not ST16.Text = Nothing Then
            MessageBox.Show(MDIRAMS.Bez(46), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ST16.Text = ""
        End If
        ' K16 shows the absolute difference between ST16 and ST15, e.g. 80 against 100 gives 20.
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

    Private Sub RBgk_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBgk.CheckedChanged
        If RBgk.Checked = True Then
            Pgrenzwert.Visible = True
            RBadd.Checked = False
            RBsub.Checked = False
            ' Clearing these fields can raise their own handlers, which show Pfaktor, Paddsub or
            ' Psub. The lines below hide those panels again, so this order must be kept.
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
        ' CBschreiben stays visible only while the panel it belongs to is shown.
        If Pbei.Visible = False Then CBschreiben.Visible = False
    End Sub

    Private Sub RBlin_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBlin.CheckedChanged
        If RBlin.Checked = True Then
            Plinpara.Visible = True
            ' Clearing fields here fires no handler that reveals a panel, so only the visibility
            ' set below applies.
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
        If Paddsub.Visible = False Then CBschreiben.Visible = False
    End Sub

    Private Sub TXTminus_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTminus.TextChanged
        Pfaktor.Visible = True
    End Sub

    Private Sub TXTfaktor_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTfaktor.TextChanged
        Paddsub.Visible = True
    End Sub

    Private Sub RBadd_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBadd.CheckedChanged
        If RBadd.Checked = True Then CBschreiben.Visible = True
    End Sub

    Private Sub RBsub_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBsub.CheckedChanged
        If RBsub.Checked = True Then CBschreiben.Visible = True
    End Sub

    Private Sub CBlinpara_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBlinpara.SelectedIndexChanged
        Psub.Visible = True
    End Sub
#End Region

#Region "Sub Routinen 16ter Kanal"
    Sub S6() 'Bearbeitung Parameter 54, FS-Kalibrierung
        Dim Z As Integer, CheckSumme As Byte
        Dim KOPFDATEN(20) As Byte
        ' The encoding below holds 0 to 2047, so the range is sent within those bounds.
        Dim Anfang As Double = Math.Min(Math.Max(Val(TXTAnfang.Text), 0), 2047)
        Dim Ende As Double = Math.Min(Math.Max(Val(TXTEnde.Text), 0), 2047)
        KOPFDATEN(0) = 115      's
        KOPFDATEN(1) = 54       '6
        ' A parameter must be selected: with none, SelectedIndex is -1 and CByte raises an
        ' overflow.
        KOPFDATEN(2) = CByte(CBparameter.SelectedIndex)
        ' Values above 255 are sent as the quotient by 8, the remainder and the flag '1', e.g.
        ' 1000 gives 125, 0, '1'.
        If Anfang > 255 Then
            ' Int truncates; the largest value, 2047, gives 255 and 7, so both still fit in a
            ' byte.
            KOPFDATEN(3) = Int(Anfang / 8)
            KOPFDATEN(4) = Anfang Mod 8
            KOPFDATEN(5) = 49       '1
        Else
            KOPFDATEN(3) = Anfang
            KOPFDATEN(4) = 48       '0
            KOPFDATEN(5) = 48       '0
        End If
        ' Ende uses the same scheme in bytes 6 to 8, e.g. 300 gives 37, 4, '1'.
        If Ende > 255 Then
            KOPFDATEN(6) = Int(Ende / 8)
            KOPFDATEN(7) = Ende Mod 8
            KOPFDATEN(8) = 49       '1
        Else
            KOPFDATEN(6) = Ende
            KOPFDATEN(7) = 48       '0
            KOPFDATEN(8) = 48       '0
        End If
        ' Up to 11 unit characters fill bytes 9 to 19 as character codes; longer text is cut off.
        For Z = 9 To 9 + Math.Min(TXTunit.Text.Length, 11) - 1
            KOPFDATEN(Z) = Asc(TXTunit.Text.Substring(Z - 9, 1))
        Next
        ' Unused unit bytes are padded with '$'. With 11 or more characters this loop does not
        ' run.
        For Z = 9 + TXTunit.Text.Length To 19
            KOPFDATEN(Z) = 36       '$
        Next Z
        ' Byte 20 holds the XOR of bytes 0 to 19, so XOR over all 21 bytes is zero.
        CheckSumme = 0
        For Z = 0 To 19
            CheckSumme = CheckSumme Xor KOPFDATEN(Z)
        Next
        KOPFDATEN(20) = CheckSumme
        RAMSBASIC.PLesenSchreiben(KOPFDATEN, 2, 5, 5, 21)
    End Sub
#End Region
End Class

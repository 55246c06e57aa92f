''' <summary>
''' Corrects the 17-point table on FRMKALI3 from one pair of entered values, TXTlaborwert and
''' TXTramswert. Each time the form becomes visible, it reads FRMKALI3's boxes into STP, MB16 and
''' DIFF and sets its captions from MDIRAMS.Bez. The LostFocus and TextChanged handlers enable the
''' three correction buttons only while both boxes hold text, and clear a box whose value is not
''' numeric or lies outside TXTAnfang to TXTEnde. Each correction finds both values in MB16,
''' interpolates an STP value for each, and reshapes STP by the gap between them. The result is
''' written to FRMKALI3's ST boxes, FRMKALI3.CBschreiben_Click runs, the inputs are cleared and
''' RAMSBASIC is shown again.
''' </summary>
Public Class FRMKALIkor3
    ''' <summary>
    ''' Curve values read from FRMKALI3's ST0 to ST16 boxes. The corrections change them in place
    ''' and write them back to the same boxes, interpolating with an offset of 400 taken off.
    ''' </summary>
    Public STP(16) As Double
    ''' <summary>
    ''' Search axis for both entered values, read from FRMKALI3's STP0 to STP16 boxes. The segment
    ''' search in the corrections expects it ascending.
    ''' </summary>
    Public MB16(16) As Double
    ''' <summary>
    ''' Steps between neighbouring points, read from K1 to K16 and used only by CBparallel. DIFF(k)
    ''' joins point k-1 to point k. DIFF(0) stays 0 and is never read.
    ''' </summary>
    Public DIFF(16) As Double
    ''' <summary>
    ''' Runs each time the form is shown, so the arrays follow later changes of FRMKALI3. CDbl
    ''' throws if any of the source boxes holds non-numeric text.
    ''' </summary>
    Private Sub FRMKALIkor3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        ' VisibleChanged also fires when the form is hidden, so this exit limits the reload to the
        ' moment the form is shown.
        If Not Visible Then Exit Sub
        TextBox1.Text = MDIRAMS.Bez(43)
        TextBox2.Text = MDIRAMS.Bez(44)
        TextBox3.Text = MDIRAMS.Bez(45)

        LBLganz.Text = MDIRAMS.Bez(34)
        LBLpartiell.Text = MDIRAMS.Bez(33)
        LBLparallel.Text = MDIRAMS.Bez(32)
        LBLAnfang.Text = MDIRAMS.Bez(39)
        LBLende.Text = MDIRAMS.Bez(40)
        LBLunit.Text = MDIRAMS.Bez(38)
        LBLparameter.Text = MDIRAMS.Bez(37)
        LBLlabor.Text = MDIRAMS.Bez(36)
        LBLRAMS.Text = MDIRAMS.Bez(35)
        Me.Text = MDIRAMS.Bez(194)
        CBganz.Text = MDIRAMS.Bez(34)
        CBpartiell.Text = MDIRAMS.Bez(33)
        CBparallel.Text = MDIRAMS.Bez(32)
        Button1.Text = MDIRAMS.Bez(31)
        CBback.Text = MDIRAMS.Bez(41)

        ' MB16 takes the STPn boxes and STP takes the STn boxes. The corrections search in MB16
        ' but rewrite only STP.
        MB16(0) = CDbl(FRMKALI3.STP0.Text)
        MB16(1) = CDbl(FRMKALI3.STP1.Text)
        MB16(2) = CDbl(FRMKALI3.STP2.Text)
        MB16(3) = CDbl(FRMKALI3.STP3.Text)
        MB16(4) = CDbl(FRMKALI3.STP4.Text)
        MB16(5) = CDbl(FRMKALI3.STP5.Text)
        MB16(6) = CDbl(FRMKALI3.STP6.Text)
        MB16(7) = CDbl(FRMKALI3.STP7.Text)
        MB16(8) = CDbl(FRMKALI3.STP8.Text)
        MB16(9) = CDbl(FRMKALI3.STP9.Text)
        MB16(10) = CDbl(FRMKALI3.STP10.Text)
        MB16(11) = CDbl(FRMKALI3.STP11.Text)
        MB16(12) = CDbl(FRMKALI3.STP12.Text)
        MB16(13) = CDbl(FRMKALI3.STP13.Text)
        MB16(14) = CDbl(FRMKALI3.STP14.Text)
        MB16(15) = CDbl(FRMKALI3.STP15.Text)
        MB16(16) = CDbl(FRMKALI3.STP16.Text)

        STP(0) = CDbl(FRMKALI3.ST0.Text)
        STP(1) = CDbl(FRMKALI3.ST1.Text)
        STP(2) = CDbl(FRMKALI3.ST2.Text)
        STP(3) = CDbl(FRMKALI3.ST3.Text)
        STP(4) = CDbl(FRMKALI3.ST4.Text)
        STP(5) = CDbl(FRMKALI3.ST5.Text)
        STP(6) = CDbl(FRMKALI3.ST6.Text)
        STP(7) = CDbl(FRMKALI3.ST7.Text)
        STP(8) = CDbl(FRMKALI3.ST8.Text)
        STP(9) = CDbl(FRMKALI3.ST9.Text)
        STP(10) = CDbl(FRMKALI3.ST10.Text)
        STP(11) = CDbl(FRMKALI3.ST11.Text)
        STP(12) = CDbl(FRMKALI3.ST12.Text)
        STP(13) = CDbl(FRMKALI3.ST13.Text)
        STP(14) = CDbl(FRMKALI3.ST14.Text)
        STP(15) = CDbl(FRMKALI3.ST15.Text)
        STP(16) = CDbl(FRMKALI3.ST16.Text)
        DIFF(1) = CDbl(FRMKALI3.K1.Text)
        DIFF(2) = CDbl(FRMKALI3.K2.Text)
        DIFF(3) = CDbl(FRMKALI3.K3.Text)
        DIFF(4) = CDbl(FRMKALI3.K4.Text)

        DIFF(5) = CDbl(FRMKALI3.K5.Text)
        DIFF(6) = CDbl(FRMKALI3.K6.Text)
        DIFF(7) = CDbl(FRMKALI3.K7.Text)
        DIFF(8) = CDbl(FRMKALI3.K8.Text)
        DIFF(9) = CDbl(FRMKALI3.K9.Text)
        DIFF(10) = CDbl(FRMKALI3.K10.Text)
        DIFF(11) = CDbl(FRMKALI3.K11.Text)
        DIFF(12) = CDbl(FRMKALI3.K12.Text)
        DIFF(13) = CDbl(FRMKALI3.K13.Text)
        DIFF(14) = CDbl(FRMKALI3.K14.Text)
        DIFF(15) = CDbl(FRMKALI3.K15.Text)
        DIFF(16) = CDbl(FRMKALI3.K16.Text)

        ' The start and end copied here are the limits that the LostFocus handlers check each
        ' entered value against.
        TXTAnfang.Text = FRMKALI3.TXTAnfang.Text
        TXTEnde.Text = FRMKALI3.TXTEnde.Text
        TXTunit.Text = FRMKALI3.TXTunit.Text
        TXTparameter.Text = FRMKALI3.CBparameter.Text

    End Sub

   
    ''' <summary>
    ''' Scales the whole curve so that the value interpolated at TXTlaborwert becomes the value
    ''' interpolated at TXTramswert. Every point keeps 400 as its fixed base.
    ''' </summary>
    Private Sub CBganz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBganz.Click
        Dim i As Integer
        Dim j As Integer
        Dim V_k As Double
        Dim V_STPa As Double
        Dim V_STPd As Double
        Dim V_MB16a As Double
        Dim V_MB16d As Double
        Dim V_STP As Double
        Dim V_MB16 As Double
        Dim V_MBerg As Double
        Dim V_STPerg As Double
        Dim V_MB16b As Double
        Dim V_STPe As Double
        Dim V_STPs As Double
        Dim V_MB16c As Double

        If FRMKALI3.TXTkurve.Text = MDIRAMS.Bez(19) Then
            ' The search needs MB16 ascending. The first point above the value closes the segment
            ' i-1 to i. A value equal to MB16(k) lands at the start of segment k to k+1 with a
            ' position of 0. The value must lie above MB16(0) so that i-1 is a valid index; one at
            ' the end of the range takes the last segment 15 to 16.
            For i = 0 To 16
                If MB16(i) > CDbl(TXTlaborwert.Text) Or i = 16 Then
                    V_STPa = STP(i)
                    V_STPd = STP(i - 1)
                    V_MB16a = MB16(i)
                    V_MB16d = MB16(i - 1)
                    j = i - 1
                    Exit For
                End If
            Next i
            ' The same search for TXTramswert picks its own segment, which may differ from the one
            ' found for TXTlaborwert.
            For i = 0 To 16
                If MB16(i) > CDbl(TXTramswert.Text) Or i = 16 Then
                    V_STPe = STP(i)
                    V_STPs = STP(i - 1)
                    V_MB16b = MB16(i)
                    V_MB16c = MB16(i - 1)
                    Exit For
                End If
            Next i
            ' V_k is the position of TXTlaborwert inside its segment in whole percent. With MB16
            ' values of 20 and 30 and an entry of 25, it is 100/10*5 = 50.
            V_k = Math.Round(100 / (V_MB16a - V_MB16d) * (CDbl(TXTlaborwert.Text) - V_MB16d), 0)
            ' V_STP is the interpolated STP value minus 400. With STP values of 1000 and 1400 and
            ' V_k of 50, it is 50*400/100+600 = 800. Math.Round without digits rounds halves to
            ' the even neighbour.
            V_STP = Math.Round(V_k * ((V_STPa - 400) - (V_STPd - 400)) / 100 + (V_STPd - 400))
            ' The same interpolation for TXTramswert. An entry of 27 in that segment gives V_MBerg
            ' 70 and V_MB16 70*400/100+600 = 880.
            V_MBerg = Math.Round(100 / (V_MB16b - V_MB16c) * (CDbl(TXTramswert.Text) - V_MB16c), 0)
            V_MB16 = Math.Round(V_MBerg * ((V_STPe - 400) - (V_STPs - 400)) / 100 + (V_STPs - 400))
            ' Ratio in percent between the two interpolated points. With 1200 and 1080 it is
            ' 111.11. A V_STP of 0 gives no ratio, and nothing is changed.
            If V_STP = 0 Then Exit Sub
            V_STPerg = 100 / V_STP * V_MB16
            For i = 0 To 16
                ' Each point's height above 400 grows by the ratio. With 110 percent, 1000 becomes
                ' 600*1.1+400 = 1060, and a point at 400 stays there.
                STP(i) = Math.Round((STP(i) - 400) / 100 * V_STPerg, 0) + 400
            Next

        Else
            For i = 0 To 16
                If MB16(i) > CDbl(TXTlaborwert.Text) Or i = 16 Then
                    V_STPa = STP(i)
                    V_STPd = STP(i - 1)
                    V_MB16a = MB16(i)
                    V_MB16d = MB16(i - 1)
                    j = i - 1
                    Exit For
                End If
            Next i
            For i = 0 To 16
                If MB16(i) > CDbl(TXTramswert.Text) Or i = 16 Then
                    V_STPe = STP(i)
                    V_STPs = STP(i - 1)
                    V_MB16b = MB16(i)
                    V_MB16c = MB16(i - 1)
                    Exit For
                End If
            Next i
            V_k = Math.Round(100 / (V_MB16a - V_MB16d) * (CDbl(TXTlaborwert.Text) - V_MB16d), 0)
            V_STP = Math.Round(V_k * ((V_STPa - 400) - (V_STPd - 400)) / 100 + (V_STPd - 400))
            V_MBerg = Math.Round(100 / (V_MB16b - V_MB16c) * (CDbl(TXTramswert.Text) - V_MB16c), 0)
            V_MB16 = Math.Round(V_MBerg * ((V_STPe - 400) - (V_STPs - 400)) / 100 + (V_STPs - 400))
            If V_STP = 0 Then Exit Sub
            V_STPerg = 100 / V_STP * V_MB16
            For i = 0 To 16
                STP(i) = Math.Round((STP(i) - 400) / 100 * V_STPerg, 0) + 400
            Next
        End If
        ' Only the ST0 box is rounded to a multiple of 8, and STP(0) itself keeps its value. With
        ' 1060, 1060/8 = 132.5 rounds to the even 132, giving 1056.
        FRMKALI3.ST0.Text = Math.Round(STP(0) / 8) * 8
        FRMKALI3.ST1.Text = STP(1)
        FRMKALI3.ST2.Text = STP(2)
        FRMKALI3.ST3.Text = STP(3)
        FRMKALI3.ST4.Text = STP(4)

        FRMKALI3.ST5.Text = STP(5)
        FRMKALI3.ST6.Text = STP(6)
        FRMKALI3.ST7.Text = STP(7)
        FRMKALI3.ST8.Text = STP(8)
        FRMKALI3.ST9.Text = STP(9)
        FRMKALI3.ST10.Text = STP(10)
        FRMKALI3.ST11.Text = STP(11)
        FRMKALI3.ST12.Text = STP(12)
        FRMKALI3.ST13.Text = STP(13)
        FRMKALI3.ST14.Text = STP(14)
        FRMKALI3.ST15.Text = STP(15)
        FRMKALI3.ST16.Text = STP(16)

        ' Runs FRMKALI3's CBschreiben_Click handler directly, with 2 as sender and no event data.
        ' It is called after every ST box holds the new values, so it sees the whole corrected
        ' curve.
        FRMKALI3.CBschreiben_Click(2, Nothing)
        ' Clearing the boxes fires their TextChanged handlers, which turn the three buttons off
        ' before the form is next shown.
        TXTlaborwert.Text = ""
        TXTramswert.Text = ""
        ' Hide keeps this instance and its arrays. The next showing reloads them from FRMKALI3,
        ' which by then holds the written values.
        Me.Hide()
        RAMSBASIC.Show()
    End Sub


    ''' <summary>
    ''' Moves point j by the gap between the two interpolated values, then rebuilds every other
    ''' point from DIFF. The curve shifts as a whole and takes its step sizes from DIFF, not from
    ''' its previous spacing.
    ''' </summary>
    Private Sub CBparallel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBparallel.Click
        Dim i As Integer
        Dim j As Integer
        Dim V_k As Double
        Dim V_STPa As Double
        Dim V_STPd As Double
        Dim V_MB16a As Double
        Dim V_MB16d As Double
        Dim V_STP As Double
        Dim V_MB16 As Double
        Dim V_MBerg As Double
        Dim V_MB16b As Double
        Dim V_STPe As Double
        Dim V_STPs As Double
        Dim V_MB16c As Double

        If FRMKALI3.TXTkurve.Text = MDIRAMS.Bez(19) Then
            For i = 0 To 16
                If MB16(i) > CDbl(TXTlaborwert.Text) Or i = 16 Then
                    V_STPa = STP(i)
                    V_STPd = STP(i - 1)
                    V_MB16a = MB16(i)
                    V_MB16d = MB16(i - 1)
                    ' j comes from the TXTlaborwert search only. It is the lower point of that
                    ' segment, from 0 to 15.
                    j = i - 1

                    Exit For
                End If
            Next i
            For i = 0 To 16
                If MB16(i) > CDbl(TXTramswert.Text) Or i = 16 Then
                    V_STPe = STP(i)
                    V_STPs = STP(i - 1)
                    V_MB16b = MB16(i)
                    V_MB16c = MB16(i - 1)
                    Exit For
                End If
            Next i
            V_k = Math.Round(100 / (V_MB16a - V_MB16d) * (CDbl(TXTlaborwert.Text) - V_MB16d), 0)
            V_STP = Math.Round(V_k * ((V_STPa - 400) - (V_STPd - 400)) / 100 + (V_STPd - 400))
            V_MBerg = Math.Round(100 / (V_MB16b - V_MB16c) * (CDbl(TXTramswert.Text) - V_MB16c), 0)
            V_MB16 = Math.Round(V_MBerg * ((V_STPe - 400) - (V_STPs - 400)) / 100 + (V_STPs - 400))
            ' Both interpolated values carry the same 400 offset, so V_MB16 - V_STP is the plain
            ' gap between them. With 880 and 800, STP(j) rises by 80.
            STP(j) = STP(j) + V_MB16 - V_STP
            ' Points below j are rebuilt downward, each from its upper neighbour, so the loop must
            ' run from j-1 toward 0. With j = 0 it does nothing.
            For i = j - 1 To 0 Step -1
                STP(i) = STP(i + 1) - DIFF(i + 1)
            Next i
            ' Points above j are rebuilt upward, each from its lower neighbour. Since j is at most
            ' 15, STP(16) is always rebuilt.
            For i = j + 1 To 16
                STP(i) = STP(i - 1) + DIFF(i)
            Next i
        Else
            For i = 0 To 16
                If MB16(i) > CDbl(TXTlaborwert.Text) Or i = 16 Then
                    V_STPa = STP(i)
                    V_STPd = STP(i - 1)
                    V_MB16a = MB16(i)
                    V_MB16d = MB16(i - 1)
                    j = i - 1
                    Exit For
                End If
            Next i
            For i = 0 To 16
                If MB16(i) > CDbl(TXTramswert.Text) Or i = 16 Then
                    V_STPe = STP(i)
                    V_STPs = STP(i - 1)
                    V_MB16b = MB16(i)
                    V_MB16c = MB16(i - 1)
                    Exit For
                End If
            Next i
            V_k = Math.Round(100 / (V_MB16a - V_MB16d) * (CDbl(TXTlaborwert.Text) - V_MB16d), 0)
            V_STP = Math.Round(V_k * ((V_STPa - 400) - (V_STPd - 400)) / 100 + (V_STPd - 400))
            V_MBerg = Math.Round(100 / (V_MB16b - V_MB16c) * (CDbl(TXTramswert.Text) - V_MB16c), 0)
            V_MB16 = Math.Round(V_MBerg * ((V_STPe - 400) - (V_STPs - 400)) / 100 + (V_STPs - 400))
            STP(j) = STP(j) + V_MB16 - V_STP
            ' For the other curve type the signs swap. With STP(j) at 1080 and DIFF(j+1) at 50,
            ' the point above j becomes 1030, and the point below gains DIFF(j) instead.
            For i = j - 1 To 0 Step -1
                STP(i) = STP(i + 1) + DIFF(i + 1)
            Next i
            For i = j + 1 To 16
                STP(i) = STP(i - 1) - DIFF(i)
            Next i
        End If
        FRMKALI3.ST0.Text = Math.Round(STP(0) / 8) * 8
        FRMKALI3.ST1.Text = STP(1)
        FRMKALI3.ST2.Text = STP(2)
        FRMKALI3.ST3.Text = STP(3)
        FRMKALI3.ST4.Text = STP(4)

        FRMKALI3.ST5.Text = STP(5)
        FRMKALI3.ST6.Text = STP(6)
        FRMKALI3.ST7.Text = STP(7)
        FRMKALI3.ST8.Text = STP(8)
        FRMKALI3.ST9.Text = STP(9)
        FRMKALI3.ST10.Text = STP(10)
        FRMKALI3.ST11.Text = STP(11)
        FRMKALI3.ST12.Text = STP(12)
        FRMKALI3.ST13.Text = STP(13)
        FRMKALI3.ST14.Text = STP(14)
        FRMKALI3.ST15.Text = STP(15)
        FRMKALI3.ST16.Text = STP(16)
        FRMKALI3.CBschreiben_Click(2, Nothing)

        TXTlaborwert.Text = ""
        TXTramswert.Text = ""
        Me.Hide()
        RAMSBASIC.Show()
    End Sub

    
    ''' <summary>
    ''' Checks the entered value once the box loses focus. A value that is not numeric, or lies
    ''' outside TXTAnfang to TXTEnde, clears the box and turns the three buttons off.
    ''' </summary>
    Private Sub TXTlaborwert_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTlaborwert.LostFocus
        If Not IsNumeric(TXTlaborwert.Text) Then
            ' A string compares greater than "" whenever it holds any text, so an empty box is
            ' cleared without a message.
            If (TXTlaborwert.Text > "") Then
                MessageBox.Show(MDIRAMS.Bez(21), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            CBganz.Enabled = False
            CBpartiell.Enabled = False
            CBparallel.Enabled = False
            TXTlaborwert.Text = ""
        Else
            ' The value is read with CDbl, as IsNumeric and the corrections read it, in the current
            ' culture. The buttons open only when the other value is there too.
            If CDbl(TXTlaborwert.Text) > Val(TXTEnde.Text) Then
                ' TXTEnde and TXTAnfang are read with Val, which takes the leading number of the
                ' text with a period as decimal point. The entered value goes through CDbl
                ' instead.
                MessageBox.Show(MDIRAMS.Bez(23) & vbCrLf & MDIRAMS.Bez(24), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                CBganz.Enabled = False
                CBpartiell.Enabled = False
                CBparallel.Enabled = False

                ' Clearing the box also fires TextChanged, which keeps the buttons off.
                TXTlaborwert.Text = ""
            ElseIf CDbl(TXTlaborwert.Text) < Val(TXTAnfang.Text) Then
                MessageBox.Show(MDIRAMS.Bez(25) & vbCrLf & MDIRAMS.Bez(26), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                CBganz.Enabled = False
                CBpartiell.Enabled = False
                CBparallel.Enabled = False

                TXTlaborwert.Text = ""
            Else
                ' With the value in range, the buttons follow the other box and open only when it
                ' holds text.
                CBganz.Enabled = TXTramswert.Text > ""
                CBpartiell.Enabled = TXTramswert.Text > ""
                CBparallel.Enabled = TXTramswert.Text > ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the same checks to TXTramswert, against the same limits, and opens the buttons only
    ''' when TXTlaborwert holds text.
    ''' </summary>
    Private Sub TXTramswert_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTramswert.LostFocus
        If Not IsNumeric(TXTramswert.Text) Then
            If (TXTramswert.Text > "") Then
                MessageBox.Show(MDIRAMS.Bez(21), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            CBganz.Enabled = False
            CBpartiell.Enabled = False
            CBparallel.Enabled = False
            TXTramswert.Text = ""
        Else
            If CDbl(TXTramswert.Text) > Val(TXTEnde.Text) Then
                MessageBox.Show(MDIRAMS.Bez(23) & vbCrLf & MDIRAMS.Bez(24), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                CBganz.Enabled = False
                CBpartiell.Enabled = False
                CBparallel.Enabled = False
                TXTramswert.Text = ""
            ElseIf CDbl(TXTramswert.Text) < Val(TXTAnfang.Text) Then
                MessageBox.Show(MDIRAMS.Bez(25) & vbCrLf & MDIRAMS.Bez(26), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                CBganz.Enabled = False
                CBpartiell.Enabled = False
                CBparallel.Enabled = False
                TXTramswert.Text = ""
            Else
                CBganz.Enabled = TXTlaborwert.Text > ""
                CBpartiell.Enabled = TXTlaborwert.Text > ""
                CBparallel.Enabled = TXTlaborwert.Text > ""
            End If
        End If
    End Sub
   
    ''' <summary>
    ''' The tooltip text is set again on each hover, taken from the current MDIRAMS.Bez entry.
    ''' </summary>
    Private Sub TXTlaborwert_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTlaborwert.MouseHover
        ToolTip1.ToolTipIcon = ToolTipIcon.Info
        Me.ToolTip1.SetToolTip(TXTlaborwert, MDIRAMS.Bez(27))
    End Sub

    Private Sub TXTramswert_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTramswert.MouseHover
        ToolTip1.ToolTipIcon = ToolTipIcon.Info
        Me.ToolTip1.SetToolTip(TXTramswert, MDIRAMS.Bez(28) & vbCrLf & MDIRAMS.Bez(29))
    End Sub


    ''' <summary>
    ''' Adds the full gap to point j and shares of 75, 50 and 25 percent of it to up to three
    ''' neighbours on each side. Points further away keep their values.
    ''' </summary>
    Private Sub CBpartiell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBpartiell.Click
        Dim i As Integer
        Dim j As Integer
        Dim V_k As Double
        Dim V_STPa As Double
        Dim V_STPd As Double
        Dim V_MB16a As Double
        Dim V_MB16d As Double
        Dim V_STP As Double
        Dim V_MB16 As Double
        Dim V_MBerg As Double
        Dim V_MB16b As Double
        Dim V_STPe As Double
        Dim V_STPs As Double
        Dim V_MB16c As Double

        If FRMKALI3.TXTkurve.Text = MDIRAMS.Bez(19) Then
            For i = 0 To 16
                If MB16(i) > CDbl(TXTlaborwert.Text) Or i = 16 Then
                    V_STPa = STP(i)
                    V_STPd = STP(i - 1)
                    V_MB16a = MB16(i)
                    V_MB16d = MB16(i - 1)
                    j = i - 1
                    Exit For
                End If
            Next i
            For i = 0 To 16
                If MB16(i) > CDbl(TXTramswert.Text) Or i = 16 Then
                    V_STPe = STP(i)
                    V_STPs = STP(i - 1)
                    V_MB16b = MB16(i)
                    V_MB16c = MB16(i - 1)
                    Exit For
                End If
            Next i
            V_k = Math.Round(100 / (V_MB16a - V_MB16d) * (CDbl(TXTlaborwert.Text) - V_MB16d), 0)
            V_STP = Math.Round(V_k * ((V_STPa - 400) - (V_STPd - 400)) / 100 + (V_STPd - 400))
            V_MBerg = Math.Round(100 / (V_MB16b - V_MB16c) * (CDbl(TXTramswert.Text) - V_MB16c), 0)
            V_MB16 = Math.Round(V_MBerg * ((V_STPe - 400) - (V_STPs - 400)) / 100 + (V_STPs - 400))
            STP(j) = STP(j) + V_MB16 - V_STP
            ' The j > 1, 2, 3 tests keep the lower targets at index 1 or above. The j < 15, 14, 13
            ' tests keep the upper ones at 15 or below. STP(0) changes only when j is 0, and
            ' STP(16) never changes here. With a gap of 10 and j = 5, points 4 and 6 gain 8 (7.5
            ' rounds to even), 3 and 7 gain 5, and 2 and 8 gain 2 (2.5 rounds to even).
            If j > 1 Then
                STP(j - 1) = STP(j - 1) + Math.Round((V_MB16 - V_STP) * 0.75, 0)
            End If
            If j > 2 Then
                STP(j - 2) = STP(j - 2) + Math.Round((V_MB16 - V_STP) * 0.5, 0)
            End If
            If j > 3 Then
                STP(j - 3) = STP(j - 3) + Math.Round((V_MB16 - V_STP) * 0.25, 0)
            End If
            If j < 15 Then
                STP(j + 1) = STP(j + 1) + Math.Round((V_MB16 - V_STP) * 0.75, 0)
            End If
            If j < 14 Then
                STP(j + 2) = STP(j + 2) + Math.Round((V_MB16 - V_STP) * 0.5, 0)
            End If
            If j < 13 Then
                STP(j + 3) = STP(j + 3) + Math.Round((V_MB16 - V_STP) * 0.25, 0)
            End If
        Else
            For i = 0 To 16
                If MB16(i) > CDbl(TXTlaborwert.Text) Or i = 16 Then
                    V_STPa = STP(i)
                    V_STPd = STP(i - 1)
                    V_MB16a = MB16(i)
                    V_MB16d = MB16(i - 1)
                    j = i - 1
                    Exit For
                End If
            Next i
            For i = 0 To 16
                If MB16(i) > CDbl(TXTramswert.Text) Or i = 16 Then
                    V_STPe = STP(i)
                    V_STPs = STP(i - 1)
                    V_MB16b = MB16(i)
                    V_MB16c = MB16(i - 1)
                    Exit For
                End If
            Next i
            V_k = Math.Round(100 / (V_MB16a - V_MB16d) * (CDbl(TXTlaborwert.Text) - V_MB16d), 0)
            V_STP = Math.Round(V_k * ((V_STPa - 400) - (V_STPd - 400)) / 100 + (V_STPd - 400))
            V_MBerg = Math.Round(100 / (V_MB16b - V_MB16c) * (CDbl(TXTramswert.Text) - V_MB16c), 0)
            V_MB16 = Math.Round(V_MBerg * ((V_STPe - 400) - (V_STPs - 400)) / 100 + (V_STPs - 400))
            STP(j) = STP(j) + V_MB16 - V_STP
            If j > 1 Then
                STP(j - 1) = STP(j - 1) + Math.Round((V_MB16 - V_STP) * 0.75, 0)
            End If
            If j > 2 Then
                STP(j - 2) = STP(j - 2) + Math.Round((V_MB16 - V_STP) * 0.5, 0)
            End If
            If j > 3 Then
                STP(j - 3) = STP(j - 3) + Math.Round((V_MB16 - V_STP) * 0.25, 0)
            End If
            If j < 15 Then
                STP(j + 1) = STP(j + 1) + Math.Round((V_MB16 - V_STP) * 0.75, 0)
            End If
            If j < 14 Then
                STP(j + 2) = STP(j + 2) + Math.Round((V_MB16 - V_STP) * 0.5, 0)
            End If
            If j < 13 Then
                STP(j + 3) = STP(j + 3) + Math.Round((V_MB16 - V_STP) * 0.25, 0)
            End If

        End If
        FRMKALI3.ST0.Text = Math.Round(STP(0) / 8) * 8
        FRMKALI3.ST1.Text = STP(1)
        FRMKALI3.ST2.Text = STP(2)
        FRMKALI3.ST3.Text = STP(3)
        FRMKALI3.ST4.Text = STP(4)

        FRMKALI3.ST5.Text = STP(5)
        FRMKALI3.ST6.Text = STP(6)
        FRMKALI3.ST7.Text = STP(7)
        FRMKALI3.ST8.Text = STP(8)
        FRMKALI3.ST9.Text = STP(9)
        FRMKALI3.ST10.Text = STP(10)
        FRMKALI3.ST11.Text = STP(11)
        FRMKALI3.ST12.Text = STP(12)
        FRMKALI3.ST13.Text = STP(13)
        FRMKALI3.ST14.Text = STP(14)
        FRMKALI3.ST15.Text = STP(15)
        FRMKALI3.ST16.Text = STP(16)
        FRMKALI3.CBschreiben_Click(2, Nothing)
        TXTlaborwert.Text = ""
        TXTramswert.Text = ""
        Me.Hide()
        RAMSBASIC.Show()
    End Sub

    ''' <summary>
    ''' Leaves without writing anything, so STP and FRMKALI3 stay unchanged. Unlike the corrections,
    ''' this leaves both input boxes with their text.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Hide()
        RAMSBASIC.Show()
    End Sub

    ''' <summary>
    ''' Enables the buttons as soon as both boxes hold any text, numeric or not. The numeric and
    ''' range checks wait for LostFocus.
    ''' </summary>
    Private Sub TXTlaborwert_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXTlaborwert.TextChanged
        If TXTlaborwert.Text > vbNullString And TXTramswert.Text > vbNullString Then
            CBganz.Enabled = True
            CBpartiell.Enabled = True
            CBparallel.Enabled = True
        Else
            CBganz.Enabled = False
            CBpartiell.Enabled = False
            CBparallel.Enabled = False
        End If
    End Sub

    Private Sub TXTramswert_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXTramswert.TextChanged
        If TXTlaborwert.Text > vbNullString And TXTramswert.Text > vbNullString Then
            CBganz.Enabled = True
            CBpartiell.Enabled = True
            CBparallel.Enabled = True
        Else
            CBganz.Enabled = False
            CBpartiell.Enabled = False
            CBparallel.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Does the same as Button1.
    ''' </summary>
    Private Sub CBback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBback.Click
        Me.Hide()
        RAMSBASIC.Show()
    End Sub
End Class

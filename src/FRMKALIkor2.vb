''' <summary>
''' Corrects 17 points held on FRMKALI2 using a lab value and a RAMS value entered here. Each time
''' the form is shown it copies the points into MB16, STP and DIFF. Losing focus checks each entry
''' box against the Anfang and Ende range. The three correction buttons are enabled only while both
''' boxes hold text. Each correction finds the MB16 interval around each value, interpolates an STP
''' offset from 400, reshapes STP in place, writes STP back to FRMKALI2's ST fields and calls its
''' CBschreiben_Click. The form then hides and shows RAMSBASIC, and the next showing reloads the
''' arrays from FRMKALI2.
''' </summary>
Public Class FRMKALIkor2
    Public MB16(16) As Double
    Public STP(16) As Double
    Public DIFF(16) As Double

    ''' <summary>
    ''' Runs each time the form is shown, so the arrays follow later changes of FRMKALI2. Every
    ''' source field must hold text convertible to Double.
    ''' DIFF(0) stays 0.
    ''' </summary>
    Private Sub FRMKALIkor2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        ' Hiding also raises VisibleChanged, and every correction ends in Me.Hide, so this exit
        ' keeps a hide from reloading the arrays.
        If Not Visible Then Exit Sub
        ' Captions come from the MDIRAMS.Bez text table; each button shares its Bez index with the
        ' label of the same mode (34, 33, 32).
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

        CBganz.Text = MDIRAMS.Bez(34)
        CBpartiell.Text = MDIRAMS.Bez(33)
        CBparallel.Text = MDIRAMS.Bez(32)
        Button1.Text = MDIRAMS.Bez(31)
        CBback.Text = MDIRAMS.Bez(41)
        ' MB16 is filled from the STPn fields and STP from the STn fields, so keep this crossed
        ' mapping when editing. Each assignment converts the text to Double.
        MB16(0) = FRMKALI2.STP0.Text
        MB16(1) = FRMKALI2.STP1.Text
        MB16(2) = FRMKALI2.STP2.Text
        MB16(3) = FRMKALI2.STP3.Text
        MB16(4) = FRMKALI2.STP4.Text
        MB16(5) = FRMKALI2.STP5.Text
        MB16(6) = FRMKALI2.STP6.Text
        MB16(7) = FRMKALI2.STP7.Text
        MB16(8) = FRMKALI2.STP8.Text
        MB16(9) = FRMKALI2.STP9.Text
        MB16(10) = FRMKALI2.STP10.Text
        MB16(11) = FRMKALI2.STP11.Text
        MB16(12) = FRMKALI2.STP12.Text
        MB16(13) = FRMKALI2.STP13.Text
        MB16(14) = FRMKALI2.STP14.Text
        MB16(15) = FRMKALI2.STP15.Text
        MB16(16) = FRMKALI2.STP16.Text

        STP(0) = FRMKALI2.ST0.Text
        STP(1) = FRMKALI2.ST1.Text
        STP(2) = FRMKALI2.ST2.Text
        STP(3) = FRMKALI2.ST3.Text
        STP(4) = FRMKALI2.ST4.Text
        STP(5) = FRMKALI2.ST5.Text
        STP(6) = FRMKALI2.ST6.Text
        STP(7) = FRMKALI2.ST7.Text
        STP(8) = FRMKALI2.ST8.Text
        STP(9) = FRMKALI2.ST9.Text
        STP(10) = FRMKALI2.ST10.Text
        STP(11) = FRMKALI2.ST11.Text
        STP(12) = FRMKALI2.ST12.Text
        STP(13) = FRMKALI2.ST13.Text
        STP(14) = FRMKALI2.ST14.Text
        STP(15) = FRMKALI2.ST15.Text
        STP(16) = FRMKALI2.ST16.Text

        ' DIFF(k) is read as the step between points k-1 and k; CBparallel uses it, and no index
        ' below 1 is ever read.
        DIFF(1) = FRMKALI2.K1.Text
        DIFF(2) = FRMKALI2.K2.Text
        DIFF(3) = FRMKALI2.K3.Text
        DIFF(4) = FRMKALI2.K4.Text
        DIFF(5) = FRMKALI2.K5.Text
        DIFF(6) = FRMKALI2.K6.Text
        DIFF(7) = FRMKALI2.K7.Text
        DIFF(8) = FRMKALI2.K8.Text
        DIFF(9) = FRMKALI2.K9.Text
        DIFF(10) = FRMKALI2.K10.Text
        DIFF(11) = FRMKALI2.K11.Text
        DIFF(12) = FRMKALI2.K12.Text
        DIFF(13) = FRMKALI2.K13.Text
        DIFF(14) = FRMKALI2.K14.Text
        DIFF(15) = FRMKALI2.K15.Text
        DIFF(16) = FRMKALI2.K16.Text

        ' Only TXTAnfang and TXTEnde are read back here, as the limits in the LostFocus checks.
        TXTAnfang.Text = FRMKALI2.TXTAnfang.Text
        TXTEnde.Text = FRMKALI2.TXTEnde.Text
        TXTunit.Text = FRMKALI2.TXTunit.Text
        TXTparameter.Text = FRMKALI2.CBparameter.Text
    End Sub

    ''' <summary>
    ''' Hides without writing anything back and without showing RAMSBASIC, unlike the other exits.
    ''' </summary>
    Private Sub CBback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBback.Click
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Scales every point's offset from ST0 by the ratio of the two interpolated offsets, so the
    ''' curve stretches or shrinks around 400.
    ''' </summary>
    Private Sub CBganz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBganz.Click
        Dim nr As Integer
        Dim nrtemp As Integer
        ' Base that all STP offsets are measured from; a point equal to 400 keeps its value under
        ' scaling.
        Const ST0 As Double = 400
        Dim vgSTP, vgSTM, vgMBP, vgMBM, vgB, vgA, vgaall As Double
        Dim nSTP, nSTM, nMBP, nMBM, nA, nB As Double

        ' Both branches of this test run the same steps here; only CBparallel treats the two cases
        ' differently.
        If FRMKALI2.TXTkurve.Text = MDIRAMS.Bez(19) Then
            nr = 0
            Do
                ' Finds the first point whose MB16 exceeds the lab value, so MB16 must rise with
                ' the index. The text is converted to Double for the comparison. A value at the
                ' end of the range takes the last pair 15, 16.
                If MB16(nr) > TXTlaborwert.Text Or nr = 16 Then
                    vgSTP = STP(nr)
                    vgSTM = STP(nr - 1)
                    vgMBP = MB16(nr)
                    vgMBM = MB16(nr - 1)
                    nrtemp = nr - 1
                    Exit Do
                End If
                nr = nr + 1
            Loop Until nr > 16
            ' Same search as above, with the RAMS value, giving the interval used for nA and nB.
            nr = 0
            Do
                If MB16(nr) > TXTramswert.Text Or nr = 16 Then
                    nSTP = STP(nr)
                    nSTM = STP(nr - 1)
                    nMBP = MB16(nr)
                    nMBM = MB16(nr - 1)
                    Exit Do
                End If
                nr = nr + 1
            Loop Until nr > 16
            ' vgA is the percent position of the lab value inside its MB16 interval, and vgB the
            ' STP offset from ST0 interpolated there. With MB16 10 and 20, STP 500 and 600 and a
            ' lab value of 14, vgA = 40 and vgB = 40 * 100 / 100 + 100 = 140. Math.Round uses
            ' banker's rounding, so 2.5 becomes 2.
            vgA = Math.Round(100 / (vgMBP - vgMBM) * (TXTlaborwert.Text - vgMBM), 0)
            vgB = Math.Round(vgA * (vgSTP - ST0 - (vgSTM - ST0)) / 100 + (vgSTM - ST0))

            ' Same interpolation for the RAMS value; nB is the offset the current curve gives at
            ' that value.
            nA = Math.Round(100 / (nMBP - nMBM) * (TXTramswert.Text - nMBM), 0)
            nB = Math.Round(nA * (nSTP - ST0 - (nSTM - ST0)) / 100 + (nSTM - ST0))
            ' Ratio of the two offsets in percent. With vgB = 150 and nB = 165 the result is 110,
            ' so every point moves 10 percent farther from ST0. A vgB of 0 gives no ratio, and
            ' nothing is changed.
            If vgB = 0 Then Exit Sub
            vgaall = 100 / vgB * nB

            ' With vgaall 110, a point at 540 has offset 140, which scales to 154, so the point
            ' becomes 554.
            nr = 0
            Do
                STP(nr) = Math.Round((STP(nr) - ST0) / 100 * vgaall, 0) + ST0
                nr = nr + 1
            Loop Until nr > 16
        Else
            nr = 0
            Do
                If MB16(nr) > TXTlaborwert.Text Or nr = 16 Then
                    vgSTP = STP(nr)
                    vgSTM = STP(nr - 1)
                    vgMBP = MB16(nr)
                    vgMBM = MB16(nr - 1)
                    nrtemp = nr - 1
                    Exit Do
                End If
                nr = nr + 1
            Loop Until nr > 16
            nr = 0
            Do
                If MB16(nr) > TXTramswert.Text Or nr = 16 Then
                    nSTP = STP(nr)
                    nSTM = STP(nr - 1)
                    nMBP = MB16(nr)
                    nMBM = MB16(nr - 1)
                    Exit Do
                End If
                nr = nr + 1
            Loop Until nr > 16
            vgA = Math.Round(100 / (vgMBP - vgMBM) * (TXTlaborwert.Text - vgMBM), 0)
            vgB = Math.Round(vgA * (vgSTP - ST0 - (vgSTM - ST0)) / 100 + (vgSTM - ST0))

            nA = Math.Round(100 / (nMBP - nMBM) * (TXTramswert.Text - nMBM), 0)
            nB = Math.Round(nA * (nSTP - ST0 - (nSTM - ST0)) / 100 + (nSTM - ST0))
            If vgB = 0 Then Exit Sub
            vgaall = 100 / vgB * nB

            nr = 0
            Do
                STP(nr) = Math.Round((STP(nr) - ST0) / 100 * vgaall, 0) + ST0
                nr = nr + 1
            Loop Until nr > 16
        End If

        ' Only ST0 is snapped to a multiple of 8: 405 / 8 = 50.625 gives 408, while 404 / 8 = 50.5
        ' rounds to even and gives 400. The STP array itself keeps the unrounded value.
        FRMKALI2.ST0.Text = Math.Round(STP(0) / 8) * 8
        FRMKALI2.ST1.Text = STP(1)
        FRMKALI2.ST2.Text = STP(2)
        FRMKALI2.ST3.Text = STP(3)
        FRMKALI2.ST4.Text = STP(4)
        FRMKALI2.ST5.Text = STP(5)
        FRMKALI2.ST6.Text = STP(6)
        FRMKALI2.ST7.Text = STP(7)
        FRMKALI2.ST8.Text = STP(8)
        FRMKALI2.ST9.Text = STP(9)
        FRMKALI2.ST10.Text = STP(10)
        FRMKALI2.ST11.Text = STP(11)
        FRMKALI2.ST12.Text = STP(12)
        FRMKALI2.ST13.Text = STP(13)
        FRMKALI2.ST14.Text = STP(14)
        FRMKALI2.ST15.Text = STP(15)
        FRMKALI2.ST16.Text = STP(16)
        ' The corrected fields are handed on by calling FRMKALI2's click handler directly, with 2
        ' as sender and no event arguments.
        FRMKALI2.CBschreiben_Click(2, Nothing)
        ' Clearing raises TextChanged, which disables the three buttons until both values are
        ' entered again.
        TXTlaborwert.Text = ""
        TXTramswert.Text = ""
        ' The next showing reloads the arrays from FRMKALI2, whose ST fields now hold the
        ' corrected points.
        Me.Hide()
        RAMSBASIC.Show()
    End Sub
    ''' <summary>
    ''' Shifts the point at the lower end of the lab value's interval by nB - vgB and spreads that
    ''' shift to up to three neighbours on each side.
    ''' </summary>
    Private Sub CBpartiell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBpartiell.Click
        Dim nr As Integer
        Dim nrtemp As Integer
        Const ST0 As Double = 400
        Dim vgSTP, vgSTM, vgMBP, vgMBM, vgB, vgA As Double
        Dim nSTP, nSTM, nMBP, nMBM, nA, nB As Double

        ' As in CBganz, both branches of this test run the same steps.
        If FRMKALI2.TXTkurve.Text = MDIRAMS.Bez(19) Then
            nr = 0
            Do
                If MB16(nr) > TXTlaborwert.Text Or nr = 16 Then
                    vgSTP = STP(nr)
                    vgSTM = STP(nr - 1)
                    vgMBP = MB16(nr)
                    vgMBM = MB16(nr - 1)
                    ' nrtemp is the lower index of the lab value's interval, 0 to 15, and is the
                    ' point this correction moves fully.
                    nrtemp = nr - 1
                    Exit Do
                End If
                nr = nr + 1
            Loop Until nr > 16
            nr = 0
            Do
                If MB16(nr) > TXTramswert.Text Or nr = 16 Then
                    nSTP = STP(nr)
                    nSTM = STP(nr - 1)
                    nMBP = MB16(nr)
                    nMBM = MB16(nr - 1)
                    Exit Do
                End If
                nr = nr + 1
            Loop Until nr > 16
            vgA = Math.Round(100 / (vgMBP - vgMBM) * (TXTlaborwert.Text - vgMBM), 0)
            vgB = Math.Round(vgA * (vgSTP - ST0 - (vgSTM - ST0)) / 100 + (vgSTM - ST0))

            nA = Math.Round(100 / (nMBP - nMBM) * (TXTramswert.Text - nMBM), 0)
            nB = Math.Round(nA * (nSTP - ST0 - (nSTM - ST0)) / 100 + (nSTM - ST0))
            ' With nB - vgB = 20 and nrtemp = 5, point 5 gains 20, points 4 and 6 gain 15, points
            ' 3 and 7 gain 10, and points 2 and 8 gain 5. With a shift of 10, the quarter share
            ' 2.5 rounds to 2.
            STP(nrtemp) = STP(nrtemp) + nB - vgB
            ' These bounds keep the neighbour shifts within indexes 1 to 15, so points 0 and 16
            ' move only when nrtemp itself is 0.
            If nrtemp > 1 Then STP(nrtemp - 1) = STP(nrtemp - 1) + Math.Round((nB - vgB) * 0.75, 0)
            If nrtemp > 2 Then STP(nrtemp - 2) = STP(nrtemp - 2) + Math.Round((nB - vgB) * 0.5, 0)
            If nrtemp > 3 Then STP(nrtemp - 3) = STP(nrtemp - 3) + Math.Round((nB - vgB) * 0.25, 0)
            If nrtemp < 15 Then STP(nrtemp + 1) = STP(nrtemp + 1) + Math.Round((nB - vgB) * 0.75, 0)
            If nrtemp < 14 Then STP(nrtemp + 2) = STP(nrtemp + 2) + Math.Round((nB - vgB) * 0.5, 0)
            If nrtemp < 13 Then STP(nrtemp + 3) = STP(nrtemp + 3) + Math.Round((nB - vgB) * 0.25, 0)
        Else
            nr = 0
            Do
                If MB16(nr) > TXTlaborwert.Text Or nr = 16 Then
                    vgSTP = STP(nr)
                    vgSTM = STP(nr - 1)
                    vgMBP = MB16(nr)
                    vgMBM = MB16(nr - 1)
                    nrtemp = nr - 1
                    Exit Do
                End If
                nr = nr + 1
            Loop Until nr > 16

            nr = 0
            Do
                If MB16(nr) > TXTramswert.Text Or nr = 16 Then
                    nSTP = STP(nr)
                    nSTM = STP(nr - 1)
                    nMBP = MB16(nr)
                    nMBM = MB16(nr - 1)
                    Exit Do
                End If
                nr = nr + 1
            Loop Until nr > 16

            vgA = Math.Round(100 / (vgMBP - vgMBM) * (TXTlaborwert.Text - vgMBM), 0)
            vgB = Math.Round(vgA * (vgSTP - ST0 - (vgSTM - ST0)) / 100 + (vgSTM - ST0))

            nA = Math.Round(100 / (nMBP - nMBM) * (TXTramswert.Text - nMBM), 0)
            nB = Math.Round(nA * (nSTP - ST0 - (nSTM - ST0)) / 100 + (nSTM - ST0))
            STP(nrtemp) = STP(nrtemp) + nB - vgB
            If nrtemp > 1 Then STP(nrtemp - 1) = STP(nrtemp - 1) + Math.Round((nB - vgB) * 0.75, 0)
            If nrtemp > 2 Then STP(nrtemp - 2) = STP(nrtemp - 2) + Math.Round((nB - vgB) * 0.5, 0)
            If nrtemp > 3 Then STP(nrtemp - 3) = STP(nrtemp - 3) + Math.Round((nB - vgB) * 0.25, 0)
            If nrtemp < 15 Then STP(nrtemp + 1) = STP(nrtemp + 1) + Math.Round((nB - vgB) * 0.75, 0)
            If nrtemp < 14 Then STP(nrtemp + 2) = STP(nrtemp + 2) + Math.Round((nB - vgB) * 0.5, 0)
            If nrtemp < 13 Then STP(nrtemp + 3) = STP(nrtemp + 3) + Math.Round((nB - vgB) * 0.25, 0)
        End If

        ' Same write-back, handover and exit as in CBganz.
        FRMKALI2.ST0.Text = Math.Round(STP(0) / 8) * 8
        FRMKALI2.ST1.Text = STP(1)
        FRMKALI2.ST2.Text = STP(2)
        FRMKALI2.ST3.Text = STP(3)
        FRMKALI2.ST4.Text = STP(4)
        FRMKALI2.ST5.Text = STP(5)
        FRMKALI2.ST6.Text = STP(6)
        FRMKALI2.ST7.Text = STP(7)
        FRMKALI2.ST8.Text = STP(8)
        FRMKALI2.ST9.Text = STP(9)
        FRMKALI2.ST10.Text = STP(10)
        FRMKALI2.ST11.Text = STP(11)
        FRMKALI2.ST12.Text = STP(12)
        FRMKALI2.ST13.Text = STP(13)
        FRMKALI2.ST14.Text = STP(14)
        FRMKALI2.ST15.Text = STP(15)
        FRMKALI2.ST16.Text = STP(16)
        FRMKALI2.CBschreiben_Click(2, Nothing)
        TXTlaborwert.Text = ""
        TXTramswert.Text = ""
        Me.Hide()
        RAMSBASIC.Show()

    End Sub
    ''' <summary>
    ''' Moves the point at nrtemp by nB - vgB, then rebuilds every other point from it with the DIFF
    ''' steps. The output takes the DIFF spacing, not the spacing STP had before.
    ''' </summary>
    Private Sub CBparallel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBparallel.Click
        Dim nr As Integer
        Dim nrtemp As Integer
        Const ST0 As Double = 400
        Dim vgSTP, vgSTM, vgMBP, vgMBM, vgB, vgA As Double
        Dim nSTP, nSTM, nMBP, nMBM, nA, nB As Double

        ' This test picks the sign of the steps: rising from point 0 to 16 here, falling in the
        ' other branch.
        If FRMKALI2.TXTkurve.Text = MDIRAMS.Bez(19) Then
            nr = 0
            Do
                If MB16(nr) > TXTlaborwert.Text Or nr = 16 Then
                    vgSTP = STP(nr)
                    vgSTM = STP(nr - 1)
                    vgMBP = MB16(nr)
                    vgMBM = MB16(nr - 1)
                    nrtemp = nr - 1
                    Exit Do
                End If
                nr = nr + 1
            Loop Until nr > 16
            nr = 0
            Do
                If MB16(nr) > TXTramswert.Text Or nr = 16 Then
                    nSTP = STP(nr)
                    nSTM = STP(nr - 1)
                    nMBP = MB16(nr)
                    nMBM = MB16(nr - 1)
                    Exit Do
                End If
                nr = nr + 1
            Loop Until nr > 16

            vgA = Math.Round(100 / (vgMBP - vgMBM) * (TXTlaborwert.Text - vgMBM), 0)
            vgB = Math.Round(vgA * (vgSTP - ST0 - (vgSTM - ST0)) / 100 + (vgSTM - ST0))
            nA = Math.Round(100 / (nMBP - nMBM) * (TXTramswert.Text - nMBM), 0)
            nB = Math.Round(nA * (nSTP - ST0 - (nSTM - ST0)) / 100 + (nSTM - ST0))
            ' The moved point is the anchor; the two loops below must run after this line because
            ' they build outward from it.
            STP(nrtemp) = STP(nrtemp) + nB - vgB
            ' Runs downward so each point uses its already rebuilt upper neighbour; with STP(5) =
            ' 600 and DIFF(5) = 30, STP(4) becomes 570.
            For nr = nrtemp - 1 To 0 Step -1
                STP(nr) = STP(nr + 1) - DIFF(nr + 1)
            Next
            ' Runs upward from the anchor; with STP(5) = 600 and DIFF(6) = 30, STP(6) becomes 630.
            ' When nrtemp is 0 the downward loop is empty.
            For nr = nrtemp + 1 To 16
                STP(nr) = STP(nr - 1) + DIFF(nr)
            Next
        Else
            nr = 0
            Do
                If MB16(nr) > TXTlaborwert.Text Or nr = 16 Then
                    vgSTP = STP(nr)
                    vgSTM = STP(nr - 1)
                    vgMBP = MB16(nr)
                    vgMBM = MB16(nr - 1)
                    nrtemp = nr - 1
                    Exit Do
                End If
                nr = nr + 1
            Loop Until nr > 16

            nr = 0
            Do
                If MB16(nr) > TXTramswert.Text Or nr = 16 Then
                    nSTP = STP(nr)
                    nSTM = STP(nr - 1)
                    nMBP = MB16(nr)
                    nMBM = MB16(nr - 1)
                    Exit Do
                End If
                nr = nr + 1
            Loop Until nr > 16

            vgA = Math.Round(100 / (vgMBP - vgMBM) * (TXTlaborwert.Text - vgMBM), 0)
            vgB = Math.Round(vgA * (vgSTP - ST0 - (vgSTM - ST0)) / 100 + (vgSTM - ST0))

            nA = Math.Round(100 / (nMBP - nMBM) * (TXTramswert.Text - nMBM), 0)
            nB = Math.Round(nA * (nSTP - ST0 - (nSTM - ST0)) / 100 + (nSTM - ST0))
            ' Same anchor move as the other branch.
            STP(nrtemp) = STP(nrtemp) + nB - vgB
            ' Signs are reversed here: with STP(5) = 600 and DIFF(5) = 30, STP(4) becomes 630, and
            ' with DIFF(6) = 30, STP(6) becomes 570.
            For nr = nrtemp - 1 To 0 Step -1
                STP(nr) = STP(nr + 1) + DIFF(nr + 1)
            Next
            For nr = nrtemp + 1 To 16
                STP(nr) = STP(nr - 1) - DIFF(nr)
            Next
        End If

        ' Same write-back, handover and exit as in CBganz.
        FRMKALI2.ST0.Text = Math.Round(STP(0) / 8) * 8
        FRMKALI2.ST1.Text = STP(1)
        FRMKALI2.ST2.Text = STP(2)
        FRMKALI2.ST3.Text = STP(3)
        FRMKALI2.ST4.Text = STP(4)
        FRMKALI2.ST5.Text = STP(5)
        FRMKALI2.ST6.Text = STP(6)
        FRMKALI2.ST7.Text = STP(7)
        FRMKALI2.ST8.Text = STP(8)
        FRMKALI2.ST9.Text = STP(9)
        FRMKALI2.ST10.Text = STP(10)
        FRMKALI2.ST11.Text = STP(11)
        FRMKALI2.ST12.Text = STP(12)
        FRMKALI2.ST13.Text = STP(13)
        FRMKALI2.ST14.Text = STP(14)
        FRMKALI2.ST15.Text = STP(15)
        FRMKALI2.ST16.Text = STP(16)
        FRMKALI2.CBschreiben_Click(2, Nothing)
        TXTlaborwert.Text = ""
        TXTramswert.Text = ""
        Me.Hide()
        RAMSBASIC.Show()

    End Sub

    Private Sub TXTlaborwert_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTlaborwert.LostFocus
        ' Empty text is not numeric, so it lands here too, but the message is shown only for text
        ' that is not empty.
        If Not IsNumeric(TXTlaborwert.Text) Then
            If TXTlaborwert.Text > "" Then
                MessageBox.Show(MDIRAMS.Bez(21), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            CBganz.Enabled = False
            CBpartiell.Enabled = False
            CBparallel.Enabled = False
            ' Clearing the box keeps only numeric text inside the limits in place for the
            ' corrections, which read it with CDbl.
            TXTlaborwert.Text = ""
        Else
            ' Limits come from the Anfang and Ende fields, both read with Val; the value is read
            ' with CDbl, as the corrections read it. Out-of-range input is cleared, and clearing
            ' disables the buttons again through TextChanged.
            If CDbl(TXTlaborwert.Text) > Val(TXTEnde.Text) Then
                MessageBox.Show(MDIRAMS.Bez(23) + vbCrLf + MDIRAMS.Bez(24), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                CBganz.Enabled = False
                CBpartiell.Enabled = False
                CBparallel.Enabled = False
                TXTlaborwert.Text = ""
            Else
                If CDbl(TXTlaborwert.Text) < Val(TXTAnfang.Text) Then
                    MessageBox.Show(MDIRAMS.Bez(25) + vbCrLf + MDIRAMS.Bez(26), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    CBganz.Enabled = False
                    CBpartiell.Enabled = False
                    CBparallel.Enabled = False
                    TXTlaborwert.Text = ""
                Else
                    ' The buttons open only when the other box holds a value too.
                    CBganz.Enabled = TXTramswert.Text > ""
                    CBpartiell.Enabled = TXTramswert.Text > ""
                    CBparallel.Enabled = TXTramswert.Text > ""
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same checks as TXTlaborwert_LostFocus, with the roles of the two boxes swapped.
    ''' </summary>
    Private Sub TXTramswert_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTramswert.LostFocus
        If Not IsNumeric(TXTramswert.Text) Then
            If TXTramswert.Text > "" Then
                MessageBox.Show(MDIRAMS.Bez(21), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            CBganz.Enabled = False
            CBpartiell.Enabled = False
            CBparallel.Enabled = False
            TXTramswert.Text = ""
        Else
            If CDbl(TXTramswert.Text) > Val(TXTEnde.Text) Then
                MessageBox.Show(MDIRAMS.Bez(23) + vbCrLf + MDIRAMS.Bez(24), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                CBganz.Enabled = False
                CBpartiell.Enabled = False
                CBparallel.Enabled = False
                TXTramswert.Text = ""
            Else
                If CDbl(TXTramswert.Text) < Val(TXTAnfang.Text) Then
                    MessageBox.Show(MDIRAMS.Bez(25) + vbCrLf + MDIRAMS.Bez(26), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    CBganz.Enabled = False
                    CBpartiell.Enabled = False
                    CBparallel.Enabled = False
                    TXTramswert.Text = ""
                Else
                    ' The buttons are enabled only when the lab value box also holds text.
                    CBganz.Enabled = TXTlaborwert.Text > ""
                    CBpartiell.Enabled = TXTlaborwert.Text > ""
                    CBparallel.Enabled = TXTlaborwert.Text > ""
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' The tooltip text is set again on each hover, so it follows the current Bez entries.
    ''' </summary>
    Private Sub TXTramswert_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTramswert.MouseHover
        ToolTip1.ToolTipIcon = ToolTipIcon.Info
        ToolTip1.SetToolTip(TXTramswert, MDIRAMS.Bez(28) + vbCrLf + MDIRAMS.Bez(29))
    End Sub

    Private Sub TXTlaborwert_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTlaborwert.MouseHover
        ToolTip1.ToolTipIcon = ToolTipIcon.Info
        ToolTip1.SetToolTip(TXTlaborwert, MDIRAMS.Bez(27))
    End Sub

    ''' <summary>
    ''' Leaves without applying a correction; FRMKALI2 is left unchanged.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Hide()
        RAMSBASIC.Show()
    End Sub

    Private Sub TXTlaborwert_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXTlaborwert.TextChanged
        ' Comparing with Nothing treats it as an empty string, so this is true only when both
        ' boxes hold some text. Numeric and range checks are left to LostFocus.
        If TXTlaborwert.Text > Nothing And TXTramswert.Text > Nothing Then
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
    ''' Mirrors TXTlaborwert_TextChanged, so a change in either box updates the buttons.
    ''' </summary>
    Private Sub TXTramswert_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXTramswert.TextChanged
        If TXTlaborwert.Text > Nothing And TXTramswert.Text > Nothing Then
            CBganz.Enabled = True
            CBpartiell.Enabled = True
            CBparallel.Enabled = True
        Else
            CBganz.Enabled = False
            CBpartiell.Enabled = False
            CBparallel.Enabled = False
        End If
    End Sub
End Class

''' <summary>
''' Copies three 17-point tables and the range bounds from FRMkali1 each time the form becomes
''' visible, then takes two numeric inputs, TXTlaborwert and TXTramswert, and offers three ways to
''' correct the STP table from them. Each correction finds the MB16 segment that holds each input
''' and interpolates the matching STP position as an offset from 400. CBganz then scales every
''' offset, CBparallel shifts one point and rebuilds the rest from the DIFF steps, and CBpartiell
''' shifts one point and tapers the shift onto up to three neighbours on each side. The result goes
''' back into FRMkali1's ST0..ST16 boxes, FRMkali1.CBschreiben_Click is called, the inputs are
''' cleared and RAMSBASIC is shown.
''' </summary>
Public Class FRMKALIkor1
    ''' <summary>
    ''' Working copy of FRMkali1's ST0..ST16, indices 0 to 16. The correction handlers change it in
    ''' place and then write it back.
    ''' </summary>
    Public STP(16) As Double
    ''' <summary>
    ''' Copy of FRMkali1's STP0..STP16 values. The segment searches return the first point above an
    ''' input, which is the enclosing segment only while MB16 rises with the index.
    ''' </summary>
    Public MB16(16) As Double
    ''' <summary>
    ''' Copy of K1..K16 into indices 1 to 16; index 0 is never filled or read. CBparallel treats
    ''' DIFF(k) as the step between points k-1 and k.
    ''' </summary>
    Public DIFF(16) As Double


    ''' <summary>
    ''' Only hides the form. Nothing is written back, and the next showing reloads all tables from
    ''' FRMkali1.
    ''' </summary>
    Private Sub CBback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBback.Click
        Me.Hide()
    End Sub
    ''' <summary>
    ''' Handles VisibleChanged rather than Load, so captions and tables are refreshed on every
    ''' showing. The guard skips the event raised by hiding, so hiding does not reload anything.
    ''' </summary>
    Private Sub FRMKALIkor1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Not Visible Then Exit Sub
        ' Captions come from MDIRAMS.Bez by index, and some labels and buttons share the same
        ' entry.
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
        Me.Text = MDIRAMS.Bez(42)
        CBganz.Text = MDIRAMS.Bez(34)
        CBpartiell.Text = MDIRAMS.Bez(33)
        CBparallel.Text = MDIRAMS.Bez(32)
        Button1.Text = MDIRAMS.Bez(31)
        CBback.Text = MDIRAMS.Bez(41)
        ' These copies are taken each time the form is shown, so they follow later changes of
        ' FRMkali1.
        MB16(0) = FRMkali1.STP0.Text
        MB16(1) = FRMkali1.STP1.Text
        MB16(2) = FRMkali1.STP2.Text
        MB16(3) = FRMkali1.STP3.Text
        MB16(4) = FRMkali1.STP4.Text
        MB16(5) = FRMkali1.STP5.Text
        MB16(6) = FRMkali1.STP6.Text
        MB16(7) = FRMkali1.STP7.Text
        MB16(8) = FRMkali1.STP8.Text
        MB16(9) = FRMkali1.STP9.Text
        MB16(10) = FRMkali1.STP10.Text
        MB16(11) = FRMkali1.STP11.Text
        MB16(12) = FRMkali1.STP12.Text
        MB16(13) = FRMkali1.STP13.Text
        MB16(14) = FRMkali1.STP14.Text
        MB16(15) = FRMkali1.STP15.Text
        MB16(16) = FRMkali1.STP16.Text
        STP(0) = FRMkali1.ST0.Text
        STP(1) = FRMkali1.ST1.Text
        STP(2) = FRMkali1.ST2.Text
        STP(3) = FRMkali1.ST3.Text
        STP(4) = FRMkali1.ST4.Text
        STP(5) = FRMkali1.ST5.Text
        STP(6) = FRMkali1.ST6.Text
        STP(7) = FRMkali1.ST7.Text
        STP(8) = FRMkali1.ST8.Text
        STP(9) = FRMkali1.ST9.Text
        STP(10) = FRMkali1.ST10.Text
        STP(11) = FRMkali1.ST11.Text
        STP(12) = FRMkali1.ST12.Text
        STP(13) = FRMkali1.ST13.Text
        STP(14) = FRMkali1.ST14.Text
        STP(15) = FRMkali1.ST15.Text
        STP(16) = FRMkali1.ST16.Text
        ' Only DIFF(1) to DIFF(16) are loaded, matching the K1..K16 boxes.
        DIFF(1) = FRMkali1.K1.Text
        DIFF(2) = FRMkali1.K2.Text
        DIFF(3) = FRMkali1.K3.Text
        DIFF(4) = FRMkali1.K4.Text
        DIFF(5) = FRMkali1.K5.Text
        DIFF(6) = FRMkali1.K6.Text
        DIFF(7) = FRMkali1.K7.Text
        DIFF(8) = FRMkali1.K8.Text
        DIFF(9) = FRMkali1.K9.Text
        DIFF(10) = FRMkali1.K10.Text
        DIFF(11) = FRMkali1.K11.Text
        DIFF(12) = FRMkali1.K12.Text
        DIFF(13) = FRMkali1.K13.Text
        DIFF(14) = FRMkali1.K14.Text
        DIFF(15) = FRMkali1.K15.Text
        DIFF(16) = FRMkali1.K16.Text
        ' TXTAnfang and TXTEnde become the bounds the LostFocus handlers check both inputs
        ' against.
        TXTAnfang.Text = FRMkali1.TXTAnfang.Text
        TXTEnde.Text = FRMkali1.TXTEnde.Text
        TXTunit.Text = FRMkali1.TXTunit.Text
        TXTparameter.Text = FRMkali1.CBparameter.Text
    End Sub
    ''' <summary>
    ''' Scales the whole STP curve around 400 so that the position interpolated for TXTlaborwert
    ''' moves to the position interpolated for TXTramswert.
    ''' </summary>
    Private Sub CBganz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBganz.Click
        Dim i, index1 As Integer
        Dim xstart, stw, delta, ystart, ystw, y1, y2, y3, y4, A, B As Double
        ' The branch depends on FRMkali1.TXTkurve matching MDIRAMS.Bez(19). In this handler both
        ' branches run the same steps.
        If FRMkali1.TXTkurve.Text = MDIRAMS.Bez(19) Then
            For i = 0 To 16
                ' The text is converted to Double for this comparison. The first point whose MB16
                ' exceeds the lab value closes the segment, and index1 is the point before it. A
                ' value at the end of the range takes the last segment.
                If MB16(i) > TXTlaborwert.Text Or i = 16 Then
                    xstart = STP(i)
                    stw = STP(i - 1)
                    ystart = MB16(i)
                    ystw = MB16(i - 1)
                    index1 = i - 1
                    Exit For
                End If
            Next i
            ' The same search for TXTramswert gives its segment in y1..y4. Its index is not kept,
            ' because only the TXTlaborwert segment's lower point is used elsewhere.
            For i = 0 To 16
                If MB16(i) > TXTramswert.Text Or i = 16 Then
                    y1 = STP(i)
                    y2 = STP(i - 1)
                    y3 = MB16(i)
                    y4 = MB16(i - 1)
                    Exit For
                End If
            Next i
            ' A is the input's position within its MB16 segment, in whole percent. With MB16
            ' values 10 and 20 and TXTlaborwert 15, A = round(100 / 10 * 5) = 50.
            A = Math.Round((100 / (ystart - ystw)) * (TXTlaborwert.Text - ystw), 0)
            ' Turns that percent into an STP offset from 400. With STP 500 and 600, A = round(50 *
            ' 100 / 100 + 100) = 150, which is the point 550.
            A = Math.Round(A * (xstart - 400 - (stw - 400)) / 100 + (stw - 400))
            B = Math.Round((100 / (y3 - y4)) * (TXTramswert.Text - y4), 0)
            ' Same steps for TXTramswert. A value of 12.5 in that segment gives B = 25 and delta =
            ' 125.
            delta = Math.Round(B * (y1 - 400 - (y2 - 400)) / 100 + (y2 - 400))
            ' B becomes the scale factor in percent, delta divided by A times 100. For 125 against
            ' 150 this is about 83.33. An A of 0 gives no factor, and nothing is changed.
            If A = 0 Then Exit Sub
            B = (100 / A) * delta
            For i = 0 To 16
                ' Each offset from 400 is scaled by B percent, so the point 400 stays fixed. With
                ' B about 83.33, STP 700 becomes round(3 * 83.33) + 400 = 650. Math.Round here
                ' rounds halves to the even neighbour.
                STP(i) = Math.Round(((STP(i) - 400) / 100) * B, 0) + 400
            Next
        Else
            ' Same steps as the branch above.
            For i = 0 To 16
                If MB16(i) > TXTlaborwert.Text Or i = 16 Then
                    xstart = STP(i)
                    stw = STP(i - 1)
                    ystart = MB16(i)
                    ystw = MB16(i - 1)
                    index1 = i - 1
                    Exit For
                End If
            Next i
            For i = 0 To 16
                If MB16(i) > TXTramswert.Text Or i = 16 Then
                    y1 = STP(i)
                    y2 = STP(i - 1)
                    y3 = MB16(i)
                    y4 = MB16(i - 1)
                    Exit For
                End If
            Next i
            A = Math.Round((100 / (ystart - ystw)) * (TXTlaborwert.Text - ystw), 0)
            A = Math.Round(A * (xstart - 400 - (stw - 400)) / 100 + (stw - 400))
            B = Math.Round((100 / (y3 - y4)) * (TXTramswert.Text - y4), 0)
            delta = Math.Round(B * (y1 - 400 - (y2 - 400)) / 100 + (y2 - 400))
            If A = 0 Then Exit Sub
            B = (100 / A) * delta
            For i = 0 To 16
                STP(i) = Math.Round(((STP(i) - 400) / 100) * B, 0) + 400
            Next
        End If
        ' Only ST0 is snapped to a multiple of 8. For example, 651 / 8 = 81.375 rounds to 81,
        ' which gives 648. STP(0) in the array keeps its unsnapped value, and the other points are
        ' written as they are.
        FRMkali1.ST0.Text = (Math.Round(STP(0) / 8, 0)) * 8
        FRMkali1.ST1.Text = STP(1)
        FRMkali1.ST2.Text = STP(2)
        FRMkali1.ST3.Text = STP(3)
        FRMkali1.ST4.Text = STP(4)
        FRMkali1.ST5.Text = STP(5)
        FRMkali1.ST6.Text = STP(6)
        FRMkali1.ST7.Text = STP(7)
        FRMkali1.ST8.Text = STP(8)
        FRMkali1.ST9.Text = STP(9)
        FRMkali1.ST10.Text = STP(10)
        FRMkali1.ST11.Text = STP(11)
        FRMkali1.ST12.Text = STP(12)
        FRMkali1.ST13.Text = STP(13)
        FRMkali1.ST14.Text = STP(14)
        FRMkali1.ST15.Text = STP(15)
        FRMkali1.ST16.Text = STP(16)
        ' FRMkali1's handler is called with 2 as sender, and only after all seventeen boxes hold
        ' the new values.
        FRMkali1.CBschreiben_Click(2, Nothing)
        ' Clearing the inputs raises TextChanged, which disables the three buttons again for the
        ' next use.
        TXTlaborwert.Text = ""
        TXTramswert.Text = ""
        Me.Hide()
        RAMSBASIC.Show()
    End Sub

    ''' <summary>
    ''' Moves the curve by the difference between the two interpolated positions while keeping the
    ''' spacing given by DIFF. The lower point of the TXTlaborwert segment is the anchor.
    ''' </summary>
    Private Sub CBparallel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBparallel.Click
        Dim i, index1 As Integer
        Dim xstart, stw, delta, ystart, ystw, y1, y2, y3, y4, A, B As Double
        If FRMkali1.TXTkurve.Text = MDIRAMS.Bez(19) Then
            For i = 0 To 16
                If MB16(i) > TXTlaborwert.Text Or i = 16 Then
                    xstart = STP(i)
                    stw = STP(i - 1)
                    ystart = MB16(i)
                    ystw = MB16(i - 1)
                    index1 = i - 1
                    Exit For
                End If
            Next i
            For i = 0 To 16
                If MB16(i) > TXTramswert.Text Or i = 16 Then
                    y1 = STP(i)
                    y2 = STP(i - 1)
                    y3 = MB16(i)
                    y4 = MB16(i - 1)
                    Exit For
                End If
            Next i
            A = Math.Round((100 / (ystart - ystw)) * (TXTlaborwert.Text - ystw), 0)
            ' Here delta holds the TXTlaborwert offset, and A (reassigned below) the TXTramswert
            ' offset. These roles are the reverse of CBganz.
            delta = Math.Round(A * (xstart - 400 - (stw - 400)) / 100 + (stw - 400))
            B = Math.Round((100 / (y3 - y4)) * (TXTramswert.Text - y4), 0)
            A = Math.Round(B * (y1 - 400 - (y2 - 400)) / 100 + (y2 - 400))
            ' The anchor moves by the TXTramswert offset minus the TXTlaborwert offset. For
            ' offsets 125 and 150 this is -25, so 500 becomes 475.
            STP(index1) = (STP(index1) + A) - delta
            ' Points below the anchor are rebuilt from it, not shifted from their old values. With
            ' the anchor at 475 and DIFF(index1) = 100, the point below becomes 375. Going
            ' downward uses DIFF(i + 1), so DIFF(0) is never read.
            For i = index1 - 1 To 0 Step -1
                STP(i) = STP(i + 1) - DIFF(i + 1)
            Next
            ' Points above the anchor are rebuilt upward, each from its freshly set lower
            ' neighbour plus DIFF(i).
            For i = index1 + 1 To 16
                STP(i) = STP(i - 1) + DIFF(i)
            Next
        Else
            For i = 0 To 16
                If MB16(i) > TXTlaborwert.Text Or i = 16 Then
                    xstart = STP(i)
                    stw = STP(i - 1)
                    ystart = MB16(i)
                    ystw = MB16(i - 1)
                    index1 = i - 1
                    Exit For
                End If
            Next i
            For i = 0 To 16
                If MB16(i) > TXTramswert.Text Or i = 16 Then
                    y1 = STP(i)
                    y2 = STP(i - 1)
                    y3 = MB16(i)
                    y4 = MB16(i - 1)
                    Exit For
                End If
            Next i
            A = Math.Round((100 / (ystart - ystw)) * (TXTlaborwert.Text - ystw), 0)
            delta = Math.Round(A * (xstart - 400 - (stw - 400)) / 100 + (stw - 400))
            B = Math.Round((100 / (y3 - y4)) * (TXTramswert.Text - y4), 0)
            A = Math.Round(B * (y1 - 400 - (y2 - 400)) / 100 + (y2 - 400))
            STP(index1) = (STP(index1) + A) - delta
            ' In this branch the DIFF steps are applied with the opposite sign, so the curve falls
            ' by DIFF as the index rises.
            For i = index1 - 1 To 0 Step -1
                STP(i) = STP(i + 1) + DIFF(i + 1)
            Next
            For i = index1 + 1 To 16
                STP(i) = STP(i - 1) - DIFF(i)
            Next
        End If
        FRMkali1.ST0.Text = (Math.Round(STP(0) / 8, 0)) * 8
        FRMkali1.ST1.Text = STP(1)
        FRMkali1.ST2.Text = STP(2)
        FRMkali1.ST3.Text = STP(3)
        FRMkali1.ST4.Text = STP(4)
        FRMkali1.ST5.Text = STP(5)
        FRMkali1.ST6.Text = STP(6)
        FRMkali1.ST7.Text = STP(7)
        FRMkali1.ST8.Text = STP(8)
        FRMkali1.ST9.Text = STP(9)
        FRMkali1.ST10.Text = STP(10)
        FRMkali1.ST11.Text = STP(11)
        FRMkali1.ST12.Text = STP(12)
        FRMkali1.ST13.Text = STP(13)
        FRMkali1.ST14.Text = STP(14)
        FRMkali1.ST15.Text = STP(15)
        FRMkali1.ST16.Text = STP(16)
        FRMkali1.CBschreiben_Click(2, Nothing)
        TXTlaborwert.Text = ""
        TXTramswert.Text = ""
        Me.Hide()
        RAMSBASIC.Show()
    End Sub

    ''' <summary>
    ''' Checks TXTlaborwert when it is left. Invalid or out-of-range text is cleared and all three
    ''' buttons are disabled.
    ''' </summary>
    Private Sub TXTlaborwert_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTlaborwert.LostFocus
        If Not IsNumeric(TXTlaborwert.Text) Then
            ' The string comparison is true for any non-empty text, so an empty field is cleared
            ' without a message.
            If TXTlaborwert.Text > "" Then MessageBox.Show(MDIRAMS.Bez(21), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CBganz.Enabled = False
            CBpartiell.Enabled = False
            CBparallel.Enabled = False
            TXTlaborwert.Text = ""
        Else
            ' Accepted values must lie between TXTAnfang and TXTEnde inclusive. Both bounds are
            ' read with Val, the value with CDbl as the corrections read it. The buttons open only
            ' when the other value is there too.
            If CDbl(TXTlaborwert.Text) > Val(TXTEnde.Text) Then
                MessageBox.Show(MDIRAMS.Bez(23) & vbCrLf & MDIRAMS.Bez(24), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                CBganz.Enabled = False
                CBpartiell.Enabled = False
                CBparallel.Enabled = False
                TXTlaborwert.Text = ""
            Else
                If CDbl(TXTlaborwert.Text) < Val(TXTAnfang.Text) Then
                    MessageBox.Show(MDIRAMS.Bez(25) & vbCrLf & MDIRAMS.Bez(26), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    CBganz.Enabled = False
                    CBpartiell.Enabled = False
                    CBparallel.Enabled = False
                    TXTlaborwert.Text = ""
                Else
                    ' A valid value enables the buttons only when TXTramswert also holds text.
                    CBganz.Enabled = TXTramswert.Text > ""
                    CBpartiell.Enabled = TXTramswert.Text > ""
                    CBparallel.Enabled = TXTramswert.Text > ""
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Mirrors the TXTlaborwert check, with the roles of the two fields swapped.
    ''' </summary>
    Private Sub TXTramswert_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTramswert.LostFocus
        If Not IsNumeric(TXTramswert.Text) Then
            If TXTramswert.Text > "" Then MessageBox.Show(MDIRAMS.Bez(21), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CBganz.Enabled = False
            CBpartiell.Enabled = False
            CBparallel.Enabled = False
            TXTramswert.Text = ""
        Else
            If CDbl(TXTramswert.Text) > Val(TXTEnde.Text) Then
                MessageBox.Show(MDIRAMS.Bez(23) & vbCrLf & MDIRAMS.Bez(24), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                CBganz.Enabled = False
                CBpartiell.Enabled = False
                CBparallel.Enabled = False
                TXTramswert.Text = ""
            Else
                If CDbl(TXTramswert.Text) < Val(TXTAnfang.Text) Then
                    MessageBox.Show(MDIRAMS.Bez(25) & vbCrLf & MDIRAMS.Bez(26), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    CBganz.Enabled = False
                    CBpartiell.Enabled = False
                    CBparallel.Enabled = False
                    TXTramswert.Text = ""
                Else
                    ' A valid value enables the buttons only when TXTlaborwert also holds text.
                    CBganz.Enabled = TXTlaborwert.Text > ""
                    CBpartiell.Enabled = TXTlaborwert.Text > ""
                    CBparallel.Enabled = TXTlaborwert.Text > ""
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' The tooltip is reassigned on every hover, so it uses the current MDIRAMS.Bez text.
    ''' </summary>
    Private Sub TXTlaborwert_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTlaborwert.MouseHover
        ToolTip1.ToolTipIcon = ToolTipIcon.Info
        Me.ToolTip1.SetToolTip(Me.TXTlaborwert, MDIRAMS.Bez(27))
    End Sub

    Private Sub TXTramswert_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTramswert.MouseHover
        ToolTip1.ToolTipIcon = ToolTipIcon.Info
        Me.ToolTip1.SetToolTip(Me.TXTramswert, MDIRAMS.Bez(28) & vbCrLf & MDIRAMS.Bez(29))
    End Sub

    ''' <summary>
    ''' Shifts the anchor point by the full difference of the interpolated positions and moves
    ''' nearby points by 75, 50 and 25 percent of it. Points farther away keep their values.
    ''' </summary>
    Private Sub CBpartiell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBpartiell.Click
        Dim i, index1 As Integer
        Dim xstart, stw, delta, ystart, ystw, y1, y2, y3, y4, A, B As Double
        If FRMkali1.TXTkurve.Text = MDIRAMS.Bez(19) Then
            For i = 0 To 16
                If MB16(i) > TXTlaborwert.Text Or i = 16 Then
                    xstart = STP(i)
                    stw = STP(i - 1)
                    ystart = MB16(i)
                    ystw = MB16(i - 1)
                    index1 = i - 1
                    Exit For
                End If
            Next i
            For i = 0 To 16
                If MB16(i) > TXTramswert.Text Or i = 16 Then
                    y1 = STP(i)
                    y2 = STP(i - 1)
                    y3 = MB16(i)
                    y4 = MB16(i - 1)
                    Exit For
                End If
            Next i
            A = Math.Round((100 / (ystart - ystw)) * (TXTlaborwert.Text - ystw), 0)
            delta = Math.Round(A * (xstart - 400 - (stw - 400)) / 100 + (stw - 400))
            B = Math.Round((100 / (y3 - y4)) * (TXTramswert.Text - y4), 0)
            A = Math.Round(B * (y1 - 400 - (y2 - 400)) / 100 + (y2 - 400))
            ' For a shift of -25, the neighbours get round(-18.75) = -19, round(-12.5) = -12 (half
            ' to even) and round(-6.25) = -6.
            STP(index1) = STP(index1) + A - delta
            ' The guards keep every tapered index between 1 and 15, so only the anchor itself can
            ' change STP(0), and STP(16) is never changed by this handler.
            If index1 > 1 Then STP(index1 - 1) = STP(index1 - 1) + Math.Round((A - delta) * 0.75, 0)
            If index1 > 2 Then STP(index1 - 2) = STP(index1 - 2) + Math.Round((A - delta) * 0.5, 0)
            If index1 > 3 Then STP(index1 - 3) = STP(index1 - 3) + Math.Round((A - delta) * 0.25, 0)
            If index1 < 15 Then STP(index1 + 1) = STP(index1 + 1) + Math.Round((A - delta) * 0.75, 0)
            If index1 < 14 Then STP(index1 + 2) = STP(index1 + 2) + Math.Round((A - delta) * 0.5, 0)
            If index1 < 13 Then STP(index1 + 3) = STP(index1 + 3) + Math.Round((A - delta) * 0.25, 0)

        Else
            For i = 0 To 16
                If MB16(i) > TXTlaborwert.Text Or i = 16 Then
                    xstart = STP(i)
                    stw = STP(i - 1)
                    ystart = MB16(i)
                    ystw = MB16(i - 1)
                    index1 = i - 1
                    Exit For
                End If
            Next i
            For i = 0 To 16
                If MB16(i) > TXTramswert.Text Or i = 16 Then
                    y1 = STP(i)
                    y2 = STP(i - 1)
                    y3 = MB16(i)
                    y4 = MB16(i - 1)
                    Exit For
                End If
            Next i
            A = Math.Round((100 / (ystart - ystw)) * (TXTlaborwert.Text - ystw), 0)
            delta = Math.Round(A * (xstart - 400 - (stw - 400)) / 100 + (stw - 400))
            B = Math.Round((100 / (y3 - y4)) * (TXTramswert.Text - y4), 0)
            A = Math.Round(B * (y1 - 400 - (y2 - 400)) / 100 + (y2 - 400))
            STP(index1) = STP(index1) + A - delta
            If index1 > 1 Then STP(index1 - 1) = STP(index1 - 1) + Math.Round((A - delta) * 0.75, 0)
            If index1 > 2 Then STP(index1 - 2) = STP(index1 - 2) + Math.Round((A - delta) * 0.5, 0)
            If index1 > 3 Then STP(index1 - 3) = STP(index1 - 3) + Math.Round((A - delta) * 0.25, 0)
            If index1 < 15 Then STP(index1 + 1) = STP(index1 + 1) + Math.Round((A - delta) * 0.75, 0)
            If index1 < 14 Then STP(index1 + 2) = STP(index1 + 2) + Math.Round((A - delta) * 0.5, 0)
            If index1 < 13 Then STP(index1 + 3) = STP(index1 + 3) + Math.Round((A - delta) * 0.25, 0)
        End If
        FRMkali1.ST0.Text = (Math.Round(STP(0) / 8, 0)) * 8
        FRMkali1.ST1.Text = STP(1)
        FRMkali1.ST2.Text = STP(2)
        FRMkali1.ST3.Text = STP(3)
        FRMkali1.ST4.Text = STP(4)
        FRMkali1.ST5.Text = STP(5)
        FRMkali1.ST6.Text = STP(6)
        FRMkali1.ST7.Text = STP(7)
        FRMkali1.ST8.Text = STP(8)
        FRMkali1.ST9.Text = STP(9)
        FRMkali1.ST10.Text = STP(10)
        FRMkali1.ST11.Text = STP(11)
        FRMkali1.ST12.Text = STP(12)
        FRMkali1.ST13.Text = STP(13)
        FRMkali1.ST14.Text = STP(14)
        FRMkali1.ST15.Text = STP(15)
        FRMkali1.ST16.Text = STP(16)
        FRMkali1.CBschreiben_Click(2, Nothing)
        TXTlaborwert.Text = ""
        TXTramswert.Text = ""
        Me.Hide()
        RAMSBASIC.Show()
    End Sub

    ''' <summary>
    ''' Hides the form and returns to RAMSBASIC without changing FRMkali1.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Hide()
        RAMSBASIC.Show()
    End Sub

    ''' <summary>
    ''' Comparing with Nothing treats it as an empty string, so the buttons are enabled as soon as
    ''' both fields hold any text. The numeric and range checks run later, on LostFocus.
    ''' </summary>
    Private Sub TXTlaborwert_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTlaborwert.TextChanged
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
    ''' Same rule as TXTlaborwert_TextChanged, so editing either field updates the buttons.
    ''' </summary>
    Private Sub TXTramswert_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTramswert.TextChanged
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

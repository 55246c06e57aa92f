' Collects a start value, an end value, a unit, a parameter choice and then a chain of readings
' beginning at ST0. Each entry is checked as it is typed, and the next input only appears once the
' previous one has text. Start and end produce seventeen evenly spaced setpoints, STP0 to STP16.
' Start, end, unit and parameter are copied into RAMSBASIC and FRMKALIkor1 as they change. From
' ST1 on, each reading handler stores in K1, K2 and so on the absolute difference to the reading
' before it. The start handler calls the end handler, and the ST0 handler calls the ST1 handler,
' so values that depend on an earlier entry are recomputed when it changes.
Partial Public Class FRMkali1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates the start, shows or hides the end field depending on whether the start has text,
    ''' copies the start out, and then has the setpoints recomputed.
    ''' </summary>
    Private Sub TXTAnfang_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTAnfang.TextChanged
        ' Any non-empty text passes this outer test, so an empty start shows no message. The inner
        ' check rejects text that IsNumeric refuses or that contains a comma, so "1,5" is refused
        ' while "1.5" passes.
        If TXTAnfang.Text > "" Or TXTAnfang.Text > Nothing Then
            If Not (IsNumeric(TXTAnfang.Text) And InStr(TXTAnfang.Text, ",") = 0) Then MessageBox.Show(MDIRAMS.Bez(21), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        ' Text longer than four characters only produces a warning here; unlike the reading
        ' fields, the start is not cleared and stays in use.
        If TXTAnfang.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.Bez(47), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        ' Hiding the end field does not clear its text, so an earlier end value still enters the
        ' setpoint formula.
        If TXTAnfang.Text > "" Then
            LBLende.Visible = True
            TXTEnde.Visible = True
            RAMSBASIC.MBA1.Text = TXTAnfang.Text
        Else
            LBLende.Visible = False
            TXTEnde.Visible = False
            RAMSBASIC.MBA1.Text = ""
        End If
        ' FRMKALIkor1 receives the start exactly as typed, including text that failed the checks
        ' above.
        FRMKALIkor1.TXTAnfang.Text = TXTAnfang.Text
        RAMSBASIC.MBA1.Text = TXTAnfang.Text
        ' The setpoints follow a change of the start.
        TXTEnde_TextChanged(sender, e)
        '------------------------------------------------------------------------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' Warns when the unit exceeds ten characters but keeps it. A non-empty unit reveals the
    ''' parameter selector, and the unit is copied to RAMSBASIC.Einheit1 and FRMKALIkor1.
    ''' </summary>
    Private Sub TXTunit_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTunit.TextChanged
        If TXTunit.Text.Length > 10 Then
            MessageBox.Show(MDIRAMS.Bez(48), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End If
        If TXTunit.Text > "" Then
            LBLparameter.Visible = True
            CBparameter.Visible = True
            RAMSBASIC.Einheit1.Text = TXTunit.Text
        Else
            LBLparameter.Visible = False
            CBparameter.Visible = False
            RAMSBASIC.Einheit1.Text = ""
        End If
        RAMSBASIC.Einheit1.Text = TXTunit.Text
        FRMKALIkor1.TXTunit.Text = TXTunit.Text
        '------------------------------------------------------------------------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' Setpoints are computed here (STP0 also in the ST0 handler), for a change of the end and,
    ''' through the start's handler, of the start.
    ''' </summary>
    Private Sub TXTEnde_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTEnde.TextChanged

        ' Same checks as for the start. Because the start handler calls this one, editing the
        ' start re-shows these messages for as long as the end is invalid.
        If TXTEnde.Text > "" Or TXTEnde.Text > Nothing Then
            If Not (IsNumeric(TXTEnde.Text) And InStr(TXTEnde.Text, ",") = 0) Then MessageBox.Show(MDIRAMS.Bez(46), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        If TXTEnde.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.Bez(47), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        ' A non-empty end reveals the unit field, continuing the chain start, end, unit,
        ' parameter.
        If TXTEnde.Text > "" Then
            LBLunit.Visible = True
            TXTunit.Visible = True
        Else
            LBLunit.Visible = False
            TXTunit.Visible = False

        End If
        ' The end is copied out as typed, like the start.
        RAMSBASIC.MBE1.Text = TXTEnde.Text
        FRMKALIkor1.TXTEnde.Text = TXTEnde.Text
        ' Each STPi is start + (end − start) / 16 × i, giving seventeen points in sixteen equal
        ' steps. Val turns empty text into 0 and other text into its leading number. Example:
        ' start 100, end 500 gives a step of 25, so STP4 = 200 and STP16 = 500; start 0, end 10
        ' gives STP1 = 0.625.
        STP0.Text = (Val(TXTEnde.Text) - Val(TXTAnfang.Text)) / 16 * 0 + Val(TXTAnfang.Text)
        STP1.Text = (Val(TXTEnde.Text) - Val(TXTAnfang.Text)) / 16 * 1 + Val(TXTAnfang.Text)
        STP2.Text = (Val(TXTEnde.Text) - Val(TXTAnfang.Text)) / 16 * 2 + Val(TXTAnfang.Text)
        STP3.Text = (Val(TXTEnde.Text) - Val(TXTAnfang.Text)) / 16 * 3 + Val(TXTAnfang.Text)
        STP4.Text = (Val(TXTEnde.Text) - Val(TXTAnfang.Text)) / 16 * 4 + Val(TXTAnfang.Text)
        STP5.Text = (Val(TXTEnde.Text) - Val(TXTAnfang.Text)) / 16 * 5 + Val(TXTAnfang.Text)
        STP6.Text = (Val(TXTEnde.Text) - Val(TXTAnfang.Text)) / 16 * 6 + Val(TXTAnfang.Text)
        STP7.Text = (Val(TXTEnde.Text) - Val(TXTAnfang.Text)) / 16 * 7 + Val(TXTAnfang.Text)
        STP8.Text = (Val(TXTEnde.Text) - Val(TXTAnfang.Text)) / 16 * 8 + Val(TXTAnfang.Text)
        STP9.Text = (Val(TXTEnde.Text) - Val(TXTAnfang.Text)) / 16 * 9 + Val(TXTAnfang.Text)
        STP10.Text = (Val(TXTEnde.Text) - Val(TXTAnfang.Text)) / 16 * 10 + Val(TXTAnfang.Text)
        STP11.Text = (Val(TXTEnde.Text) - Val(TXTAnfang.Text)) / 16 * 11 + Val(TXTAnfang.Text)
        STP12.Text = (Val(TXTEnde.Text) - Val(TXTAnfang.Text)) / 16 * 12 + Val(TXTAnfang.Text)
        STP13.Text = (Val(TXTEnde.Text) - Val(TXTAnfang.Text)) / 16 * 13 + Val(TXTAnfang.Text)
        STP14.Text = (Val(TXTEnde.Text) - Val(TXTAnfang.Text)) / 16 * 14 + Val(TXTAnfang.Text)
        STP15.Text = (Val(TXTEnde.Text) - Val(TXTAnfang.Text)) / 16 * 15 + Val(TXTAnfang.Text)
        ' With the factor 16 this equals the end itself. A reversed range such as start 500, end
        ' 100 gives descending setpoints with a step of −25.
        STP16.Text = (Val(TXTEnde.Text) - Val(TXTAnfang.Text)) / 16 * 16 + Val(TXTAnfang.Text)

    End Sub

    ''' <summary>
    ''' Choosing a parameter other than the text of MDIRAMS.Bez(49) restarts the entry of readings;
    ''' choosing that one hides Pb. In every case the choice is copied out afterwards.
    ''' </summary>
    Private Sub CBparameter_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBparameter.SelectedIndexChanged

        ' While ST0 holds 400 or more, this branch does nothing, so neither the reset nor the
        ' hiding of Pb happens and only the copying below runs. Example: with ST0 = 450, all
        ' readings stay when the parameter changes.
        If Val(ST0.Text) >= 400 Then
        ElseIf CBparameter.Text <> MDIRAMS.Bez(49) Then

            Pb.Visible = True
            ' Clearing a reading that held text raises its TextChanged, so the handlers of ST0 to
            ' ST8 run here and hide their successors. The explicit hiding below covers every field
            ' regardless of that order.
            ST0.Text = Nothing
            ST1.Text = Nothing
            ST2.Text = Nothing
            ST3.Text = Nothing
            ST4.Text = Nothing
            ST5.Text = Nothing
            ST6.Text = Nothing
            ST7.Text = Nothing
            ST8.Text = Nothing
            ST9.Text = Nothing
            ST10.Text = Nothing
            ST11.Text = Nothing
            ST12.Text = Nothing
            ST13.Text = Nothing
            ST14.Text = Nothing
            ST15.Text = Nothing
            ST16.Text = Nothing
            ' Only ST0 and L0 stay visible, so entry restarts from the first reading.
            L0.Visible = True
            ST0.Visible = True
            L1.Visible = False
            L2.Visible = False
            L3.Visible = False
            L4.Visible = False
            L5.Visible = False
            L6.Visible = False
            L7.Visible = False
            L8.Visible = False
            L9.Visible = False
            L10.Visible = False
            L11.Visible = False
            L12.Visible = False
            L13.Visible = False
            L14.Visible = False
            L15.Visible = False
            L16.Visible = False
            ST1.Visible = False
            ST2.Visible = False
            ST3.Visible = False
            ST4.Visible = False
            ST5.Visible = False
            ST6.Visible = False
            ST7.Visible = False
            ST8.Visible = False
            ST9.Visible = False
            ST10.Visible = False
            ST11.Visible = False
            ST12.Visible = False
            ST13.Visible = False
            ST14.Visible = False
            ST15.Visible = False
            ST16.Visible = False
            ' K1 to K16 are hidden but keep their text until a reading handler writes them again.
            K1.Visible = False
            K2.Visible = False
            K3.Visible = False
            K4.Visible = False
            K5.Visible = False
            K6.Visible = False
            K7.Visible = False
            K8.Visible = False
            K9.Visible = False
            K10.Visible = False
            K11.Visible = False
            K12.Visible = False
            K13.Visible = False
            K14.Visible = False
            K15.Visible = False
            K16.Visible = False
        Else


            ' Pb is hidden here while the readings stay as they are.
            Pb.Visible = False
        End If
        ' Runs after every branch, including the case where ST0 is 400 or more.
        RAMSBASIC.Para1.Text = CBparameter.Text
        FRMKALIkor1.TXTparameter.Text = CBparameter.Text
        '------------------------------------------------------------------------------------------------------------------------------------
    End Sub

    Private Sub ST0_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ST0.TextChanged
        ' As in ST1–ST8, an over-long or non-numeric first reading is cleared after the message.
        If ST0.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.Bez(47), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Setting Text here raises TextChanged again, so this handler re-enters with empty
            ' text before the outer call continues on the cleared value.
            ST0.Text = ""
            ' wert eingabe
        End If
        ' In Visual Basic a string compared with Nothing is equal when it is empty, so an empty
        ' reading skips the message. Only non-empty text that is not numeric or contains a comma
        ' is rejected.
        If Not (IsNumeric(ST0.Text) And InStr(ST0.Text, ",") = 0) And Not ST0.Text = Nothing Then
            MessageBox.Show(MDIRAMS.Bez(46), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST0.Text = ""
        End If
        ' Clearing ST0 hides ST1 and L1 again, and K1 follows a change of the first reading.
        If Not ST0.Text = Nothing Then
            ST1.Visible = True
            L1.Visible = True
        Else
            ST1.Visible = False
            L1.Visible = False
        End If
        ' Re-running the ST1 handler also re-checks ST1 and resets the visibility of ST2 and L2.
        ST1_TextChanged(sender, e)
        ' With the factor 0 this is just Val of the start; for example, start 100 gives STP0 =
        ' 100.
        STP0.Text = (Val(TXTEnde.Text) - Val(TXTAnfang.Text)) / 16 * 0 + Val(TXTAnfang.Text)
        '------------------------------------------------------------------------------------------------------------------------------------

    End Sub
    ''' <summary>
    ''' Centres Panel1 and CBback horizontally on the form. The Double from / is rounded when
    ''' assigned to Left; for example, width 801 and panel 500 give 150.5, which is stored as 150 by
    ''' banker's rounding.
    ''' </summary>
    Private Sub FRMkali1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Panel1.Left = ((Me.Width - Panel1.Width) / 2)
        CBback.Left = ((Me.Width - CBback.Width) / 2)
    End Sub

    ''' <summary>
    ''' Pattern repeated for ST2 to ST8: clear an over-long or invalid reading, reveal the next
    ''' field once this one has text, and store the absolute difference from the previous reading.
    ''' </summary>
    Private Sub ST1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ST1.TextChanged
        If ST1.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.Bez(47), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Clearing re-enters this handler with empty text, which hides ST2 and L2 before the
            ' outer call continues.
            ST1.Text = ""
        End If
        If Not (IsNumeric(ST1.Text) And InStr(ST1.Text, ",") = 0) And Not ST1.Text = Nothing Then
            MessageBox.Show(MDIRAMS.Bez(46), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST1.Text = ""
        End If
        If ST1.Text > "" Then
            ST2.Visible = True
            L2.Visible = True
            ' Both branches give the absolute difference, so the direction of change does not
            ' matter. ST0 = 100 and ST1 = 95 give K1 = 5, and equal readings give 0 through the
            ' Else branch.
            If Val(ST1.Text) > Val(ST0.Text) Then
                K1.Text = Val(ST1.Text) - Val(ST0.Text)
                K1.Visible = True
            Else
                K1.Text = Val(ST0.Text) - Val(ST1.Text)
                K1.Visible = True

            End If
        Else
            ' Emptying ST1 hides the next field but leaves the text and visibility of K1 as they
            ' were. ST2 keeps its text while hidden.
            ST2.Visible = False
            L2.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same steps as for ST1, comparing ST2 with ST1 and writing the result into K2.
    ''' </summary>
    Private Sub ST2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ST2.TextChanged
        If ST2.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.Bez(47), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST2.Text = ""
        End If

        If Not (IsNumeric(ST2.Text) And InStr(ST2.Text, ",") = 0) And Not ST2.Text = Nothing Then
            MessageBox.Show(MDIRAMS.Bez(46), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST2.Text = ""
        End If
        If ST2.Text > "" Then
            ST3.Visible = True
            L3.Visible = True
            ' K2 is only recomputed when ST2 changes, so a later edit of ST1 leaves K2 on the old
            ' difference.
            If Val(ST2.Text) > Val(ST1.Text) Then
                K2.Text = Val(ST2.Text) - Val(ST1.Text)
                K2.Visible = True
            Else
                K2.Text = Val(ST1.Text) - Val(ST2.Text)
                K2.Visible = True
            End If

        Else
            ST3.Visible = False
            L3.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same pattern one step further: ST3 is compared with ST2 into K3, and ST4 and L4 are
    ''' revealed.
    ''' </summary>
    Private Sub ST3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ST3.TextChanged
        If ST3.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.Bez(47), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST3.Text = ""
        End If
        If Not (IsNumeric(ST3.Text) And InStr(ST3.Text, ",") = 0) And Not ST3.Text = Nothing Then
            MessageBox.Show(MDIRAMS.Bez(46), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST3.Text = ""
        End If
        If ST3.Text > "" Then
            ST4.Visible = True
            L4.Visible = True
            If Val(ST3.Text) > Val(ST2.Text) Then
                K3.Text = Val(ST3.Text) - Val(ST2.Text)
                K3.Visible = True
            Else
                K3.Text = Val(ST2.Text) - Val(ST3.Text)
                K3.Visible = True
            End If

        Else
            ST4.Visible = False
            L4.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same pattern: ST4 is compared with ST3 into K4, and ST5 and L5 are revealed.
    ''' </summary>
    Private Sub ST4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ST4.TextChanged
        If ST4.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.Bez(47), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST4.Text = ""
        End If
        If Not (IsNumeric(ST4.Text) And InStr(ST4.Text, ",") = 0) And Not ST4.Text = Nothing Then
            MessageBox.Show(MDIRAMS.Bez(46), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST4.Text = ""
        End If
        If ST4.Text > "" Then
            ST5.Visible = True
            L5.Visible = True
            If Val(ST4.Text) > Val(ST3.Text) Then
                K4.Text = Val(ST4.Text) - Val(ST3.Text)
                K4.Visible = True
            Else
                K4.Text = Val(ST3.Text) - Val(ST4.Text)
                K4.Visible = True
            End If

        Else
            ST5.Visible = False
            L5.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same pattern: ST5 is compared with ST4 into K5, and ST6 and L6 are revealed.
    ''' </summary>
    Private Sub ST5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ST5.TextChanged
        If ST5.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.Bez(47), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST5.Text = ""
        End If
        If Not (IsNumeric(ST5.Text) And InStr(ST5.Text, ",") = 0) And Not ST5.Text = Nothing Then
            MessageBox.Show(MDIRAMS.Bez(46), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST5.Text = ""
        End If
        If ST5.Text > "" Then
            ST6.Visible = True
            L6.Visible = True
            If Val(ST5.Text) > Val(ST4.Text) Then
                K5.Text = Val(ST5.Text) - Val(ST4.Text)
                K5.Visible = True
            Else
                K5.Text = Val(ST4.Text) - Val(ST5.Text)
                K5.Visible = True
            End If

        Else
            ST6.Visible = False
            L6.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same pattern: ST6 is compared with ST5 into K6, and ST7 and L7 are revealed.
    ''' </summary>
    Private Sub ST6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ST6.TextChanged
        If ST6.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.Bez(47), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST6.Text = ""
        End If
        If Not (IsNumeric(ST6.Text) And InStr(ST6.Text, ",") = 0) And Not ST6.Text = Nothing Then
            MessageBox.Show(MDIRAMS.Bez(46), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST6.Text = ""
        End If
        If ST6.Text > "" Then
            ST7.Visible = True
            L7.Visible = True
            If Val(ST6.Text) > Val(ST5.Text) Then
                K6.Text = Val(ST6.Text) - Val(ST5.Text)
                K6.Visible = True
            Else
                K6.Text = Val(ST5.Text) - Val(ST6.Text)
                K6.Visible = True
            End If

        Else
            ST7.Visible = False
            L7.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same pattern: ST7 is compared with ST6 into K7, and ST8 and L8 are revealed.
    ''' </summary>
    Private Sub ST7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ST7.TextChanged
        If ST7.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.Bez(47), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST7.Text = ""
        End If
        If Not (IsNumeric(ST7.Text) And InStr(ST7.Text, ",") = 0) And Not ST7.Text = Nothing Then
            MessageBox.Show(MDIRAMS.Bez(46), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST7.Text = ""
        End If
        If ST7.Text > "" Then
            ST8.Visible = True
            L8.Visible = True
            If Val(ST7.Text) > Val(ST6.Text) Then
                K7.Text = Val(ST7.Text) - Val(ST6.Text)
                K7.Visible = True
            Else
                K7.Text = Val(ST6.Text) - Val(ST7.Text)
                K7.Visible = True
            End If

        Else
            ST8.Visible = False
            L8.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same pattern: ST8 is compared with ST7 into K8.
    ''' </summary>
    Private Sub ST8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ST8.TextChanged
        If ST8.Text.Length > 4 Then
            MessageBox.Show(MDIRAMS.Bez(47), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST8.Text = ""
        End If
        If Not (IsNumeric(ST8.Text) And InStr(ST8.Text, ",") = 0) And Not ST8.Text = Nothing Then
            MessageBox.Show(MDIRAMS.Bez(46), MDIRAMS.Bez(134), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ST8.Text = ""
        End If
        ' A non-empty ST8 reveals ST9 and L9, so the chain of readings continues past this
        ' handler.
        If ST8.Text > "" Then
            ST9.Visible = True
            L9.Visible = True
            If Val(ST8.Text) > Val(ST7.Text) Then
                K8.Text = Val(ST8.Text) - Val(ST7.Text)
                K8.Visible = True
            Else
                K8.Text = Val(ST7.Text) - Val(ST8.Text)
                K8.Visible = True
            End If

        Else
            ST9.Visible = False
            L9.Visible = False
        End If
    End Sub

End Class

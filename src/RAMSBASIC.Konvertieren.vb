' Decodes a received byte record into the fields of a form: Konvertieren2 fills FRMKALI2 and
' Konvertieren3 fills FRMKALI3, both with the same layout. Byte 2 selects the parameter entry.
' Bytes 3–7, 8–14 and 15–18 form text fields, each cut at the first 63 or 36. Byte 19 is scaled by
' 8. The record needs at least 20 elements, since index 19 is always read. A hover handler shows a
' two-line tooltip on CBansehen.
Partial Public Class RAMSBASIC
    Inherits System.Windows.Forms.Form

    Private Sub Konvertieren2(ByVal inp)
        Dim i As Integer
        Dim an As String
        Dim adr As String = ""
        an = ""
        Dim ein As Integer
        Dim en As String = ""
        ein = 0
        ' Codes 65 to 76 map to indices 1 to 12, so 67 gives 3; any other code leaves the current
        ' selection untouched.
        Select Case inp(2)
            Case 65 : FRMKALI2.CBparameter.SelectedIndex = 1
            Case 66 : FRMKALI2.CBparameter.SelectedIndex = 2
            Case 67 : FRMKALI2.CBparameter.SelectedIndex = 3
            Case 68 : FRMKALI2.CBparameter.SelectedIndex = 4
            Case 69 : FRMKALI2.CBparameter.SelectedIndex = 5
            Case 70 : FRMKALI2.CBparameter.SelectedIndex = 6
            Case 71 : FRMKALI2.CBparameter.SelectedIndex = 7
            Case 72 : FRMKALI2.CBparameter.SelectedIndex = 8
            Case 73 : FRMKALI2.CBparameter.SelectedIndex = 9
            Case 74 : FRMKALI2.CBparameter.SelectedIndex = 10
            Case 75 : FRMKALI2.CBparameter.SelectedIndex = 11
            Case 76 : FRMKALI2.CBparameter.SelectedIndex = 12
        End Select
        ' Each field stops at its first 63 or 36, so it can be shorter than its slot, or empty if
        ' that byte comes first.
        For i = 3 To 7
            If (inp(i) = 63) Or (inp(i) = 36) Then Exit For
            adr = adr & Chr(inp(i))
        Next

        For i = 8 To 14
            If (inp(i) = 63) Or (inp(i) = 36) Then Exit For

            en = en & Chr(inp(i))
        Next
        FRMKALI2.TXTunit.Text = en
        For i = 15 To 18
            If (inp(i) = 63) Or (inp(i) = 36) Then Exit For
            an = an & Chr(inp(i))
        Next

        FRMKALI2.TXTAnfang.Text = an
        ' Bytes 3–7 land in TXTEnde, while bytes 15–18 go to TXTAnfang.
        FRMKALI2.TXTEnde.Text = adr

        ' Byte 19 is ST0 / 8, as CBschreiben sends it.
        ein = inp(19) * 8
        ' For example, a byte of 25 shows as 200; the integer becomes text on assignment.
        FRMKALI2.ST0.Text = ein

    End Sub

    ''' <summary>
    ''' Same layout and steps as Konvertieren2, but written into FRMKALI3.
    ''' </summary>
    Private Sub Konvertieren3(ByVal inp)
        Dim i As Integer
        Dim an As String
        Dim adr As String = ""
        an = ""
        Dim ein As Integer
        Dim en As String = ""
        ein = 0
        Select Case inp(2)
            Case 65 : FRMKALI3.CBparameter.SelectedIndex = 1
            Case 66 : FRMKALI3.CBparameter.SelectedIndex = 2
            Case 67 : FRMKALI3.CBparameter.SelectedIndex = 3
            Case 68 : FRMKALI3.CBparameter.SelectedIndex = 4
            Case 69 : FRMKALI3.CBparameter.SelectedIndex = 5
            Case 70 : FRMKALI3.CBparameter.SelectedIndex = 6
            Case 71 : FRMKALI3.CBparameter.SelectedIndex = 7
            Case 72 : FRMKALI3.CBparameter.SelectedIndex = 8
            Case 73 : FRMKALI3.CBparameter.SelectedIndex = 9
            Case 74 : FRMKALI3.CBparameter.SelectedIndex = 10
            Case 75 : FRMKALI3.CBparameter.SelectedIndex = 11
            Case 76 : FRMKALI3.CBparameter.SelectedIndex = 12
        End Select
        For i = 3 To 7
            If (inp(i) = 63) Or (inp(i) = 36) Then Exit For
            adr = adr & Chr(inp(i))
        Next

        For i = 8 To 14
            If (inp(i) = 63) Or (inp(i) = 36) Then Exit For

            en = en & Chr(inp(i))
        Next
        FRMKALI3.TXTunit.Text = en
        For i = 15 To 18
            If (inp(i) = 63) Or (inp(i) = 36) Then Exit For
            an = an & Chr(inp(i))
        Next

        FRMKALI3.TXTAnfang.Text = an
        FRMKALI3.TXTEnde.Text = adr

        ' Byte 19 is ST0 / 8, as CBschreiben sends it.
        ein = inp(19) * 8
        FRMKALI3.ST0.Text = ein

    End Sub
    Private Sub CBansehen_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBansehen.MouseHover
        ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        ' The tooltip is set only while CBaufzeichnen shows the Bez(127) caption; otherwise any
        ' earlier tooltip stays.
        If CBaufzeichnen.Text = MDIRAMS.Bez(127) Then
            ToolTip1.SetToolTip(CBansehen, MDIRAMS.Bez(267) & vbCrLf & MDIRAMS.Bez(268))
        End If


    End Sub
End Class

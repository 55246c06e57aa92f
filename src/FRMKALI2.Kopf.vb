' Builds a 21-byte "s5" frame from the parameter choice, start and end values and unit text, then
' passes it to RAMSBASIC.PLesenSchreiben.
Partial Public Class FRMKALI2
    Inherits System.Windows.Forms.Form

    Sub S5()
        Dim I As Integer
        Dim writebuffer(20) As Byte
        Dim b As Byte
        ' The encoding below holds 0 to 2047, so the range is sent within those bounds.
        Dim Anfang As Double = Math.Min(Math.Max(Val(TXTAnfang.Text), 0), 2047)
        Dim Ende As Double = Math.Min(Math.Max(Val(TXTEnde.Text), 0), 2047)
        writebuffer(0) = &H73 '"s"
        writebuffer(1) = &H35 '"5"
        writebuffer(2) = CBparameter.SelectedIndex
        If Anfang > 255 Then
            ' Values above 255 are sent as the quotient and remainder of division by 8, flagged
            ' "1"; for example, 1000 becomes 125, 0, "1".
            writebuffer(3) = Int(Anfang / 8)
            writebuffer(4) = Anfang Mod 8
            writebuffer(5) = &H31 '"1"
        Else
            ' Smaller values go unchanged, with "0" in both following bytes.
            writebuffer(3) = Anfang
            writebuffer(4) = &H30
            writebuffer(5) = &H30
        End If
        If Ende > 255 Then
            writebuffer(6) = Int(Ende / 8)
            writebuffer(7) = Ende Mod 8
            writebuffer(8) = &H31
        Else
            writebuffer(6) = Ende
            writebuffer(7) = &H30
            writebuffer(8) = &H30
        End If
        ' At most 11 unit characters fit in bytes 9 to 19.
        For I = 9 To 9 + Math.Min(TXTunit.Text.Length, 11) - 1
            writebuffer(I) = Asc(TXTunit.Text.Substring(I - 9, 1))
        Next
        ' Pads the rest with "$"; with 11 or more characters this loop does nothing.
        For I = 9 + TXTunit.Text.Length To 19
            writebuffer(I) = &H24 '"$"
        Next
        b = 0
        ' The XOR of bytes 0 to 19 becomes the check byte at index 20.
        For I = 0 To 19
            b = b Xor writebuffer(I)
        Next
        writebuffer(20) = b
        RAMSBASIC.PLesenSchreiben(writebuffer, 2, 5, 5, 21)
    End Sub
End Class

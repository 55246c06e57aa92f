Partial Public Class FRMKALI2
    Inherits System.Windows.Forms.Form

    Sub S5()
        Dim I As Integer
        Dim writebuffer(20) As Byte
        Dim b As Byte
        Dim buf(5) As Byte
        writebuffer(0) = &H73 '"s"
        writebuffer(1) = &H35 '"5"
        writebuffer(2) = CBparameter.SelectedIndex
        ' Values above 255 are sent as value \ 8, value Mod 8 and flag "1", so 1000 gives 125, 0,
        ' "1". Smaller values take one byte followed by "0", "0".
        If Val(TXTAnfang.Text) > 255 Then
            writebuffer(3) = CInt(Int(Val(TXTAnfang.Text) / 8))
            writebuffer(4) = Val(TXTAnfang.Text) Mod 8
            writebuffer(5) = &H31 '"1"
        Else
            writebuffer(3) = Val(TXTAnfang.Text)
            writebuffer(4) = &H30
            writebuffer(5) = &H30
        End If
        If Val(TXTEnde.Text) > 255 Then
            writebuffer(6) = CInt(Int(Val(TXTEnde.Text) / 8))
            writebuffer(7) = Val(TXTEnde.Text) Mod 8
            writebuffer(8) = &H31
        Else
            writebuffer(6) = Val(TXTEnde.Text)
            writebuffer(7) = &H30
            writebuffer(8) = &H30
        End If
        ' The unit text fills bytes 9 to 19, so it holds at most 11 characters. The rest is padded
        ' with "$".
        For I = 9 To 9 + TXTunit.Text.Length - 1
            writebuffer(I) = Asc(TXTunit.Text.Substring(I - 9, 1))
        Next
        For I = 9 + TXTunit.Text.Length To 19
            writebuffer(I) = &H24 '"$"
        Next
        ' Byte 20 is the XOR of bytes 0 to 19, so it must be computed after every field is set.
        b = 0
        For I = 0 To 19
            b = b Xor writebuffer(I)
        Next
        writebuffer(20) = b
        buf = RAMSBASIC.PLesenSchreiben(writebuffer, 2, 5, 5, 21)
    End Sub
End Class

' Moves product data between the TAB1 grid and a connected device through PLesenSchreiben,
' switches the device between basic and calibration mode, selects the mA source character, and
' sets which controls are usable. Grid row z goes on the wire as number z + 1. Its nine value
' columns sit at even indices 2 to 18, and each has a suffix column to its right. Writing packs
' each value and suffix into two bytes, and reading unpacks the same layout, so the two click
' handlers must stay in step. After each exchange the shared Zeit flag is checked; when it is set,
' it is cleared and the handler stops.
Imports System.IO
Partial Public Class RAMSBASIC
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Sends the eight grid rows one after another. Each row is a 21-byte frame: opcode, row number
    ''' as an ASCII digit, nine two-byte value fields and a closing XOR checksum.
    ''' </summary>
    Public Sub CBProduktdatenschreiben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBProduktdatenschreiben.Click
        EinAus(False)
        Dim Datum(5) As Byte
        Dim [cbyte] As Byte
        Dim Sendebyte(20) As Byte
        Dim Datenbytes(8), SDsp(8), SDs(8) As String

        ' z is the zero-based grid row, and Str(z + 1) shows the 1-based number in the status
        ' line. Refresh paints it before the blocking exchange below.
        For z = 0 To 7
            TXTverbindungsstatus.Text = MDIRAMS.Bez(120) & Str(z + 1)
            TXTverbindungsstatus.Refresh()

            ' Clears the frame and the bit strings left from the previous row. This is needed
            ' because the loop below appends to Datenbytes instead of assigning it.
            For i = 0 To 20
                Sendebyte(i) = 0
                If i < 9 Then Datenbytes(i) = Nothing
            Next

            ' i walks the value columns 2, 4 ... 18, and (i - 2) / 2 turns that into field index 0
            ' to 8. The field's two bytes land at Sendebyte(i) and Sendebyte(i + 1).
            For i = 2 To 18 Step 2
                TAB1.CurrentCell = TAB1(i, z)
                ' Val turns an empty or non-numeric cell into 0.
                Dim M As Integer = Val(TAB1.CurrentCell.Value)

                ' Builds an 11-bit string, most significant bit first, by trial subtraction of
                ' each power of two. A value above 2047 keeps a positive rest at every step and
                ' comes out as all ones, and a negative value comes out as all zeros. Example:
                ' 1000 gives 01111101000.
                For j = 10 To 0 Step -1
                    M = M - (2 ^ j)
                    If M >= 0 Then
                        Datenbytes((i - 2) / 2) = Datenbytes((i - 2) / 2) & "1"
                    Else
                        Datenbytes((i - 2) / 2) = Datenbytes((i - 2) / 2) & "0"
                        M = M + (2 ^ j)
                    End If
                Next
                ' The upper eight of the 11 bits form the first byte of the field. For 01111101000
                ' that is 01111101, which the next loop sums to 125.
                SDsp((i - 2) / 2) = Datenbytes((i - 2) / 2).Substring(0, 8)

                For k = 0 To 7
                    If SDsp((i - 2) / 2).Substring(k, 1) = "1" Then Sendebyte(i) = Sendebyte(i) + (2 ^ (7 - k))
                Next

                ' The lower three bits become the top of the second byte, and the five-bit suffix
                ' code below fills its bottom five bits.
                SDs((i - 2) / 2) = Datenbytes((i - 2) / 2).Substring(8, 3)

                TAB1.CurrentCell = TAB1(i + 1, z)
                Dim Zusatzzeichen = CType(TAB1.CurrentCell.Value, String)

                ' The suffix text must be empty or one of these entries, so that SDs reaches the
                ' eight characters the byte loop reads. Example: value 1000 with "<SP" gives 000 &
                ' 00100, so the second byte is 4. The read handler maps the same patterns back to
                ' text.
                Select Case Zusatzzeichen
                    Case ""
                        SDs((i - 2) / 2) = SDs((i - 2) / 2) & "00000"
                    Case Nothing
                        SDs((i - 2) / 2) = SDs((i - 2) / 2) & "00000"
                    Case "ina"
                        SDs((i - 2) / 2) = SDs((i - 2) / 2) & "00000"
                    Case "<SP"
                        SDs((i - 2) / 2) = SDs((i - 2) / 2) & "00100"
                    Case ">SP"
                        SDs((i - 2) / 2) = SDs((i - 2) / 2) & "00110"
                    Case "i±5"
                        SDs((i - 2) / 2) = SDs((i - 2) / 2) & "01000"
                    Case "i±9"
                        SDs((i - 2) / 2) = SDs((i - 2) / 2) & "01100"
                    Case "i±17"
                        SDs((i - 2) / 2) = SDs((i - 2) / 2) & "10000"
                    Case "i±33"
                        SDs((i - 2) / 2) = SDs((i - 2) / 2) & "10100"
                    Case "i±49"
                        SDs((i - 2) / 2) = SDs((i - 2) / 2) & "11000"
                    Case "i±65"
                        SDs((i - 2) / 2) = SDs((i - 2) / 2) & "11100"
                    Case "a±4"
                        SDs((i - 2) / 2) = SDs((i - 2) / 2) & "01010"
                    Case "a±8"
                        SDs((i - 2) / 2) = SDs((i - 2) / 2) & "01110"
                    Case "a±16"
                        SDs((i - 2) / 2) = SDs((i - 2) / 2) & "10010"
                    Case "a±32"
                        SDs((i - 2) / 2) = SDs((i - 2) / 2) & "10110"
                    Case "a±48"
                        SDs((i - 2) / 2) = SDs((i - 2) / 2) & "11010"
                    Case "a±64"
                        SDs((i - 2) / 2) = SDs((i - 2) / 2) & "11110"
                End Select
                For k = 0 To 7
                    If SDs((i - 2) / 2).Substring(k, 1) = "1" Then Sendebyte(i + 1) = Sendebyte(i + 1) + (2 ^ (7 - k))
                Next
            Next
            ' Asc of the row number taken as text sends rows 1 to 8 as the characters '1' to '8',
            ' 0x31 to 0x38.
            Sendebyte(0) = &H73                         'schreiben
            Sendebyte(1) = Asc(z + 1)                   'Geber
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            'Kontrollsumme
            [cbyte] = 0
            ' The checksum is the XOR of bytes 0 to 19 and travels in byte 20, the last of the 21
            ' bytes handed to PLesenSchreiben.
            For i = 0 To 19
                [cbyte] = [cbyte] Xor Sendebyte(i)
            Next
            Sendebyte(20) = [cbyte]

            Datum = PLesenSchreiben(Sendebyte, 2, 5, 5, 21)
            ' When Zeit is set after a row, the flag is cleared and the remaining rows are not
            ' sent.
            If Zeit = True Then
                Zeit = False
                Exit Sub
            End If
        Next
        ' Reached only when all eight rows went through without Zeit being set.
        EinAus(True)
        TXTverbindungsstatus.Text = MDIRAMS.Bez(121)
    End Sub

    ''' <summary>
    ''' Requests each of the eight rows with a three-byte frame and unpacks the 21-byte reply into
    ''' the grid. It reverses the layout built by CBProduktdatenschreiben_Click.
    ''' </summary>
    Private Sub CBproduktdatenlesen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBproduktdatenlesen.Click
        EinAus(False)
        Dim m As Integer
        Dim Kontrollbyte As Byte
        Dim Sendebyte(2) As Byte
        Dim Datum(20) As Byte
        Dim Datenbytes(9) As String

        For j = 1 To 8
            TXTverbindungsstatus.Text = MDIRAMS.Bez(122) & Str(j)
            TXTverbindungsstatus.Refresh()

            ' The loop runs to 20 but only clears three frame bytes and nine bit strings. The
            ' guards keep each index inside its array.
            For i = 0 To 20
                If i < 3 Then Sendebyte(i) = 0
                If i < 9 Then Datenbytes(i) = Nothing
            Next

            ' Frame layout: read opcode, row number as an ASCII digit, then the XOR of those two.
            Sendebyte(0) = &H70          'Operationscode
            Sendebyte(1) = Asc(j)        'Geber
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            'Kontrollsumme
            Kontrollbyte = Sendebyte(0) Xor Sendebyte(1)
            ' Example: for row 3, 0x70 Xor 0x33 gives checksum 0x43.
            Sendebyte(2) = Kontrollbyte
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            Datum = PLesenSchreiben(Sendebyte, 2, 21, 21, 3)
            ' On Zeit the flag is cleared and the rows not yet read keep their old cell contents.
            If Zeit = True Then
                Zeit = False
                Exit Sub
            End If

            ' Reply bytes 2 to 19 hold the nine fields in write-frame order, and field index (i -
            ' 2) / 2 selects the grid column pair i, i + 1.
            For i = 2 To 18 Step 2
                Dim Zusatzcode As String
                Dim Wert As Integer = Datum(i)
                ' Expands each of the two bytes into eight bits, most significant first, to give a
                ' 16-character string.
                For k = 7 To 0 Step -1
                    Wert = Wert - (2 ^ k)
                    If Wert > -1 Then
                        Datenbytes((i - 2) / 2) = Datenbytes((i - 2) / 2) & "1"
                    Else
                        Datenbytes((i - 2) / 2) = Datenbytes((i - 2) / 2) & "0"
                        Wert = Wert + (2 ^ k)
                    End If
                Next
                Wert = Datum(i + 1)
                For k = 7 To 0 Step -1
                    Wert = Wert - (2 ^ k)
                    If Wert > -1 Then
                        Datenbytes((i - 2) / 2) = Datenbytes((i - 2) / 2) & "1"
                    Else
                        Datenbytes((i - 2) / 2) = Datenbytes((i - 2) / 2) & "0"
                        Wert = Wert + (2 ^ k)
                    End If
                Next

                ' The first eleven bits are the value and the last five the suffix code. Example:
                ' bytes 125 and 4 give 0111110100000100, which splits into value bits 01111101000
                ' and code 00100.
                Zusatzcode = Datenbytes((i - 2) / 2).Substring(11, 5)
                Datenbytes((i - 2) / 2) = Datenbytes((i - 2) / 2).Substring(0, 11)

                ' Sums the 11 bits into m, so 01111101000 gives 1000. m starts at 0 and is reset
                ' after each field.
                For k = 0 To 10
                    If Datenbytes((i - 2) / 2).Substring(k, 1) = "1" Then m = m + (2 ^ (10 - k))
                Next

                TAB1.CurrentCell = TAB1(i, j - 1)

                ' A zero value is shown as an empty cell, and the write handler reads an empty
                ' cell back as 0.
                If m = 0 Then
                    TAB1.CurrentCell.Value = ""
                Else
                    TAB1.CurrentCell.Value = m
                End If

                ' Code 00000 shows "ina" only next to a nonzero value. A pattern not listed leaves
                ' the suffix cell untouched, because CurrentCell is still the value cell.
                Select Case Zusatzcode
                    Case "00000"
                        If Val(TAB1.CurrentCell.Value) > 0 Then
                            TAB1.CurrentCell = TAB1(i + 1, j - 1)
                            TAB1.CurrentCell.Value = "ina"
                        Else
                            TAB1.CurrentCell = TAB1(i + 1, j - 1)
                            TAB1.CurrentCell.Value = ""
                        End If
                    Case "00100"
                        TAB1.CurrentCell = TAB1(i + 1, j - 1)
                        TAB1.CurrentCell.Value = "<SP"
                    Case "00110"
                        TAB1.CurrentCell = TAB1(i + 1, j - 1)
                        TAB1.CurrentCell.Value = ">SP"
                    Case "01000"
                        TAB1.CurrentCell = TAB1(i + 1, j - 1)
                        TAB1.CurrentCell.Value = "i±5"
                    Case "01100"
                        TAB1.CurrentCell = TAB1(i + 1, j - 1)
                        TAB1.CurrentCell.Value = "i±9"
                    Case "10000"
                        TAB1.CurrentCell = TAB1(i + 1, j - 1)
                        TAB1.CurrentCell.Value = "i±17"
                    Case "10100"
                        TAB1.CurrentCell = TAB1(i + 1, j - 1)
                        TAB1.CurrentCell.Value = "i±33"
                    Case "11000"
                        TAB1.CurrentCell = TAB1(i + 1, j - 1)
                        TAB1.CurrentCell.Value = "i±49"
                    Case "11100"
                        TAB1.CurrentCell = TAB1(i + 1, j - 1)
                        TAB1.CurrentCell.Value = "i±65"
                    Case "01010"
                        TAB1.CurrentCell = TAB1(i + 1, j - 1)
                        TAB1.CurrentCell.Value = "a±4"
                    Case "01110"
                        TAB1.CurrentCell = TAB1(i + 1, j - 1)
                        TAB1.CurrentCell.Value = "a±8"
                    Case "10010"
                        TAB1.CurrentCell = TAB1(i + 1, j - 1)
                        TAB1.CurrentCell.Value = "a±16"
                    Case "10110"
                        TAB1.CurrentCell = TAB1(i + 1, j - 1)
                        TAB1.CurrentCell.Value = "a±32"
                    Case "11010"
                        TAB1.CurrentCell = TAB1(i + 1, j - 1)
                        TAB1.CurrentCell.Value = "a±48"
                    Case "11110"
                        TAB1.CurrentCell = TAB1(i + 1, j - 1)
                        TAB1.CurrentCell.Value = "a±64"
                End Select
                m = 0
            Next
        Next
        TXTverbindungsstatus.Text = MDIRAMS.Bez(123)
        EinAus(True)
    End Sub

    ''' <summary>
    ''' Sets the enabled and visible state of the buttons and of the main window's menus from the
    ''' Zykl, Aufzeichnen and SPEZIAL flags and the mode text. The three blocks run in order, so
    ''' with Zykl and Aufzeichnen both set the recording block wins; for example, CBzykl ends up
    ''' disabled.
    ''' </summary>
    Private Sub EinAus(ByVal EA As Object)
        If Zykl = True Then
            CBbetriebsart.Enabled = False
            CBproduktdatenlesen.Visible = False
            CBProduktdatenschreiben.Visible = False
            CBkorr1.Enabled = False
            CBkorr2.Enabled = False
            CBkorr3.Enabled = False
            CBSystemdaten.Enabled = False
            CBmA.Enabled = False
            CBfeuchtealarmzur.Enabled = False
            CBfeuchtealarmaktivieren.Enabled = False
            CBnull.Enabled = False
            CBkali.Enabled = False
            CBkali1.Enabled = False
            CBkali2.Enabled = False
            CBkali3.Enabled = False
            CBaufzeichnen.Enabled = False
            CBansehen.Enabled = False
            CBlesen.Enabled = False
            CBzykl.Enabled = True
            MDIRAMS.MDatei.Enabled = False
            MDIRAMS.Menuinfo.Enabled = False
            ' C1 turns red with "i" while Zykl or Aufzeichnen is set, and turns green and empty in
            ' the block below.
            C1.BackColor = Color.Red
            C1.Text = "i"
        End If

        ' Runs only when neither Zykl nor Aufzeichnen is set.
        If Zykl = False And Aufzeichnen = False Then
            C1.BackColor = Color.Green
            C1.Text = Nothing
            CBkali.Enabled = True
            ' Under SPEZIAL the mode button stays off. Each correction button is enabled only when
            ' its own calibration window's ST16 and TXTEnde texts and the matching Para field are
            ' all non-empty.
            If SPEZIAL = True Then
                CBbetriebsart.Enabled = False
                If FRMkali1.ST16.Text <> Nothing And FRMkali1.TXTEnde.Text <> Nothing And Para1.Text <> Nothing Then CBkorr1.Enabled = True Else CBkorr1.Enabled = False
                If FRMKALI2.ST16.Text <> Nothing And FRMKALI2.TXTEnde.Text <> Nothing And Para2.Text <> Nothing Then CBkorr2.Enabled = True Else CBkorr2.Enabled = False
                If FRMKALI3.ST16.Text <> Nothing And FRMKALI3.TXTEnde.Text <> Nothing And Para3.Text <> Nothing Then CBkorr3.Enabled = True Else CBkorr3.Enabled = False
                CBkali1.Enabled = True
                CBkali2.Enabled = True
                CBkali3.Enabled = True
            Else
                CBbetriebsart.Enabled = True
            End If
            ' The product data buttons and CBmA are offered only while the mode text equals
            ' Bez(62).
            If TXTbetriebsart.Text = MDIRAMS.Bez(62) Then
                CBproduktdatenlesen.Visible = True
                CBproduktdatenlesen.Enabled = True
                CBProduktdatenschreiben.Visible = True
                CBProduktdatenschreiben.Enabled = True
                CBmA.Enabled = True
            Else
                CBproduktdatenlesen.Visible = False
                CBProduktdatenschreiben.Visible = False
                CBmA.Enabled = False
            End If
            CBSystemdaten.Enabled = True
            CBfeuchtealarmzur.Enabled = True
            CBfeuchtealarmaktivieren.Enabled = True
            CBnull.Enabled = True
            CBaufzeichnen.Enabled = True
            CBansehen.Enabled = True
            CBlesen.Enabled = True
            CBzykl.Enabled = True
            MDIRAMS.MDatei.Enabled = True
            MDIRAMS.Menuinfo.Enabled = True
        End If

        ' While recording, only CBaufzeichnen and CBansehen stay usable. The product data buttons
        ' are disabled but keep their visibility.
        If Aufzeichnen = True Then
            C1.BackColor = Color.Red
            C1.Text = "i"
            CBbetriebsart.Enabled = False
            CBproduktdatenlesen.Enabled = False
            CBProduktdatenschreiben.Enabled = False
            CBkorr1.Enabled = False
            CBkorr2.Enabled = False
            CBkorr3.Enabled = False
            CBSystemdaten.Enabled = False
            CBmA.Enabled = False
            CBfeuchtealarmzur.Enabled = False
            CBfeuchtealarmaktivieren.Enabled = False
            CBnull.Enabled = False
            CBkali.Enabled = False
            CBkali1.Enabled = False
            CBkali2.Enabled = False
            CBkali3.Enabled = False
            CBaufzeichnen.Enabled = True
            CBansehen.Enabled = True
            CBlesen.Enabled = False
            CBzykl.Enabled = False
            MDIRAMS.MDatei.Enabled = False
            MDIRAMS.Menuinfo.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Toggles between basic and calibration mode based on TXTkali's text. It sends one three-byte
    ''' command per switch and finishes by calling CBSystemdaten_Click.
    ''' </summary>
    Public Sub CBkali_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBkali.Click
        Dim Datum(5) As Byte
        Dim [cbyte] As Byte
        Dim Sendebyte(2) As Byte

        If TXTkali.Text = "BASIC" Then
            TAB1.Visible = False
            Panel10.Visible = True
            [cbyte] = &H12             'Basic Gerät aufs Kali umschalten
            ' 0x12 equals 0x73 Xor Asc("a") (0x61), so this frame has the same opcode, character,
            ' checksum layout as the others.
            Sendebyte(0) = &H73
            Sendebyte(1) = Asc("a")
            Sendebyte(2) = [cbyte]
            Datum = PLesenSchreiben(Sendebyte, 2, 5, 5, 3)
            ' A Zeit exit here leaves TAB1 hidden and Panel10 shown, but skips the label and
            ' button changes below.
            If Zeit = True Then
                Zeit = False
                Exit Sub
            End If

            ' Substring(3, 2) takes the fourth and fifth characters, so the processor text needs
            ' at least five characters; "12.41" reads as "41". "41" gives PITCH for exactly
            ' "12.41" and KALI otherwise, "47" gives COMBINE, and any other code leaves TXTkali
            ' unchanged.
            If TXTprozessor.Text.Substring(3, 2) = "41" Then
                If TXTprozessor.Text = "12.41" Then
                    TXTkali.Text = "PITCH"
                Else
                    TXTkali.Text = "KALI"
                End If
            ElseIf TXTprozessor.Text.Substring(3, 2) = "47" Then
                TXTkali.Text = "COMBINE"
            End If

            If TXTbetriebsart.Text = MDIRAMS.Bez(62) Then
                ' 0x0C is the checksum 0x6D Xor Asc("a"). This second command is sent only while
                ' the mode text equals Bez(62).
                [cbyte] = &HC
                Sendebyte(0) = &H6D
                Sendebyte(1) = Asc("a")
                Sendebyte(2) = [cbyte]
                Datum = PLesenSchreiben(Sendebyte, 2, 5, 5, 3)
                If Zeit = True Then
                    Zeit = False
                    Exit Sub
                End If
            End If

            ' Calibration layout: the mode text becomes Bez(63), the product data buttons hide and
            ' the calibration buttons appear. CBkali2 is the exception and stays hidden for
            ' processor "12.41".
            CBbetriebsart.Enabled = False
            TXTbetriebsart.Text = MDIRAMS.Bez(63)
            CBproduktdatenlesen.Visible = False
            CBProduktdatenschreiben.Visible = False
            CBkali1.Visible = True
            CBkali1.Enabled = True
            If TXTprozessor.Text = "12.41" Then
                CBkali2.Visible = False
                CBkali2.Enabled = False
            Else
                CBkali2.Visible = True
                CBkali2.Enabled = True
            End If
            CBkali3.Visible = True
            CBkali3.Enabled = True
        Else
            TAB1.Visible = False
            Panel10.Visible = False
            ' 0x17 is the checksum 0x73 Xor Asc("d").
            [cbyte] = &H17
            Sendebyte(0) = &H73
            Sendebyte(1) = Asc("d")
            Sendebyte(2) = [cbyte]
            Datum = PLesenSchreiben(Sendebyte, 2, 5, 5, 3)
            If Zeit = True Then
                Zeit = False
                Exit Sub
            End If
            ' The label returns to "BASIC" only after a successful exchange, so a Zeit exit keeps
            ' the calibration label and buttons.
            TXTkali.Text = "BASIC"

            If TXTbetriebsart.Text = MDIRAMS.Bez(62) Then CBbetriebsart.Enabled = True

            CBkali1.Visible = False
            CBkali2.Visible = False
            CBkali3.Visible = False
        End If
        ' Both branches end here with 2 as sender. The Zeit exits above return before this call.
        CBSystemdaten_Click(2, Nothing)
    End Sub

    ''' <summary>
    ''' Picks the tooltip from the same processor code characters as CBkali_Click. Any other code
    ''' keeps the tooltip set earlier.
    ''' </summary>
    Private Sub CBkali_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBkali.MouseHover
        ToolTip1.ToolTipIcon = ToolTipIcon.Info
        If TXTprozessor.Text.Substring(3, 2) = "41" Then
            ToolTip1.SetToolTip(CBkali, MDIRAMS.Bez(124) + vbCrLf + MDIRAMS.Bez(125))
        ElseIf TXTprozessor.Text.Substring(3, 2) = "47" Then
            ToolTip1.SetToolTip(CBkali, MDIRAMS.Bez(126) + vbCrLf + MDIRAMS.Bez(125))
        End If
    End Sub

    ''' <summary>
    ''' The three calibration windows opened here supply the ST16 and TXTEnde texts that EinAus
    ''' checks for the correction buttons.
    ''' </summary>
    Private Sub CBkali1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBkali1.Click
        FRMkali1.Show()
    End Sub

    Private Sub CBkali2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBkali2.Click
        FRMKALI2.Show()
    End Sub

    Private Sub CBkali3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBkali3.Click
        FRMKALI3.Show()
    End Sub

    ''' <summary>
    ''' Copies the chosen list entry into TXTmA and sends the source character Quelle as "i",
    ''' Quelle, XOR checksum.
    ''' </summary>
    Private Sub LSTmA_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LSTmA.SelectedIndexChanged
        Dim Datum(5), Sendebyte(2), Kontrollbyte As Byte

        Panel12.Visible = False
        TXTmA.Text = LSTmA.Text

        ' With GELADEN False the selection sets Quelle through mA. With GELADEN True, mA has
        ' already set Quelle and calls this handler itself, and this check keeps the two from
        ' calling each other endlessly.
        If MDIRAMS.GELADEN = False Then
            n = LSTmA.SelectedIndex
            mA(n)
        End If
        ' Example: index 12 gives "<" (0x3C), and 0x69 Xor 0x3C gives checksum 0x55.
        Kontrollbyte = Asc("i") Xor Asc(Quelle)
        Sendebyte(0) = Asc("i")
        Sendebyte(1) = Asc(Quelle)
        Sendebyte(2) = Kontrollbyte
        ' Repaints the form before the blocking exchange.
        Me.Refresh()
        Datum = PLesenSchreiben(Sendebyte, 2, 5, 5, 3)
        ' The system-data handler is called before Zeit is examined, so it also runs when the
        ' exchange set the flag.
        CBSystemdaten_Click(2, Nothing)
        If Zeit = True Then
            Zeit = False
            Exit Sub
        End If
    End Sub

    '************************************************************************************************
    Public Function mA(ByVal n)
        ' Maps indices 0 to 15 onto the ASCII characters 0x30 to 0x3F, Chr(48 + n): digits for 0
        ' to 9, then ":" ";" "<" "=" ">" "?". Any other n leaves Quelle unchanged.
        Select Case n
            Case 0
                Quelle = "0"
            Case 1
                Quelle = "1"
            Case 2
                Quelle = "2"
            Case 3
                Quelle = "3"
            Case 4
                Quelle = "4"
            Case 5
                Quelle = "5"
            Case 6
                Quelle = "6"
            Case 7
                Quelle = "7"
            Case 8
                Quelle = "8"
            Case 9
                Quelle = "9"
            Case 10
                Quelle = ":"
            Case 11
                Quelle = ";"
            Case 12
                Quelle = "<"
            Case 13
                Quelle = "="
            Case 14
                Quelle = ">"
            Case 15
                Quelle = "?"
        End Select
        ' With GELADEN True the command goes out at once through the list handler. Quelle is
        ' returned either way.
        If MDIRAMS.GELADEN = True Then LSTmA_SelectedIndexChanged(2, Nothing)
        Return Quelle
    End Function


End Class

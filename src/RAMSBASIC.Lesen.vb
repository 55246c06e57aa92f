' Loads a project file named after the serial number, fills the form header and a per-channel
' table from it and from a serial device, and reads live measurement values once or repeatedly.
' Every device exchange goes through PLesenSchreiben, which sends a short request, waits for a
' fixed number of reply bytes and reports a timeout through the shared Zeit flag. Each caller
' checks Zeit and resets it before using a reply. BASIC_Load must run Projekt_lesen before
' anything reads P1, and it fills Prod, which CBlesen_Click uses to decode the device status.
' Reply values are 11-bit numbers packed as a high byte followed by the top three bits of the next
' byte.
Imports System
Imports Microsoft
Imports System.Windows
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports System.IO
Imports System.IO.Ports
Partial Public Class RAMSBASIC
    Inherits System.Windows.Forms.Form

    Public Sub BASIC_Load()
        ' MWin has nine slots (0 to 8), one per byte pair of a reply, and is overwritten for every
        ' channel.
        Dim MWin(8) As Integer
        Dim Mwstelle As Integer
        Dim Psw As Integer
        Dim outp(2) As Byte
        Dim inp(20) As Byte
        CBkali1.Visible = False
        CBkali2.Visible = False
        CBkali3.Visible = False
        Panel10.Visible = False
        ' Everything below reads P1, so this call must come first; if the project file cannot be
        ' opened, the exception leaves this method before the table or header is touched.
        Projekt_lesen()

        ' In the mode named by Bez(63) no device is queried: the table stays hidden and only the
        ' header and Prod are filled.
        If TXTbetriebsart.Text = MDIRAMS.Bez(63) Then
            TAB1.Visible = False
            CBmA.Enabled = False

        Else
            CBmA.Enabled = True
            TAB1.RowCount = 8
            CBkali1.Enabled = True
            TAB1.Visible = True
            Dim j As Integer
            Dim k As Integer
            For j = 1 To 8
                TAB1.CurrentCell = TAB1.Item(0, j - 1)
                TAB1.CurrentCell.Value = j
            Next j
            Dim cs As Byte
            ' Each channel request is three bytes: the command byte, the channel number and an XOR
            ' checksum of the first two.
            outp(0) = &H70

            For j = 1 To 8
                ' Asc converts j to its digit text first, so channel 1 sends 49 ('1') and its
                ' checksum is &H70 Xor &H31 = &H41.
                outp(1) = Asc(j)
                cs = outp(0) Xor outp(1)
                outp(2) = cs
                ' Sends 3 bytes and waits for exactly 21 reply bytes, which the loop below reads
                ' as pairs starting at index 2.
                inp = PLesenSchreiben(outp, 2, 21, 21, 3)


                ' On timeout the remaining channels, the header fields and Prod are not filled for
                ' this load.
                If Zeit = True Then
                    Zeit = False
                    Exit Sub
                End If
                ' k runs over 2, 4, ..., 18, giving nine pairs (inp(k), inp(k+1)) that land in
                ' MWin(0) to MWin(8).
                For k = 2 To 18 Step 2
                    Mwstelle = 0
                    MWin(k / 2 - 1) = inp(k)
                    ' A pair whose high byte is 0 is skipped, so its two table cells keep whatever
                    ' they held before.
                    If MWin(k / 2 - 1) > 0 Then
                        Psw = inp(k + 1)
                        ' The top three bits of the second byte add 4, 2 and 1, and the high byte
                        ' adds eight times its value. Example: inp(k)=3, inp(k+1)=164 gives 4 (Psw
                        ' 36), then 5 (Psw 4), then 5+24=29.
                        If Psw >= 128 Then
                            Mwstelle = 4
                            Psw = Psw - 128
                        End If
                        If Psw >= 64 Then
                            Mwstelle = Mwstelle + 2
                            Psw = Psw - 64
                        End If
                        If Psw >= 32 Then
                            Mwstelle = Mwstelle + 1
                            Psw = Psw - 32
                        End If
                        Mwstelle = Mwstelle + (inp(k) * 8)
                        MWin(k / 2 - 1) = Mwstelle
                        ' Pair k is written to column k (value) and column k+1 (status), so the
                        ' table uses columns 2 to 19.
                        TAB1.CurrentCell = TAB1.Item(k, j - 1)
                        TAB1.CurrentCell.Value = MWin(k / 2 - 1)
                        TAB1.CurrentCell = TAB1.Item(k + 1, j - 1)
                        ' Psw now holds only the low five bits. Only the even values 0 to 30 have
                        ' a text; any other value leaves the status cell unchanged.
                        Select Case Psw
                            Case 0
                                TAB1.CurrentCell.Value = "ina"
                            Case 4
                                TAB1.CurrentCell.Value = "<SP"
                            Case 6
                                TAB1.CurrentCell.Value = ">SP"
                            Case 8
                                TAB1.CurrentCell.Value = "i±5"
                            Case 10
                                TAB1.CurrentCell.Value = "a±4"
                            Case 12
                                TAB1.CurrentCell.Value = "i±9"
                            Case 14
                                TAB1.CurrentCell.Value = "a±8"
                            Case 16
                                TAB1.CurrentCell.Value = "i±17"
                            Case 18
                                TAB1.CurrentCell.Value = "a±16"
                            Case 20
                                TAB1.CurrentCell.Value = "i±33"
                            Case 22
                                TAB1.CurrentCell.Value = "a±32"
                            Case 24
                                TAB1.CurrentCell.Value = "i±49"
                            Case 26
                                TAB1.CurrentCell.Value = "a±48"
                            Case 28
                                TAB1.CurrentCell.Value = "i±65"
                            Case 30
                                TAB1.CurrentCell.Value = "a±64"
                        End Select


                    End If


                Next

            Next

            ' Column 1 of each row gets a P1 entry spaced 19 lines apart, one block of the project
            ' file per channel.
            TAB1.CurrentCell = TAB1.Item(1, 0)
            TAB1.CurrentCell.Value = P1(11)
            TAB1.CurrentCell = TAB1.Item(1, 1)
            TAB1.CurrentCell.Value = P1(30)
            TAB1.CurrentCell = TAB1.Item(1, 2)
            TAB1.CurrentCell.Value = P1(49)
            TAB1.CurrentCell = TAB1.Item(1, 3)
            TAB1.CurrentCell.Value = P1(68)
            TAB1.CurrentCell = TAB1.Item(1, 4)
            TAB1.CurrentCell.Value = P1(87)
            TAB1.CurrentCell = TAB1.Item(1, 5)
            TAB1.CurrentCell.Value = P1(106)
            TAB1.CurrentCell = TAB1.Item(1, 6)
            TAB1.CurrentCell.Value = P1(125)
            TAB1.CurrentCell = TAB1.Item(1, 7)
            TAB1.CurrentCell.Value = P1(144)


        End If
        Kopf_eintragen()
        ' Prod keeps the same eight entries for the status text in CBlesen_Click, in both modes.
        Prod(0) = P1(11)
        Prod(1) = P1(30)
        Prod(2) = P1(49)
        Prod(3) = P1(68)
        Prod(4) = P1(87)
        Prod(5) = P1(106)
        Prod(6) = P1(125)
        Prod(7) = P1(144)
    End Sub

    ''' <summary>
    ''' Reads the project file c:\RAMS_Projekte\SERIAL.rms into P1.
    ''' </summary>
    Private Sub Projekt_lesen()
        Dim STREAML As StreamReader
        Dim dipfad As String
        ' The file name is the serial number text plus ".rms" in a fixed folder.
        dipfad = "c:\RAMS_Projekte\" + TXTseriennummer.Text + ".rms"
        STREAML = New StreamReader(dipfad)
        Dim L As Integer
        L = 0
        ' Reads exactly 165 lines into P1(0) to P1(164); past the end of a shorter file ReadLine
        ' returns Nothing for the remaining entries.
        Do
            P1(L) = STREAML.ReadLine
            L += 1
        Loop Until L > 164
        STREAML.Close()
    End Sub

    ''' <summary>
    ''' Fills the header fields and the comment from P1.
    ''' </summary>
    Private Sub Kopf_eintragen()
        TXTam.Text = P1(8)
        TXTfeuchteam.Text = P1(7)
        ' The field is enabled only for the moment of writing the current time into it.
        If TXTerstelltam.Text = "" Then
            TXTerstelltam.Enabled = True
            TXTerstelltam.Text = Now
            TXTerstelltam.Enabled = False
        End If
        FRMkom.TXTkom.Text = P1(9)
        FRMkom.Kommentar = P1(9)
        TXTmessstelle.Text = P1(0)
        TXTerstelltvon.Text = P1(4)
        ' The creation time comes from P1(3) when a creator is stored in P1(4); otherwise the
        ' current time is shown.
        If P1(4) = "" Then
            TXTerstelltam.Text = Now
        Else
            TXTerstelltam.Text = P1(3)
        End If

        TXTgeaendertvon.Text = P1(6)
        TXTgeaendertam.Text = P1(5)
    End Sub
    ''' <summary>
    ''' With no declared return type the function returns Object, which callers assign to Byte
    ''' arrays. It sends AnzOutbyte bytes of outp and reads the reply only when exactly Count bytes
    ''' are waiting. Count must not exceed AnzahlBytes, the size of the returned array.
    ''' </summary>
    Public Function PLesenSchreiben(ByVal outp() As Byte, ByVal B2 As Integer, ByVal Count As Integer, ByVal AnzahlBytes As Integer, ByVal AnzOutbyte As Integer)
        Dim KOMMISTOP As Boolean
        Dim Reaktion As DialogResult
        Dim inp(AnzahlBytes - 1) As Byte


        KOMMISTOP = False
        Try

            ' The port is opened at 1200 baud, even parity, 8 data bits, two stop bits; Using
            ' closes it on every Return and on an exception.
            Using COMP As IO.Ports.SerialPort = My.Computer.Ports.OpenSerialPort(Me.COMnr, 1200, Parity.Even, 8, StopBits.Two)
                Dim counter As Integer = 0
                Dim z As Integer


                ' counter is still 0 here, so the request is sent from the start of outp.
                COMP.Write(outp, counter, AnzOutbyte)    'Anforderung senden

                Dim dauer As Date
                Dim dauer1 As Date
                dauer = Now
                ' The polling loop has no DoEvents, so the window does not respond until the reply
                ' arrives or the timeout fires.
                Do
                    dauer1 = Now
                    ' Only the seconds component of the elapsed time is compared, so the timeout
                    ' fires once six whole seconds have passed.
                    If (dauer1 - dauer).Seconds > 5 Then
                        ' Zeit is set before any dialog, so a Return from the branches below still
                        ' reports a timeout to the caller.
                        Zeit = True
                        If MDIRAMS.PortOK Then
                            ' After this dialog the End statement below stops the whole
                            ' application.
                            Reaktion = MessageBox.Show(MDIRAMS.Bez(251) + vbNewLine + MDIRAMS.Bez(252) + vbNewLine + MDIRAMS.Bez(253) + vbNewLine + MDIRAMS.Bez(254), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            ' Yes here shows an error and ends the application; No leads to a
                            ' second question.
                            Reaktion = MessageBox.Show(MDIRAMS.Bez(230) + vbNewLine + MDIRAMS.Bez(231), MDIRAMS.Bez(22), MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                            If Reaktion = System.Windows.Forms.DialogResult.No Then
                                Reaktion = MessageBox.Show(MDIRAMS.Bez(232) + vbNewLine + MDIRAMS.Bez(233) + vbNewLine + MDIRAMS.Bez(247) + vbNewLine + MDIRAMS.Bez(248) + vbNewLine + MDIRAMS.Bez(249) + vbNewLine + MDIRAMS.Bez(250), MDIRAMS.Bez(22), MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                                ' Yes opens FRMAufz without its CBRAMS button and returns the
                                ' still zero-filled array with Zeit set; No ends the application.
                                If Reaktion = Windows.Forms.DialogResult.Yes Then
                                    FRMAufz.Anzeigen = True
                                    FRMAufz.CBRAMS.Visible = False
                                    FRMAufz.Show()
                                    Return (inp)
                                Else
                                    End

                                End If

                            Else
                                MessageBox.Show(MDIRAMS.Bez(252) + vbNewLine + MDIRAMS.Bez(253) + vbNewLine + MDIRAMS.Bez(254), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Error)
                                End
                            End If
                        End If
                        End
                        If Reaktion = Windows.Forms.DialogResult.Yes Then
                            FRMAufz.Anzeigen = True
                            FRMAufz.CBRAMS.Visible = False
                            FRMAufz.Show()
                            Return (inp)
                        End If
                        KOMMISTOP = True
                        Call EinAus(KOMMISTOP)
                        Exit Do
                    End If
                    ' Clearing Zeit on each pass means a value left True by an earlier call does
                    ' not block reading this reply.
                    Zeit = False
                    z = COMP.BytesToRead
                Loop Until z = Count

                ' Reading starts only after all Count bytes are buffered, so each ReadByte returns
                ' at once.
                If Zeit = False Then
                    For counter = 0 To Count - 1
                        inp(counter) = COMP.ReadByte
                    Next
                End If
                Return (inp)
            End Using

        Catch ex As Exception
            ' Any exception, including a port that cannot be opened, returns an array starting
            ' with five bytes of 50 and sets Zeit, so callers drop it like a timeout.
            ' AnzahlBytes must be at least 5 for this to work.
            Zeit = True
            inp(0) = 50
            inp(1) = 50
            inp(2) = 50
            inp(3) = 50
            inp(4) = 50
            Return (inp)
        End Try

    End Function


    Private Sub CBlesen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBlesen.Click
        Dim KOMMISTOP As Boolean
        Dim btyp As Byte
        Dim i, n As Integer
        Dim outp(2) As Byte
        Dim inp() As Byte
        Dim Wert As Integer
        Dim Messwert As Integer
        Dim ModBits(9) As String
        KOMMISTOP = False
        ' EinAus is called with False before the exchange and with True on every exit path,
        ' including timeouts.
        Call EinAus(KOMMISTOP)
        For i = 0 To 8
            ModBits(i) = ""
        Next i

        Dim Status As Byte
        ReDim inp(20)
        btyp = &HC

        ' Requests the nine measurement pairs; unlike the channel requests in BASIC_Load this one
        ' carries no checksum byte.
        outp(0) = Asc("a")
        outp(1) = Asc("m")
        outp(2) = btyp
        inp = PLesenSchreiben(outp, 2, 21, 21, 3)
        If Zeit = True Then
            Zeit = False
            KOMMISTOP = True
            Call EinAus(KOMMISTOP)
            Exit Sub
        End If
        ' Only in the mode named by Bez(62) is the device status decoded from the last reply byte.
        If TXTbetriebsart.Text = MDIRAMS.Bez(62) Then
            ' Subtracting 128, 64, 32 and 16 keeps the low four bits. Example: inp(19)=147 becomes
            ' 19, then 3, which shows Prod(2).
            Status = inp(19)
            If Status >= 128 Then
                Status = Status - 128
            End If
            If Status >= 64 Then
                Status = Status - 64
            End If
            If Status >= 32 Then
                Status = Status - 32
            End If
            If Status >= 16 Then
                Status = Status - 16
            End If
            ' Status 1 to 8 names the channel product from Prod; 0, 10 and 12 have fixed texts;
            ' any other value leaves TXTident unchanged.
            Select Case Status
                Case 0
                    TXTident.Text = MDIRAMS.Bez(260)
                Case 1
                    TXTident.Text = Prod(0) + " " + MDIRAMS.Bez(261)
                Case 2
                    TXTident.Text = Prod(1) + " " + MDIRAMS.Bez(261)
                Case 3
                    TXTident.Text = Prod(2) + " " + MDIRAMS.Bez(261)
                Case 4
                    TXTident.Text = Prod(3) + " " + MDIRAMS.Bez(261)
                Case 5
                    TXTident.Text = Prod(4) + " " + MDIRAMS.Bez(261)
                Case 6
                    TXTident.Text = Prod(5) + " " + MDIRAMS.Bez(261)
                Case 7
                    TXTident.Text = Prod(6) + " " + MDIRAMS.Bez(261)
                Case 8
                    TXTident.Text = Prod(7) + " " + MDIRAMS.Bez(261)
                Case 10
                    TXTident.Text = MDIRAMS.Bez(262)
                Case 12
                    TXTident.Text = MDIRAMS.Bez(263)
            End Select
        End If
        ' Each pair is turned into a 16-character binary string, most significant bit first, in
        ' ModBits((n-2)/2).
        For n = 2 To 18 Step 2
            Wert = inp(n)
            For i = 7 To 0 Step -1
                ' A bit is 1 when subtracting its power of two does not go negative; otherwise the
                ' subtraction is undone.
                Wert = Wert - (2 ^ i)
                If Wert > -1 Then
                    ModBits((n - 2) / 2) = ModBits((n - 2) / 2) & "1"
                Else
                    ModBits((n - 2) / 2) = ModBits((n - 2) / 2) & "0"
                    Wert = Wert + (2 ^ i)
                End If
            Next i
            Wert = inp(n + 1)
            For i = 7 To 0 Step -1
                Wert = Wert - (2 ^ i)
                If Wert > -1 Then
                    ModBits((n - 2) / 2) = ModBits((n - 2) / 2) & "1"
                Else
                    ModBits((n - 2) / 2) = ModBits((n - 2) / 2) & "0"
                    Wert = Wert + (2 ^ i)
                End If
            Next i
            ' Keeping the first 11 characters gives the high byte plus the top three bits of the
            ' low byte. Example: 3 and 164 give "00000011101".
            ModBits((n - 2) / 2) = ModBits((n - 2) / 2).Substring(0, 11)
        Next n
        ' Messwert starts at 0 here as an uninitialised Integer, while each later block resets it
        ' explicitly.
        For i = 0 To 10
            ' The 11 characters are summed back as powers of two, so each value lies between 0 and
            ' 2047; "00000011101" gives 29, the same as the decode in BASIC_Load.
            If ModBits(0).Substring(i, 1) = "1" Then
                Messwert = Messwert + (2 ^ (10 - i))
            End If
        Next
        ' The nine results go to the text boxes in the order of the pairs, starting with inp(2)
        ' and inp(3).
        TXTMWNR.Text = Messwert

        Messwert = 0
        For i = 0 To 10
            If ModBits(1).Substring(i, 1) = "1" Then
                Messwert = Messwert + (2 ^ (10 - i))
            End If
        Next
        TXTmwrr.Text = Messwert
        Messwert = 0
        For i = 0 To 10
            If ModBits(2).Substring(i, 1) = "1" Then
                Messwert = Messwert + (2 ^ (10 - i))
            End If
        Next
        TXTmwgr.Text = Messwert
        Messwert = 0
        For i = 0 To 10
            If ModBits(3).Substring(i, 1) = "1" Then
                Messwert = Messwert + (2 ^ (10 - i))
            End If
        Next
        TXTmwbr.Text = Messwert

        Messwert = 0
        For i = 0 To 10
            If ModBits(4).Substring(i, 1) = "1" Then
                Messwert = Messwert + (2 ^ (10 - i))
            End If
        Next
        TXTmwnk.Text = Messwert
        Messwert = 0
        For i = 0 To 10
            If ModBits(5).Substring(i, 1) = "1" Then
                Messwert = Messwert + (2 ^ (10 - i))
            End If
        Next
        TXTmwrk.Text = Messwert
        Messwert = 0
        For i = 0 To 10
            If ModBits(6).Substring(i, 1) = "1" Then
                Messwert = Messwert + (2 ^ (10 - i))
            End If
        Next
        TXTmwgk.Text = Messwert
        Messwert = 0
        For i = 0 To 10
            If ModBits(7).Substring(i, 1) = "1" Then
                Messwert = Messwert + (2 ^ (10 - i))
            End If
        Next
        TXTmwbk.Text = Messwert

        Messwert = 0
        For i = 0 To 10
            If ModBits(8).Substring(i, 1) = "1" Then
                Messwert = Messwert + (2 ^ (10 - i))
            End If
        Next
        TXTmwexmA.Text = Messwert

        Messwert = 0

        ' A second request reads three more raw values from pairs (8,9), (10,11) and (12,13) of
        ' its reply.
        If SPEZIAL Then
            btyp = &H3
            outp(0) = Asc("a")
            outp(1) = Asc("b")
            outp(2) = btyp
            inp = PLesenSchreiben(outp, 2, 21, 21, 3)
            ' On timeout here the nine values above stay displayed, but the connection status is
            ' not updated.
            If Zeit = True Then
                Zeit = False
                KOMMISTOP = True
                Call EinAus(KOMMISTOP)
                Exit Sub
            End If
            Wert = inp(8)
            ModBits(0) = ""
            For i = 7 To 0 Step -1
                Wert = Wert - (2 ^ i)
                If Wert > -1 Then
                    ModBits(0) = ModBits(0) & "1"

                Else
                    ModBits(0) = ModBits(0) & "0"
                    Wert = Wert + (2 ^ i)
                End If

            Next
            Wert = inp(9)
            For i = 7 To 0 Step -1
                Wert = Wert - (2 ^ i)
                If Wert > -1 Then
                    ModBits(0) = ModBits(0) & "1"
                Else
                    ModBits(0) = ModBits(0) & "0"
                    Wert = Wert + (2 ^ i)
                End If
            Next
            ModBits(0) = ModBits(0).Substring(0, 11)

            For i = 0 To 10
                If ModBits(0).Substring(i, 1) = "1" Then
                    Messwert = Messwert + (2 ^ (10 - i))
                End If
            Next
            KRU1.Text = Messwert
            ' Raw 400 maps to the MBA value and raw 2000 to the MBE value. Example: MBA 0, MBE
            ' 100, raw 1200 gives 100/1600*800 = 50. Val yields 0 for text without a leading
            ' number.
            KMW1.Text = Math.Round(((Val(MBE1.Text) - Val(MBA1.Text)) / 1600) * (Val(KRU1.Text) - 400) + Val(MBA1.Text), 2)
            Messwert = 0
            Wert = inp(10)
            ModBits(0) = ""
            For i = 7 To 0 Step -1
                Wert = Wert - (2 ^ i)
                If Wert > -1 Then
                    ModBits(0) = ModBits(0) & "1"

                Else
                    ModBits(0) = ModBits(0) & "0"
                    Wert = Wert + (2 ^ i)
                End If

            Next
            Wert = inp(11)
            For i = 7 To 0 Step -1
                Wert = Wert - (2 ^ i)
                If Wert > -1 Then
                    ModBits(0) = ModBits(0) & "1"
                Else
                    ModBits(0) = ModBits(0) & "0"
                    Wert = Wert + (2 ^ i)
                End If
            Next
            ModBits(0) = ModBits(0).Substring(0, 11)

            For i = 0 To 10
                If ModBits(0).Substring(i, 1) = "1" Then
                    Messwert = Messwert + (2 ^ (10 - i))
                End If
            Next
            KRU2.Text = Messwert
            KMW2.Text = Math.Round(((Val(MBE2.Text) - Val(MBA2.Text)) / 1600) * (Val(KRU2.Text) - 400) + Val(MBA2.Text), 2)
            Messwert = 0
            Wert = inp(12)
            ModBits(0) = ""
            For i = 7 To 0 Step -1
                Wert = Wert - (2 ^ i)
                If Wert > -1 Then
                    ModBits(0) = ModBits(0) & "1"

                Else
                    ModBits(0) = ModBits(0) & "0"
                    Wert = Wert + (2 ^ i)
                End If

            Next
            Wert = inp(13)
            For i = 7 To 0 Step -1
                Wert = Wert - (2 ^ i)
                If Wert > -1 Then
                    ModBits(0) = ModBits(0) & "1"
                Else
                    ModBits(0) = ModBits(0) & "0"
                    Wert = Wert + (2 ^ i)
                End If
            Next
            ModBits(0) = ModBits(0).Substring(0, 11)

            For i = 0 To 10
                If ModBits(0).Substring(i, 1) = "1" Then
                    Messwert = Messwert + (2 ^ (10 - i))
                End If
            Next
            KRU3.Text = Messwert
            KMW3.Text = Math.Round(((Val(MBE3.Text) - Val(MBA3.Text)) / 1600) * (Val(KRU3.Text) - 400) + Val(MBA3.Text), 2)
            Messwert = 0
        End If

        ' The connection status is set only after every requested reply has been read.
        TXTverbindungsstatus.Text = MDIRAMS.Bez(85)
        KOMMISTOP = True
        Call EinAus(KOMMISTOP)
    End Sub


    ''' <summary>
    ''' Toggles cyclic reading; the button caption itself is the running flag checked by the loop
    ''' below.
    ''' </summary>
    Private Sub CBzykl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBzykl.Click
        Dim KOMMISTOP As Boolean
        ' A caption of Bez(86) means a cycle is running, so this click stops it and leaves the
        ' loop below at once.
        If CBzykl.Text = MDIRAMS.Bez(86) Then
            Zykl = False
            CBzykl.Text = MDIRAMS.Bez(87)
            KOMMISTOP = True
            Call EinAus(KOMMISTOP)
        Else
            CBzykl.Text = MDIRAMS.Bez(86)
            Zykl = True
            KOMMISTOP = True
            Call EinAus(KOMMISTOP)

            ' Refresh repaints the button immediately, before the blocking reads start.
            CBlesen.Enabled = True
            CBlesen.Refresh()
        End If
        ' DoEvents lets a later click on this button run inside the loop; that nested call flips
        ' the caption back, so the loop ends after the current read.
        While CBzykl.Text = MDIRAMS.Bez(86)
            ' CBlesen_Click does not use its sender or event arguments, so any values can be
            ' passed.
            CBlesen_Click(2, Nothing)
            My.Application.DoEvents()
        End While
    End Sub

End Class

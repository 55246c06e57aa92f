Partial Public Class RAMSBASIC

    ''' <summary>
    ''' Reads the system data with 'a','s' and fills the system fields. Reply: [2], [3] the letters
    ''' of the serial number, [4] its number (0 = not set yet), [5..9] processor "NN.MM", [10..14]
    ''' software, [15] bit 0 operating mode Bez(62), bit 1 humidity alarm active, bit 2 calibration
    ''' mode on, [16] mA source 0..15, [17] temperature, [18] rel. humidity, [19] ambient light.
    ''' </summary>
    Private Sub CBSystemdaten_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBSystemdaten.Click
        Dim Befehl(2) As Byte
        Dim Daten() As Byte
        Befehl(0) = Asc("a")
        Befehl(1) = Asc("s")
        Befehl(2) = Befehl(0) Xor Befehl(1)
        Daten = PLesenSchreiben(Befehl, 2, 21, 21, 3)
        If Zeit = True Then
            Zeit = False
            Exit Sub
        End If

        SNrechts = (Daten(4) = 0)
        TXTseriennummer.Text = Chr(Daten(2)) & Chr(Daten(3)) & Format(Daten(4), "000")
        TXTprozessor.Text = System.Text.Encoding.ASCII.GetString(Daten, 5, 5)
        TXTsoftware.Text = System.Text.Encoding.ASCII.GetString(Daten, 10, 5).Trim()
        If (Daten(15) And 1) = 1 Then
            TXTbetriebsart.Text = MDIRAMS.Bez(62)
            TXTmA.Text = If(Daten(16) = 0, MDIRAMS.Bez(49), MDIRAMS.Bez(66 + Daten(16)))
        Else
            TXTbetriebsart.Text = MDIRAMS.Bez(63)
            TXTmA.Text = MDIRAMS.Bez(88)
        End If
        TXTfeuchtealarm.Text = If((Daten(15) And 2) = 2, MDIRAMS.Bez(92), MDIRAMS.Bez(91))
        KALIeins = (Daten(15) And 4) = 4
        TXTtemperatur.Text = CSByte(If(Daten(17) > 127, Daten(17) - 256, Daten(17)))
        TXTfeuchte.Text = Daten(18)
        TXTfremdlicht.Text = Daten(19)
        CHP()
        If SNrechts Then Seriennummer_eintragen()
    End Sub

    ''' <summary>
    ''' Sets SPEZIAL and TXTkali from the processor and the device's calibration mode (KALIeins),
    ''' the names as CBkali_Click gives them, and shows the BASIC/calibration switch for xx.41 and
    ''' xx.47.
    ''' </summary>
    Private Sub CHP()
        Dim Typ As String = TXTprozessor.Text.Substring(3, 2)
        TXTkali.Visible = True
        CBkali.Visible = (Typ = "41" Or Typ = "47")
        SPEZIAL = CBkali.Visible And KALIeins
        If SPEZIAL = False Then
            TXTkali.Text = "BASIC"
        ElseIf Typ = "47" Then
            TXTkali.Text = "COMBINE"
        ElseIf TXTprozessor.Text = "12.41" Then
            TXTkali.Text = "PITCH"
        Else
            TXTkali.Text = "KALI"
        End If
    End Sub

    Public Sub KALI_Load()
    End Sub

End Class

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
        ' The ident field follows the mode, as in CBbetriebsart_Click.
        LBLident.Visible = (Daten(15) And 1) = 1
        TXTident.Visible = LBLident.Visible
        TXTfeuchtealarm.Text = If((Daten(15) And 2) = 2, MDIRAMS.Bez(92), MDIRAMS.Bez(91))
        KALIeins = (Daten(15) And 4) = 4
        TXTtemperatur.Text = If(Daten(17) > 127, Daten(17) - 256, Daten(17))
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
        Dim Typ As String = Mid(TXTprozessor.Text, 4, 2)
        Dim Kalibrierbar As Boolean = (Typ = "41" Or Typ = "47")
        TXTkali.Visible = True
        CBkali.Visible = Kalibrierbar
        SPEZIAL = Kalibrierbar And KALIeins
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

    ''' <summary>
    ''' The twin of BASIC_Load for calibration mode. At the start it reads the project file into P1
    ''' and fills the header fields; after Datei > Laden (GELADEN) the data come from MDIRAMS.P.
    ''' The three curve forms are restored from the file (inverse of MDIRAMS.Mend_Click); a file
    ''' without calibration gets the three headers from the device ('p','4'..'6').
    ''' </summary>
    Public Sub KALI_Load()
        Dim Q() As String = MDIRAMS.P
        Dim Befehl(2) As Byte
        Dim Kopf() As Byte
        Dim Formen() As Form = {FRMkali1, FRMKALI2, FRMKALI3}
        If Not MDIRAMS.GELADEN Then
            Projekt_lesen()
            Kopf_eintragen()
            Q = P1
        End If
        TAB1.Visible = False
        Panel10.Visible = True
        CBproduktdatenlesen.Visible = False
        CBProduktdatenschreiben.Visible = False
        CBkali1.Visible = True
        CBkali2.Visible = TXTprozessor.Text <> "12.41"
        CBkali3.Visible = True
        CBkali1.Enabled = True
        CBkali2.Enabled = TXTprozessor.Text <> "12.41"
        CBkali3.Enabled = True

        If Q(10) = "True" Then
            For n As Integer = 0 To 2
                Kurve_eintragen(Formen(n), Q, 11 + 21 * n, Val(Q(92 + n)))
                CallByName(Formen(n), "Bytekali" & (n + 1), CallType.Set, CByte(Val(Q(92 + n))))
            Next
            Dim Bytes(17) As Byte
            For n As Integer = 0 To 17
                Bytes(n) = Val(Q(74 + n))
                CallByName(Formen(n \ 6), "Byte" & (n + 3), CallType.Set, Bytes(n))
            Next
            Nachbehandlung_eintragen(FRMkali1, Bytes.Take(6).ToArray(), {14, 15})
            Nachbehandlung_eintragen(FRMKALI2, Bytes.Skip(6).Take(6).ToArray(), {13, 15})
            Nachbehandlung_eintragen(FRMKALI3, Bytes.Skip(12).ToArray(), {13, 14})
        ElseIf Not MDIRAMS.GELADEN Then
            For n As Integer = 1 To 3
                Befehl(0) = Asc("p")
                Befehl(1) = Asc(n + 3)
                Befehl(2) = Befehl(0) Xor Befehl(1)
                Kopf = PLesenSchreiben(Befehl, 2, 21, 21, 3)
                If Zeit = True Then
                    Zeit = False
                    Exit Sub
                End If
                If n = 1 Then Konvertieren1(Kopf)
                If n = 2 Then Konvertieren2(Kopf)
                If n = 3 Then Konvertieren3(Kopf)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Fills one curve form from the file lines b (start), b + 1 (end), b + 2 (unit), b + 3
    ''' (parameter) and b + 4 .. b + 20 (ST0..ST16), in the order its handlers need, and sets the
    ''' direction and post-processing from the curve's control byte.
    ''' </summary>
    Private Sub Kurve_eintragen(ByVal F As Form, ByVal Q() As String, ByVal b As Integer, ByVal Steuerbyte As Integer)
        Feld(F, "TXTAnfang").Text = Q(b)
        Feld(F, "TXTEnde").Text = Q(b + 1)
        Feld(F, "TXTunit").Text = Q(b + 2)
        Dim Parameter As ComboBox = Feld(F, "CBparameter")
        Parameter.SelectedIndex = Parameter.Items.IndexOf(Q(b + 3))
        For i As Integer = 0 To 16
            Feld(F, "ST" & i).Text = Q(b + 4 + i)
        Next
        Feld(F, "TXTkurve").Text = If((Steuerbyte And 32) = 32, MDIRAMS.Bez(19), MDIRAMS.Bez(20))
        CType(Feld(F, If((Steuerbyte And 16) = 16, "RBnachja", "RBnachnein")), RadioButton).Checked = True
    End Sub

    ''' <summary>
    ''' Sets a curve form's post-processing controls from its six bytes, the inverse of its
    ''' CBschreiben_Click, so that writing the form again sends the same bytes. Parameter codes
    ''' 1..11 are the list entries 0..10; Andere holds the codes of list entries 11 and 12, the two
    ''' other calculated values (CBvonparameter has all three: 13, 14, 15).
    ''' </summary>
    Private Sub Nachbehandlung_eintragen(ByVal F As Form, ByVal B() As Byte, ByVal Andere() As Integer)
        Dim Waehlen = Sub(Name As String) CType(Feld(F, Name), RadioButton).Checked = True
        Dim Eintrag = Function(Code As Integer, Liste() As Integer) If(Code <= 11, Code - 1, 11 + Array.IndexOf(Liste, Code))
        If (B(0) And 16) = 16 Then
            Waehlen("RBgk")
            CType(Feld(F, "CBvonparameter"), ComboBox).SelectedIndex = Eintrag(B(0) And 15, {13, 14, 15})
            Feld(F, "TXTgrenzwert").Text = B(1) * 8
            Dim Aktion As Integer = If(B(2) <> 0, 2, 4)
            If (B(Aktion) And 32) = 32 Then
                Waehlen("RBFestwert")
                Feld(F, "TXTfestwert").Text = B(Aktion + 1) * 8
            Else
                Waehlen("RBparameter")
                CType(Feld(F, "CBuebernahmeparameter"), ComboBox).SelectedIndex = Eintrag(B(Aktion) And 15, Andere)
            End If
            Waehlen(If(Aktion = 2, "RBunterschreiten", "RBueberschreiten"))
        ElseIf (B(0) And 32) = 32 Then
            Waehlen("RBlin")
            CType(Feld(F, "CBlinpara"), ComboBox).SelectedIndex = Eintrag(B(0) And 15, Andere)
            Feld(F, "TXTminus").Text = B(1) * 8
            Feld(F, "TXTfaktor").Text = Math.Round((B(2) And 15) + B(3) * 0.0039063, 3)
            Waehlen(If((B(2) And 32) = 32, "RBsub", "RBadd"))
        End If
    End Sub

    ''' <summary>The control of that name on one of the three curve forms.</summary>
    Private Function Feld(ByVal F As Form, ByVal Name As String) As Control
        Return F.Controls.Find(Name, True)(0)
    End Function

End Class

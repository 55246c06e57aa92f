Imports System.IO

''' <summary>Calibration: the three curve forms, writing curves, the corrections, KALI_Load.</summary>
Public Class KaliTests
    Inherits MitProgramm

    ''' <summary>
    ''' Every test in this class starts in calibration mode, since the first CBkali click switches
    ''' it on.
    ''' </summary>
    <SetUp> Public Sub Start()
        Programm.Starten()
        RAMSBASIC.CBkali.PerformClick()
    End Sub

    Private Function Feld(ByVal F As Form, ByVal Name As String) As Object
        ' Find searches nested containers too, and (0) throws if no control has the name.
        ' Returning Object lets callers set Text, SelectedIndex or Checked, or call PerformClick,
        ' through late binding without casts.
        Return F.Controls.Find(Name, True)(0)
    End Function

    ''' <summary>
    ''' Indexed by n - 1, so calibrations 1 to 3 open the forms named here.
    ''' </summary>
    ReadOnly Kurvenformen() As String = {"FRMkali1", "FRMKALI2", "FRMKALI3"}

    ''' <summary>Opens calibration form n with its button on the main view.</summary>
    Private Function Oeffnen(ByVal n As Integer) As Form
        ' For example, n = 2 clicks CBkali2 and returns the form FRMKALI2.
        CType(Feld(RAMSBASIC, "CBkali" & n), Button).PerformClick()
        Return Formular(Kurvenformen(n - 1))
    End Function

    ''' <summary>Range 0..160 %, parameter NIR refl., ST0..ST16 from Punkt, then "check".</summary>
    Private Sub Kurve(ByVal F As Form, ByVal Punkt As Func(Of Integer, Integer))
        ' Range and unit are set before the points, and CBok checks whatever the boxes hold at
        ' that moment.
        Feld(F, "TXTAnfang").Text = "0"
        Feld(F, "TXTEnde").Text = "160"
        Feld(F, "TXTunit").Text = "%"
        Feld(F, "CBparameter").SelectedIndex = 1
        For i As Integer = 0 To 16
            ' There are seventeen points, ST0 to ST16. The integer from Punkt becomes text on
            ' assignment, so 400 + 50 * i gives 400, 450, … 1200.
            Feld(F, "ST" & i).Text = Punkt(i)
        Next
        Feld(F, "CBok").PerformClick()
    End Sub

    ''' <summary>The last frame the stand-in printed that starts with Anfang, once its output has settled.</summary>
    Private Function Gesendet(ByVal Anfang As String) As String
        ' Starting at -1 makes the loop run at least once. It ends once the count of received
        ' frames has not changed across one 200 ms sleep.
        Dim Vorher As Integer = -1
        Do While Vorher <> Programm.Empfangen.Count
            Vorher = Programm.Empfangen.Count
            Threading.Thread.Sleep(200)
        Loop
        ' The list is locked while it is searched. LastOrDefault gives Nothing when no frame has
        ' the prefix, which LadenEinerKalibrierdatei… uses to show that curve 2 was never sent.
        SyncLock Programm.Empfangen
            Return Programm.Empfangen.LastOrDefault(Function(z) z.StartsWith(Anfang))
        End SyncLock
    End Function

    <Test> Public Sub KurvePruefenSteigendFallendUndRichtungswechsel()
        Dim F = Oeffnen(1)
        ' The curve rises from 400 to 1200 in steps of 50. It must be reported as Bez(19) and must
        ' make the write button appear.
        Kurve(F, Function(i) 400 + 50 * i)
        Assert.That(Feld(F, "TXTkurve").Text, [Is].EqualTo(Bez(19)))
        Assert.That(Feld(F, "CBschreiben").Visible, [Is].True)
        ' The same points falling from 1200 to 400 must be reported as Bez(20).
        Kurve(F, Function(i) 1200 - 50 * i)
        Assert.That(Feld(F, "TXTkurve").Text, [Is].EqualTo(Bez(20)))
        Using d As New Dialoge()
            ' Point 5 is 580, below point 4 at 600 and point 6 at 700, so the curve falls once and
            ' then rises again. Exactly one message must report this, and ST5 is marked pink.
            Kurve(F, Function(i) If(i = 5, 580, 400 + 50 * i))
            Assert.That(d.Texte, [Has].Exactly(1).StartsWith(Bez(50) & vbNewLine & Bez(51)))
        End Using
        Assert.That(Feld(F, "ST5").BackColor, [Is].EqualTo(Drawing.Color.LightPink))
    End Sub

    <Test> Public Sub ErsterPunktLeerOderGeaendert()
        For n As Integer = 1 To 3
            Dim F = Oeffnen(n)
            Kurve(F, Function(i) 400 + 50 * i)
            ' Changing only ST0 after a check must update K1 at once, without another CBok.
            Feld(F, "ST0").Text = "408"
            Assert.That(Feld(F, "K1").Text, [Is].EqualTo("42"), "gap follows the first point, calibration " & n)
            ' Clearing ST0 hides the following points. CBok then warns with a text containing
            ' Bez(53) and puts 0 into ST0.
            Feld(F, "ST0").Text = ""
            Assert.That(Feld(F, "ST1").Visible, [Is].False, "calibration " & n)
            Using d As New Dialoge()
                Feld(F, "CBok").PerformClick()
                Assert.That(d.Texte, [Has].Some.Contains(Bez(53)), "calibration " & n)
            End Using
            Assert.That(Feld(F, "ST0").Text, [Is].EqualTo("0"), "calibration " & n)
        Next
    End Sub

    <Test> Public Sub DezimalkommaWirdAlsKeineZahlGemeldet()
        For n As Integer = 1 To 3
            Dim F = Oeffnen(n)
            Using d As New Dialoge()
                ' The message must appear as soon as the text is set, with Bez(21) for the start
                ' box and Bez(46) for the end box.
                Feld(F, "TXTAnfang").Text = "2,5"
                Assert.That(d.Texte, [Has].Member(Bez(21)), "calibration " & n)
                Feld(F, "TXTAnfang").Text = "0"
                Feld(F, "TXTEnde").Text = "1,5"
                Assert.That(d.Texte, [Has].Member(Bez(46)), "calibration " & n)
            End Using
            Kurve(F, Function(i) 400 + 50 * i)
            Using d As New Dialoge()
                ' After a valid curve, a point with a comma gives exactly Bez(46), and the box is
                ' emptied.
                Feld(F, "ST3").Text = "5,5"
                Assert.That(d.Texte, [Is].EqualTo({Bez(46)}), "calibration " & n)
            End Using
            Assert.That(Feld(F, "ST3").Text, [Is].Empty, "calibration " & n)
        Next
    End Sub

    <Test> Public Sub Kalibrierung3MeldetZuGrosseSchritte()
        Using d As New Dialoge()
            ' Point 0 is 400 and point 1 is 730, a jump of 330 against steps of 10 afterwards.
            ' Calibration 3 must send exactly one message joining Bez(50), Bez(53) and Bez(54).
            Kurve(Oeffnen(3), Function(i) If(i = 0, 400, 720 + 10 * i))
            Assert.That(d.Texte, [Has].Exactly(1).EqualTo(Bez(50) & vbNewLine & Bez(53) & vbNewLine & Bez(54)))
        End Using
    End Sub

    <Test> Public Sub SchreibenOhneNachbehandlungUndBerechneterWert()
        Dim F = Oeffnen(1)
        Kurve(F, Function(i) 400 + 50 * i)
        Feld(F, "CBschreiben").PerformClick()
        ' Frames are matched by prefix: 73-31 carries curve 1, 73-37 the post-processing bytes
        ' (all zero without post-processing) and 73-34 curve 1's header. After 61, each 32 is 400
        ' \ 8 = 50 = &H32.
        Assert.That(Gesendet("73-31"), [Does].StartWith("73-31-61-32-32-32"))
        Assert.That(Gesendet("73-37"), [Does].StartWith("73-37-00-00-00-00-00-00"))
        Assert.That(Gesendet("73-34"), [Does].StartWith("73-34-01-00-30-30-A0-30-30-25-24"))
        ' Reading after the write shows curve 1's values on the main view and enables its
        ' correction button.
        RAMSBASIC.CBlesen.PerformClick()
        Assert.That({RAMSBASIC.KRU1.Text, RAMSBASIC.KMW1.Text}, [Is].EqualTo({"820", "42"}))
        Assert.That(RAMSBASIC.CBkorr1.Enabled, [Is].True)
    End Sub

    <Test> Public Sub SchreibenMitLinearerNachbehandlung()
        Dim F = Oeffnen(1)
        Kurve(F, Function(i) 400 + 50 * i)
        ' This selects linear post-processing on parameter entry 2, with minus 80, factor 1,5 and
        ' the add option.
        Feld(F, "RBnachja").Checked = True
        Feld(F, "RBlin").Checked = True
        Feld(F, "CBlinpara").SelectedIndex = 2
        Feld(F, "TXTminus").Text = "80"
        Feld(F, "TXTfaktor").Text = "1,5"
        Feld(F, "RBadd").Checked = True
        Feld(F, "CBschreiben").PerformClick()
        Assert.That(Gesendet("73-31"), [Does].StartWith("73-31-71-32"))
        Assert.That(Gesendet("73-37"), [Does].StartWith("73-37-23-0A-11-80-00-00-00"))
        ' The factor box is rewritten with a decimal point once the write has read it.
        Assert.That(Feld(F, "TXTfaktor").Text, [Is].EqualTo("1.5"))
    End Sub

    ''' <summary>
    ''' Empty minus value, factor 1.999, limit 2047, range -5..3000 and a unit of 13 characters:
    ''' every value is sent within its byte, for each of the three curves.
    ''' </summary>
    <Test> Public Sub NachbehandlungUndKopfMitRandwerten()
        ' For each curve, this first writes a linear post-processing with an empty minus box and
        ' factor 1.999. It then widens the header and writes a limit of 2047.
        For n As Integer = 1 To 3
            Dim F = Oeffnen(n)
            Kurve(F, Function(i) 400 + 50 * i)
            Feld(F, "RBnachja").Checked = True
            Feld(F, "RBlin").Checked = True
            Feld(F, "CBlinpara").SelectedIndex = 2
            Feld(F, "TXTminus").Text = ""
            Feld(F, "TXTfaktor").Text = "1.999"
            Feld(F, "RBadd").Checked = True
            Feld(F, "CBschreiben").PerformClick()
            ' Curve n's six post-processing bytes follow 73 and 37 from index 6n - 4, so Skip(6n -
            ' 3).Take(3) takes its second to fourth bytes. For n = 2 these are indices 9, 10 and
            ' 11.
            Dim Bytes = Gesendet("73-37").Split("-"c).Skip(6 * n - 3).Take(3)
            Assert.That(Bytes, [Is].EqualTo({"00", "11", "FF"}), "calibration " & n)
            ' The returned form is ignored and F is reused, so the test relies on the button
            ' showing the same form instance again.
            Oeffnen(n)
            ' Messages raised by the out-of-range start, the end and the long unit are collected
            ' and not checked.
            Using d As New Dialoge()
                Feld(F, "TXTAnfang").Text = "-5"
                Feld(F, "TXTEnde").Text = "3000"
                Feld(F, "TXTunit").Text = "Wassergehalt %"
                Feld(F, "CBok").PerformClick()
            End Using
            Feld(F, "RBnachja").Checked = True
            Feld(F, "RBgk").Checked = True
            Feld(F, "CBvonparameter").SelectedIndex = 0
            Feld(F, "TXTgrenzwert").Text = "2047"
            Feld(F, "RBFestwert").Checked = True
            Feld(F, "TXTfestwert").Text = "800"
            Feld(F, "RBueberschreiten").Checked = True
            Feld(F, "CBschreiben").PerformClick()
            ' The limit 2047 is sent as FF in the second byte of curve n's block.
            Assert.That(Gesendet("73-37").Split("-"c)(6 * n - 3), [Is].EqualTo("FF"), "limit, calibration " & n)
            ' 3 + n selects the header frame: 73-34, 73-35 and 73-36 for curves 1 to 3.
            Assert.That(Gesendet("73-3" & (3 + n)), [Does].StartWith("73-3" & (3 + n) & "-01-00-30-30-FF-07-31-57-61-73-73-65-72-67-65-68-61-6C-"), "header, calibration " & n)
        Next
    End Sub

    ''' <summary>
    ''' Limit 800 on NIR refl.; beyond it the form takes over calculated value 1 (list entry 11,
    ''' code 13), when exceeded in FRMKALI2 and when fallen below in FRMKALI3.
    ''' </summary>
    <TestCase(2, "RBueberschreiten", "73-37-00-00-00-00-00-00-11-64-00-00-1D-00-00-00-00-00-00-00")>
    <TestCase(3, "RBunterschreiten", "73-37-00-00-00-00-00-00-00-00-00-00-00-00-11-64-1D-00-00-00")>
    Public Sub GrenzwertUebernimmtBerechnetenWert1(ByVal n As Integer, ByVal Richtung As String, ByVal Rahmen As String)
        Dim F = Oeffnen(n)
        Kurve(F, Function(i) 400 + 50 * i)
        Feld(F, "RBnachja").Checked = True
        Feld(F, "RBgk").Checked = True
        Feld(F, "CBvonparameter").SelectedIndex = 0
        ' Richtung picks the exceed or fall-below option. The expected frame fixes which part of
        ' 73-37 must carry the setting for curve n.
        Feld(F, "TXTgrenzwert").Text = "800"
        Feld(F, "RBparameter").Checked = True
        Feld(F, "CBuebernahmeparameter").SelectedIndex = 11
        Feld(F, Richtung).Checked = True
        Feld(F, "CBschreiben").PerformClick()
        Assert.That(Gesendet("73-37"), [Does].StartWith(Rahmen))
    End Sub

    ''' <summary>Lab value 40 against RAMS value 50 on the curve 400, 450, ... 1200 over 0..160.</summary>
    <TestCase(1, "CBganz", New Integer() {400, 462, 525, 588, 650, 712, 775, 838, 900}, "735")>
    <TestCase(2, "CBpartiell", New Integer() {400, 462, 525, 588, 650, 688, 725, 762, 800}, "735")>
    <TestCase(3, "CBparallel", New Integer() {448, 500, 550, 600, 650, 700, 750, 800, 850}, "720")>
    Public Sub Korrektur(ByVal n As Integer, ByVal Art As String, ByVal Punkte() As Integer, ByVal RAMSUnits As String)
        ' The curve is written and read back before CBkorr n is clicked, just as reading enables
        ' CBkorr1 in SchreibenOhneNachbehandlungUndBerechneterWert.
        Dim F = Oeffnen(n)
        Kurve(F, Function(i) 400 + 50 * i)
        Feld(F, "CBschreiben").PerformClick()
        RAMSBASIC.CBlesen.PerformClick()
        CType(Feld(RAMSBASIC, "CBkorr" & n), Button).PerformClick()
        Dim K = Formular("FRMKALIkor" & n)
        Assert.That(K.Visible, [Is].True)
        Feld(K, "TXTlaborwert").Text = "40"
        Feld(K, "TXTramswert").Text = "50"
        Feld(K, Art).PerformClick()
        ' Only ST0 to ST8 are compared with the nine expected points.
        Assert.That(Enumerable.Range(0, 9).Select(Function(i) Feld(F, "ST" & i).Text), [Is].EqualTo(Punkte.Select(Function(p) CStr(p))))
        ' The correction writes the curve again. The byte after 61 is the new ST0 \ 8: 400 \ 8 =
        ' 50 = "32", and 448 \ 8 = 56 = "38".
        Assert.That(Gesendet("73-3" & n), [Does].StartWith("73-3" & n & "-61-" & (Punkte(0) \ 8).ToString("X2")))
        RAMSBASIC.CBlesen.PerformClick()
        ' Reading again shows the RAMS units now stored for curve n.
        Assert.That(CType(Feld(RAMSBASIC, "KRU" & n), TextBox).Text, [Is].EqualTo(RAMSUnits))
    End Sub

    ''' <summary>Opens correction n for the curve 400, 450, ... 1200 over 0..160 written to the sensor.</summary>
    Private Function Korrekturformular(ByVal n As Integer) As Form
        Dim F = Oeffnen(n)
        Kurve(F, Function(i) 400 + 50 * i)
        Feld(F, "CBschreiben").PerformClick()
        RAMSBASIC.CBlesen.PerformClick()
        CType(Feld(RAMSBASIC, "CBkorr" & n), Button).PerformClick()
        Return Formular("FRMKALIkor" & n)
    End Function

    ''' <summary>
    ''' The whole-curve correction at the ends of the range: a lab value at the end takes the last
    ''' segment; one at 400 units gives no factor and changes nothing.
    ''' </summary>
    <Test> Public Sub KorrekturAmEndeUndAnfangDesBereichs()
        For n As Integer = 1 To 3
            Dim K = Korrekturformular(n)
            Dim F = Formular(Kurvenformen(n - 1))
            ' Lab value 0 is the start of the range. Its messages are collected and ignored, and
            ' ST16 must stay 1200.
            Feld(K, "TXTlaborwert").Text = "0"
            Feld(K, "TXTramswert").Text = "50"
            Using d As New Dialoge()
                Feld(K, "CBganz").PerformClick()
            End Using
            Assert.That(Feld(F, "ST16").Text, [Is].EqualTo("1200"), "calibration " & n)
            ' Lab value 160 is the end of the range, so the last segment changes, and only ST15
            ' and ST16 are checked.
            Feld(K, "TXTlaborwert").Text = "160"
            Feld(K, "TXTramswert").Text = "150"
            Feld(K, "CBganz").PerformClick()
            Assert.That({Feld(F, "ST15").Text, Feld(F, "ST16").Text}, [Is].EqualTo({"1103", "1150"}), "calibration " & n)
        Next
    End Sub

    ''' <summary>
    ''' A value past the end is refused; a value whose box is left while the other is empty opens
    ''' no correction; a second showing works on the curve as it is then.
    ''' </summary>
    <Test> Public Sub KorrekturfeldVerlassenUndErneutOeffnen()
        For n As Integer = 1 To 3
            Dim K = Korrekturformular(n)
            Using d As New Dialoge()
                ' 160,5 lies past the range end of 160. Programm.Klicken is given OnLostFocus, so
                ' the box reacts as when focus leaves it.
                Feld(K, "TXTramswert").Text = "160,5"
                Programm.Klicken(Feld(K, "TXTramswert"), "OnLostFocus")
                Assert.That(d.Texte, [Has].Some.StartsWith(Bez(23)), "read as the correction reads it, calibration " & n)
            End Using
            ' While the RAMS value box is empty, leaving the lab box must keep CBganz disabled.
            Feld(K, "TXTlaborwert").Text = "40"
            Programm.Klicken(Feld(K, "TXTlaborwert"), "OnLostFocus")
            Assert.That(CType(Feld(K, "CBganz"), Button).Enabled, [Is].False, "calibration " & n)
            Feld(K, "CBback").PerformClick()
            ' The curve is rewritten as 400 + 40 * i, so point 16 becomes 400 + 640 = 1040.
            ' Showing the correction again must carry this value into STP(16), which is read by
            ' late binding on K.
            Kurve(Formular(Kurvenformen(n - 1)), Function(i) 400 + 40 * i)
            CType(Feld(RAMSBASIC, "CBkorr" & n), Button).PerformClick()
            Assert.That(CType(K, Object).STP(16), [Is].EqualTo(1040), "calibration " & n)
        Next
    End Sub

    ''' <summary>A calibration profile: curve 1 rising with linear post-processing, the others empty.</summary>
    Private Function Profil(ByVal Datei As String) As String
        ' Indices run from 0 to 164, giving 165 lines. Entries left as Nothing are written as
        ' empty lines.
        Dim P(164) As String
        P(1) = "RB042" : P(2) = "00.47" : P(10) = "True"
        P(11) = "0" : P(12) = "160" : P(13) = "%" : P(14) = Bez(4)
        For i As Integer = 0 To 16
            ' Entries 15 to 31 hold the 17 points, 400 to 1200.
            P(15 + i) = 400 + 50 * i
        Next
        ' In hex these bytes are 23-0A-11-80-00-00, the bytes expected in 73-37 when the restored
        ' curve is written again. SchreibenMitLinearerNachbehandlung expects the same leading
        ' bytes.
        Dim Bytes() As Integer = {35, 10, 17, 128, 0, 0}
        For i As Integer = 0 To 5
            P(74 + i) = Bytes(i)
        Next
        P(92) = 113
        File.WriteAllLines(Datei, P)
        ' A full path is returned because the load test passes it to Dialoge as its first answer.
        Return Path.GetFullPath(Datei)
    End Function

    <Test> Public Sub StartInKalibrierungStelltDieFormulareAusDerDateiWiederHer()
        ' This overwrites the profile of the default serial RB042. The restart must then open in
        ' calibration mode from the file alone.
        Profil("c:/RAMS_Projekte/RB042.rms")
        Programm.Beenden(False)
        Programm.Hauptfenster()
        Assert.That(RAMSBASIC.SPEZIAL And RAMSBASIC.Panel10.Visible And Not RAMSBASIC.TAB1.Visible, [Is].True)
        Dim F = Formular("FRMkali1")
        Assert.That({Feld(F, "TXTAnfang").Text, Feld(F, "TXTEnde").Text, Feld(F, "TXTunit").Text, Feld(F, "ST16").Text, Feld(F, "TXTkurve").Text},
                    [Is].EqualTo({"0", "160", "%", "1200", Bez(19)}))
        Assert.That({Feld(F, "CBparameter").SelectedIndex, Feld(F, "CBlinpara").SelectedIndex}, [Is].EqualTo({1, 2}))
        Assert.That({Feld(F, "RBnachja").Checked, Feld(F, "RBlin").Checked, Feld(F, "RBadd").Checked}, [Is].All.True)
        ' The write handler is called directly by late binding, with Nothing for both the sender
        ' and the event arguments.
        CType(F, Object).CBschreiben_Click(Nothing, Nothing)
        Assert.That(Gesendet("73-37"), [Does].StartWith("73-37-23-0A-11-80-00-00"), "written again as it was saved")
    End Sub

    <Test> Public Sub StartInKalibrierungOhneKalibrierdatenLiestDieKoepfeVomGeraet()
        For n As Integer = 1 To 3
            Dim F = Oeffnen(n)
            Kurve(F, Function(i) 400 + 50 * i)
            ' A start of 32 is set after Kurve's check, then written, for all three curves.
            Feld(F, "TXTAnfang").Text = "32"
            Feld(F, "CBschreiben").PerformClick()
        Next
        Programm.Beenden(False)
        Programm.Hauptfenster()
        For n As Integer = 1 To 3
            Dim F = Formular(Kurvenformen(n - 1))
            ' The range 32..160 split into 16 steps of 8 gives STP0 = 32 and STP8 = 32 + 8 × 8 =
            ' 96.
            Assert.That({Feld(F, "TXTAnfang").Text, Feld(F, "TXTEnde").Text, Feld(F, "STP0").Text, Feld(F, "STP8").Text, Feld(F, "ST0").Text}, [Is].EqualTo({"32", "160", "32", "96", "400"}), "calibration " & n)
        Next
    End Sub

    <Test> Public Sub LadenEinerKalibrierdateiUndSchreibenAufWunsch()
        ' The answers are the profile path and then Yes twice. One recorded text must join Bez(84)
        ' and Bez(83) on two lines.
        Using d As New Dialoge(Profil("c:/RAMS_Projekte/Probe.rms"), DialogResult.Yes, DialogResult.Yes)
            MDIRAMS().Mladen.PerformClick()
            Assert.That(Feld(Formular("FRMkali1"), "ST16").Text, [Is].EqualTo("1200"))
            ' Writing continues after the load item returns, so the test waits, with limit 20, for
            ' curve 1's header frame.
            Programm.Warten(Function() Gesendet("73-34") IsNot Nothing, 20)
            Assert.That(d.Texte, [Has].Member(Bez(84) & vbNewLine & Bez(83)))
        End Using
        ' Curve 1 is sent with its first point 400 \ 8 = &H32, and curve 2, empty in the file, is
        ' not sent at all.
        Assert.That(Gesendet("73-31"), [Does].StartWith("73-31-71-32-32-32"))
        Assert.That(Gesendet("73-32"), [Is].Null, "calibration 2 is empty in the file")
    End Sub
End Class

Imports System.IO

''' <summary>The sensor: system data, measured values, zero point, modes, alarm, mA output, serial number.</summary>
Public Class GeraetTests
    Inherits MitProgramm

    ''' <summary>
    ''' Starten with no arguments yields serial RB042 on processor 00.47, the sensor the other tests
    ''' take as their default. The start must leave calibration offered (CBkali shown) but not
    ''' switched on, and must create the profile both in the project folder and in its Factory
    ''' subfolder.
    ''' </summary>
    <Test> Public Sub StartFuelltDieSystemdatenUndLegtDieProfileAn()
        Programm.Starten()
        With RAMSBASIC
            Assert.That({ .TXTseriennummer.Text, .TXTprozessor.Text, .TXTsoftware.Text, .TXTtemperatur.Text, .TXTfeuchte.Text, .TXTfremdlicht.Text},
                        [Is].EqualTo({"RB042", "00.47", "7.02", "23", "45", "12"}))
            Assert.That({ .TXTbetriebsart.Text, .TXTfeuchtealarm.Text, .TXTmA.Text, .TXTkali.Text}, [Is].EqualTo({"IDENT", "inaktiv", "ausgeschaltet", "BASIC"}))
            Assert.That(.CBkali.Visible And Not .SPEZIAL, [Is].True)
        End With
        Assert.That(File.Exists("c:/RAMS_Projekte/RB042.rms") And File.Exists("c:/RAMS_Projekte/Factory/RB042.rms"), [Is].True)
    End Sub

    <Test> Public Sub SystemdatenLesenHoltNeueWerte()
        ' Of the processors used in these tests, only 00.10 hides CBkali; 00.41, 00.47 and 12.41
        ' all offer calibration in BasicUndKalibrierungUmschalten.
        Programm.Starten("00.10")
        ' Setzen changes what the sensor reports, but the text boxes show the new values only
        ' after CBSystemdaten reads the system data again.
        Programm.Setzen("temp", -7)
        Programm.Setzen("hum", 61)
        RAMSBASIC.CBSystemdaten.PerformClick()
        Assert.That({RAMSBASIC.TXTtemperatur.Text, RAMSBASIC.TXTfeuchte.Text}, [Is].EqualTo({"-7", "61"}))
        Assert.That(RAMSBASIC.CBkali.Visible, [Is].False, "no calibration for processor 00.10")
    End Sub

    <Test> Public Sub MesswerteLesen()
        Programm.Starten()
        ' These nine values are the sensor's defaults. ProduktTests copies the same nine into the
        ' product table, in this order.
        RAMSBASIC.CBlesen.PerformClick()
        With RAMSBASIC
            Assert.That({ .TXTMWNR.Text, .TXTmwrr.Text, .TXTmwgr.Text, .TXTmwbr.Text, .TXTmwnk.Text, .TXTmwrk.Text, .TXTmwgk.Text, .TXTmwbk.Text, .TXTmwexmA.Text},
                        [Is].EqualTo({"610", "590", "605", "598", "402", "395", "410", "388", "800"}))
            Assert.That(.TXTverbindungsstatus.Text, [Is].EqualTo(Bez(85)))
            Assert.That(.TXTident.Text, [Is].EqualTo(Bez(260)))
        End With
    End Sub

    <Test> Public Sub ZyklischLesenEinUndAus()
        Programm.Starten()
        Dim Schritt As Integer = 0
        ' A WinForms timer ticks only while the UI thread pumps messages. The assertions below
        ' therefore hold only if the first CBzykl click keeps cycling until the third tick, 3 ×
        ' 1500 = 4500 ms later, clicks CBzykl again. The first tick changes NR in between.
        Dim Uhr As New Timer With {.Interval = 1500}
        AddHandler Uhr.Tick, Sub()
                                 Schritt += 1
                                 If Schritt = 1 Then Programm.Setzen("NR", 1234)
                                 If Schritt = 3 Then
                                     Uhr.Stop()
                                     RAMSBASIC.CBzykl.PerformClick()
                                 End If
                             End Sub
        Uhr.Start()
        RAMSBASIC.CBzykl.PerformClick()
        Assert.That(RAMSBASIC.TXTMWNR.Text, [Is].EqualTo("1234"))
        ' Stopping must restore the caption to Bez(87) and leave CBlesen and CBSystemdaten
        ' enabled.
        Assert.That(RAMSBASIC.CBzykl.Text, [Is].EqualTo(Bez(87)))
        Assert.That(RAMSBASIC.CBlesen.Enabled And RAMSBASIC.CBSystemdaten.Enabled, [Is].True)
    End Sub

    <TestCase("RB"), TestCase("RA")>
    Public Sub NullpunktBringtReflexionAuf600UndKontrastAuf400(ByVal Serie As String)
        ' d.Texte collects the messages shown while d is in scope. Zeroing must produce exactly
        ' one message, Bez(255), for either series.
        Programm.Starten("00.47", Serie)
        Using d As New Dialoge()
            RAMSBASIC.CBnull.PerformClick()
            Assert.That(d.Texte, [Is].EqualTo({Bez(255)}))
        End Using
        With RAMSBASIC
            Assert.That({ .TXTMWNR.Text, .TXTmwrr.Text, .TXTmwgr.Text, .TXTmwbr.Text, .TXTmwnk.Text, .TXTmwrk.Text, .TXTmwgk.Text, .TXTmwbk.Text},
                        [Is].EqualTo({"600", "600", "600", "600", "400", "400", "400", "400"}))
        End With
    End Sub

    <Test> Public Sub BetriebsartUmschalten()
        Programm.Starten()
        ' There are two Yes answers, one for each switch of the operating mode. Each confirmation
        ' text is checked only by its start.
        Using d As New Dialoge(DialogResult.Yes, DialogResult.Yes)
            RAMSBASIC.CBbetriebsart.PerformClick()
            Assert.That({RAMSBASIC.TXTbetriebsart.Text, RAMSBASIC.TXTmA.Text}, [Is].EqualTo({"STANDARD", Bez(88)}))
            ' Or is False only if, in STANDARD mode, TXTident is hidden and CBmA is disabled.
            Assert.That(RAMSBASIC.TXTident.Visible Or RAMSBASIC.CBmA.Enabled, [Is].False)
            RAMSBASIC.CBbetriebsart.PerformClick()
            Assert.That(RAMSBASIC.TXTbetriebsart.Text, [Is].EqualTo("IDENT"))
            Assert.That(RAMSBASIC.TXTident.Visible, [Is].True)
            Assert.That(d.Texte(0), [Does].StartWith(Bez(281)))
            Assert.That(d.Texte(1), [Does].StartWith(Bez(276)))
        End Using
    End Sub

    <Test> Public Sub FeuchtealarmEinUndAus()
        Programm.Starten()
        RAMSBASIC.CBfeuchtealarmaktivieren.PerformClick()
        Assert.That(RAMSBASIC.TXTfeuchtealarm.Text, [Is].EqualTo("aktiv"))
        RAMSBASIC.CBSystemdaten.PerformClick()
        ' The flag must survive rereading the system data, so it has to come back from the sensor
        ' and not only from the form.
        Assert.That(RAMSBASIC.TXTfeuchtealarm.Text, [Is].EqualTo("aktiv"), "the sensor keeps it")
        RAMSBASIC.CBfeuchtealarmaktivieren.PerformClick()
        Assert.That(RAMSBASIC.TXTfeuchtealarm.Text, [Is].EqualTo("inaktiv"))
    End Sub

    <Test> Public Sub MAAusgangWaehlen()
        Programm.Starten()
        RAMSBASIC.CBmA.PerformClick()
        Assert.That(RAMSBASIC.Panel12.Visible, [Is].True)
        ' Setting SelectedIndex raises the list's selection change as a user's choice would. That
        ' closes Panel12, and entry 12 then reads back from the sensor as Bez(78).
        RAMSBASIC.LSTmA.SelectedIndex = 12
        Assert.That(RAMSBASIC.Panel12.Visible, [Is].False)
        RAMSBASIC.CBSystemdaten.PerformClick()
        Assert.That(RAMSBASIC.TXTmA.Text, [Is].EqualTo(Bez(78)))
    End Sub

    <TestCase("00.47", "COMBINE", True), TestCase("00.41", "KALI", True), TestCase("12.41", "PITCH", False)>
    Public Sub BasicUndKalibrierungUmschalten(ByVal Prozessor As String, ByVal Name As String, ByVal Kali2 As Boolean)
        ' Each processor version gives the special calibration its own name. Only 12.41 has no
        ' second curve button.
        Programm.Starten(Prozessor)
        RAMSBASIC.CBkali.PerformClick()
        With RAMSBASIC
            Assert.That({ .TXTkali.Text, .TXTbetriebsart.Text}, [Is].EqualTo({Name, "STANDARD"}))
            ' In calibration mode SPEZIAL is set, curve buttons 1 and 3 are shown, the product
            ' table TAB1 is hidden and the operating mode is forced to STANDARD.
            Assert.That(.SPEZIAL And .CBkali1.Visible And .CBkali3.Visible And Not .TAB1.Visible, [Is].True)
            Assert.That(.CBkali2.Visible, [Is].EqualTo(Kali2))
            ' A second click returns to BASIC, clears SPEZIAL and hides the curve buttons again.
            .CBkali.PerformClick()
            Assert.That(.TXTkali.Text, [Is].EqualTo("BASIC"))
            Assert.That(.SPEZIAL Or .CBkali1.Visible, [Is].False)
        End With
    End Sub

    <Test> Public Sub SeriennummerEintragenWennDasGeraetKeineHat()
        ' The answers come in order: "300" to the serial prompt, OK to the message that follows,
        ' then "77". A serial of "0" makes the start ask for a number. The accepted number is
        ' padded to three digits after series RB, so 77 becomes RB077.
        Using d As New Dialoge("300", DialogResult.OK, "77")
            Programm.Starten("00.47", "RB", "0")
            Assert.That(d.Texte, [Is].EqualTo({Bez(114), Bez(116), Bez(114)}))
        End Using
        Assert.That(RAMSBASIC.TXTseriennummer.Text, [Is].EqualTo("RB077"))
        Assert.That(File.Exists("c:/RAMS_Projekte/RB077.rms"), [Is].True)
    End Sub

    <Test> Public Sub SeriennummerAbbrechen()
        ' A single Nothing answer cancels the prompt. SNnein is then set, and the serial stays at
        ' the series followed by three zeros.
        Using d As New Dialoge(New Object() {Nothing})
            Programm.Starten("00.47", "RB", "0")
        End Using
        Assert.That(RAMSBASIC.SNnein, [Is].True)
        Assert.That(RAMSBASIC.TXTseriennummer.Text, [Is].EqualTo("RB000"))
    End Sub
End Class

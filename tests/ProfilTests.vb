Imports System.IO

''' <summary>The .rms profile: saved when the program ends, read at the next start, loaded through Datei > Laden.</summary>
Public Class ProfilTests
    Inherits MitProgramm

    <TestCase("Beenden"), TestCase("Schliessen")>
    Public Sub ProfilWirdBeimEndeGespeichertUndBeimNaechstenStartGezeigt(ByVal Weg As String)
        Programm.Vorbereiten()
        ' Szenario.Main runs in its own process, since the program's end would end this test run
        ' too; the working directory is the new start folder, so the relative profile paths
        ' resolve inside it.
        Dim Lauf = Process.Start(New ProcessStartInfo("mono", Path.Combine(Programm.Bin, "Tests.exe") & " " & Weg) With {.UseShellExecute = False, .WorkingDirectory = Programm.Ordner})
        ' AndAlso skips ExitCode if the process is still running after 60 seconds.
        Assert.That(Lauf.WaitForExit(60000) AndAlso Lauf.ExitCode = 0, [Is].True, "the program saved and ended")
        Dim P = File.ReadAllLines("c:/RAMS_Projekte/RB042.rms")
        Assert.That(P.Length, [Is].EqualTo(165))
        ' Values from Szenario: its three InputBox answers, the comment Probe A and the first
        ' table row.
        Assert.That({P(0), P(1), P(2), P(4), P(6), P(7), P(9), P(10), P(11), P(12), P(13), P(163), P(164)},
                    [Is].EqualTo({"Halle 3", "RB042", "00.47", "Anna", "Bernd", "45", "Probe A", "False", "Kaffee", "612", "i±5", "ausgeschaltet", "IDENT"}))
        Assert.That({P(3), P(5), P(8)}, [Is].All.Not.Empty)
        Assert.That(File.ReadAllLines("c:/RAMS_Projekte/Factory/RB042.rms")(0), [Is].Empty, "the first snapshot")

        Programm.Hauptfenster()
        Assert.That({RAMSBASIC.TXTmessstelle.Text, RAMSBASIC.TXTerstelltvon.Text, RAMSBASIC.TXTgeaendertvon.Text, RAMSBASIC.TXTgeaendertam.Text, RAMSBASIC.TAB1(1, 0).Value},
                    [Is].EqualTo({"Halle 3", "Anna", "Bernd", P(5), "Kaffee"}))
        Assert.That(WindowsApplication1.My.MyProject.Forms.FRMkom.TXTkom.Text, [Is].EqualTo("Probe A"))
    End Sub

    ''' <summary>
    ''' Writes a 165-line profile, mostly empty lines, with the mode at index 164, and returns the
    ''' full path the file dialog gets.
    ''' </summary>
    Private Function Profil(ByVal Betriebsart As String) As String
        Dim P(164) As String
        P(1) = "RB042" : P(2) = "00.47" : P(10) = "False"
        P(11) = "Kaffee" : P(12) = "612" : P(13) = "i±5"
        P(164) = Betriebsart
        File.WriteAllLines("c:/RAMS_Projekte/Probe.rms", P)
        Return Path.GetFullPath("c:/RAMS_Projekte/Probe.rms")
    End Function

    <Test> Public Sub LadenFuelltDieTabelleUndSchreibtSieAufWunschInsGeraet()
        Dim Haupt = Programm.Starten()
        ' The path answers the file dialog, then each Yes answers the next message box.
        Using d As New Dialoge(Profil("IDENT"), DialogResult.Yes, DialogResult.Yes)
            Haupt.Mladen.PerformClick()
            Assert.That({RAMSBASIC.TAB1(1, 0).Value, RAMSBASIC.TAB1(2, 0).Value, RAMSBASIC.TAB1(3, 0).Value}, [Is].EqualTo({"Kaffee", "612", "i±5"}))
            Programm.Warten(Function() RAMSBASIC.TXTverbindungsstatus.Text = Bez(121), 20)
            Assert.That(d.Texte, [Has].Member(Bez(82) & vbNewLine & Bez(83)))
        End Using
        RAMSBASIC.TAB1(2, 0).Value = Nothing
        RAMSBASIC.TAB1(3, 0).Value = Nothing
        RAMSBASIC.CBproduktdatenlesen.PerformClick()
        Assert.That({RAMSBASIC.TAB1(2, 0).Value, RAMSBASIC.TAB1(3, 0).Value}, [Is].EqualTo({612, "i±5"}), "the sensor holds them")
    End Sub

    <Test> Public Sub TabelleNichtSchreibenBietetKeineKalibrierungAn()
        Dim Haupt = Programm.Starten()
        Using d As New Dialoge(Profil("IDENT"), DialogResult.Yes, DialogResult.No, DialogResult.No)
            Haupt.Mladen.PerformClick()
            ' Waits up to 20 seconds for Timer1 to stop before the dialog texts are checked.
            Programm.Warten(Function() Not Haupt.Timer1.Enabled, 20)
            Assert.That(d.Texte, [Has].Member(Bez(82) & vbNewLine & Bez(83)))
            Assert.That(d.Texte, [Has].No.Member(Bez(84) & vbNewLine & Bez(83)))
        End Using
    End Sub

    <Test> Public Sub LadenEinerDateiDerAnderenBetriebsartWirdAbgelehnt()
        Dim Haupt = Programm.Starten()
        Using d As New Dialoge(Profil("STANDARD"), DialogResult.Yes)
            Haupt.Mladen.PerformClick()
            ' After the single Yes, the refusal is the last text shown and the table stays empty.
            Assert.That(d.Texte.Last(), [Is].EqualTo(Bez(287)))
        End Using
        Assert.That(RAMSBASIC.TAB1(1, 0).Value, [Is].Null)
    End Sub
End Class

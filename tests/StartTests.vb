Imports System.IO

''' <summary>The start and the language switch.</summary>
Public Class StartTests
    Inherits MitProgramm

    ''' <summary>
    ''' Starten leaves the program in German with its configuration form as an MDI child.
    ''' </summary>
    <Test> Public Sub StartZeigtDeutschesMenueUndDieKonfiguration()
        Dim Haupt = Programm.Starten()
        Assert.That(Haupt.Mde.Checked, [Is].True)
        Assert.That({Haupt.MDatei.Text, Haupt.Mladen.Text, Haupt.Mend.Text}, [Is].EqualTo({"Datei", "Laden", "Programm beenden"}))
        Assert.That(Haupt.Mde.Image, [Is].Not.Null)
        Assert.That(RAMSBASIC.MdiParent, [Is].SameAs(Haupt))
        Assert.That(RAMSBASIC.Visible, [Is].True)
        Assert.That(FRMAufz.MdiParent, [Is].SameAs(Haupt))
        Assert.That(RAMSBASIC.CBlesen.Text, [Is].EqualTo("Messwerte lesen"))
    End Sub

    <Test> Public Sub PortDerNichtAufgehtZeigtKeineErsatzwerteAlsMesswerte()
        ' Two port entries the program cannot open; each pass makes a fresh start folder.
        For Each Port In {"COM7", ""}
            Programm.Vorbereiten()
            ' Replaces the pty path that Vorbereiten wrote, relative to the start folder set as
            ' current directory.
            File.WriteAllText("COM-nr.txt", Port)
            ' With an empty queue, any message box would be clicked and its text recorded, so an
            ' empty Texte means none was shown.
            Using d As New Dialoge()
                Programm.Hauptfenster()
                Assert.That(d.Texte, [Is].Empty, Port)
            End Using
            Assert.That({RAMSBASIC.TXTseriennummer.Text, RAMSBASIC.TXTprozessor.Text, RAMSBASIC.TXTtemperatur.Text}, [Is].All.Empty, Port)
        Next
    End Sub

    <Test> Public Sub SprachwechselBeschriftetNeuUndMerktSichDieSprache()
        Dim Haupt = Programm.Starten()
        Haupt.Men.PerformClick()
        Assert.That({Haupt.MDatei.Text, RAMSBASIC.CBlesen.Text, FRMAufz.TAB.Columns("Uhrzeit").HeaderText}, [Is].EqualTo({"File", "Read values", "Time"}))
        ' Each switch rewrites the first line of RAMS-spra.txt in the start folder.
        Assert.That(File.ReadAllLines("RAMS-spra.txt")(0), [Is].EqualTo("en"))
        Haupt.Mfr.PerformClick()
        Assert.That({Haupt.MDatei.Text, RAMSBASIC.CBlesen.Text}, [Is].EqualTo({"Fichier", "Lire les valeurs"}))
        Assert.That(Haupt.Mfr.Checked And Not Haupt.Men.Checked, [Is].True)
        Assert.That(File.ReadAllLines("RAMS-spra.txt")(0), [Is].EqualTo("fr"))
        Assert.That(RAMSBASIC.TXTbetriebsart.Text, [Is].EqualTo(Haupt.Bez(62)))
        ' Controls.Find searches nested controls too; FRMKALI3 is reached by name through
        ' Formular.
        Dim Liste As ComboBox = Formular("FRMKALI3").Controls.Find("CBlinpara", True)(0)
        ' After two switches, 13 items means the list was refilled each time.
        Assert.That(Liste.Items.Count, [Is].EqualTo(13), "refilled, not appended")
        Assert.That(Liste.Items(12), [Is].EqualTo(Haupt.Bez(15)), "calculated value 2, not itself")
    End Sub
End Class

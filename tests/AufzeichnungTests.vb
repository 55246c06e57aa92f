Imports System.IO

''' <summary>Recording measured values into the day's .rma file and viewing it in FRMAufz.</summary>
Public Class AufzeichnungTests
    Inherits MitProgramm

    <SetUp> Public Sub Start()
        Programm.Starten()
    End Sub

    ''' <summary>Starts recording with the interval given and stops it after Dauer ms; the texts shown.</summary>
    Private Function Aufzeichnen(ByVal Intervall As String, ByVal Dauer As Integer) As List(Of String)
        ' The tick handler stops the timer before clicking, so CBaufzeichnen is clicked a second
        ' time only once, Dauer ms after the timer starts.
        Dim Uhr As New Timer With {.Interval = Dauer}
        AddHandler Uhr.Tick, Sub()
                                 Uhr.Stop()
                                 RAMSBASIC.CBaufzeichnen.PerformClick()
                             End Sub
        Using d As New Dialoge(Intervall)
            ' The timer starts before the first click, so Dauer is counted from just before
            ' recording begins.
            Uhr.Start()
            RAMSBASIC.CBaufzeichnen.PerformClick()
            Return d.Texte
        End Using
    End Function

    <Test> Public Sub AufzeichnenSchreibtKopfUndSaetzeUndFRMAufzZeigtSie()
        Assert.That(Aufzeichnen("3", 10000), [Is].EqualTo({Bez(129) & vbCrLf & Bez(130)}))
        Assert.That(RAMSBASIC.CBlesen.Enabled And RAMSBASIC.CBaufzeichnen.Text = Bez(128), [Is].True)

        ' RB042 is the series RB and the number 42 written as "000". Day and month are joined as
        ' plain integers, so they have no leading zero.
        Dim Datei = Path.GetFullPath("c:/RAMS_Projekte/RB042-" & Now.Day & "-" & Now.Month & "-" & Now.Year & ".rma")
        Dim Zeilen = File.ReadAllLines(Datei)
        ' The file is read as 18 header lines followed by 16 lines per record. For example, 66
        ' lines give (66 - 18) \ 16 = 3 records with no remainder.
        Dim Saetze = (Zeilen.Length - 18) \ 16
        Assert.That((Zeilen.Length - 18) Mod 16 = 0 And Saetze >= 3, [Is].True, Zeilen.Length & " lines")
        Assert.That(Zeilen(1), [Does].StartWith(Bez(207)))
        Assert.That(Zeilen.Skip(3).Take(15), [Is].EqualTo({146, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16}.Select(Function(n) Bez(n))))
        Assert.That(Zeilen.Skip(19).Take(15), [Is].EqualTo({"23", "45", "610", "590", "605", "598", "402", "395", "410", "388", "800", Bez(260), "?", "?", "?"}))

        Using d As New Dialoge(Datei, Datei)
            RAMSBASIC.CBansehen.PerformClick()
            Programm.Warten(Function() FRMAufz.TAB.RowCount > 1)
            Assert.That(d.Texte(0), [Is].EqualTo(Bez(0)))
            ' With 3 records the viewer has 5 rows.
            Assert.That(FRMAufz.TAB.RowCount, [Is].EqualTo(Saetze + 2), "header row, records, one empty row")
            Assert.That({FRMAufz.TAB(1, 0).Value, FRMAufz.TAB(3, 1).Value, FRMAufz.TAB(12, 1).Value, FRMAufz.TAB(13, 1).Value}, [Is].EqualTo({Bez(146), "610", Bez(260), Nothing}))
            Programm.Aktivieren(FRMAufz)
            Assert.That(d.Texte.Count, [Is].EqualTo(1), "back in focus: no second file dialog")
            FRMAufz.CBinfo.PerformClick()
            Assert.That(d.Texte.Last(), [Does].StartWith(Bez(234)))
            ' Datei > Laden opens a third dialog, answered with the second file name passed to
            ' Dialoge, and the table must keep the same rows.
            MDIRAMS().Mladen.PerformClick()
            Programm.Warten(Function() d.Texte.Count = 3)
            Assert.That(FRMAufz.TAB.RowCount, [Is].EqualTo(Saetze + 2), "Datei > Laden picks a file for the viewer")
        End Using
        ' CBRAMS both hides the viewer and empties its table.
        FRMAufz.CBRAMS.PerformClick()
        Assert.That(FRMAufz.Visible, [Is].False)
        Assert.That(FRMAufz.TAB.RowCount, [Is].EqualTo(0))
    End Sub

    <Test> Public Sub IntervallUeberEinerMinuteZaehltInSekunden()
        Aufzeichnen("90", 70000)
        Dim Datei = "c:/RAMS_Projekte/RB042-" & Now.Day & "-" & Now.Month & "-" & Now.Year & ".rma"
        ' One record within 70 s at a 90 s interval means one record is already written at the
        ' start of recording.
        Assert.That(File.ReadAllLines(Datei).Length, [Is].EqualTo(18 + 16), "one record in 70 s at 90 s")
    End Sub

    <Test> Public Sub UngueltigesIntervallWirdAbgelehnt()
        ' The second text is the rejection of "2". Cancel then leaves recording off, and reading,
        ' cyclic reading and the file menu enabled again.
        Using d As New Dialoge("2", DialogResult.Cancel)
            RAMSBASIC.CBaufzeichnen.PerformClick()
            Assert.That(d.Texte(1), [Is].EqualTo(Bez(132) & vbCrLf & Bez(133)))
        End Using
        Assert.That(RAMSBASIC.Aufzeichnen, [Is].False)
        Assert.That(RAMSBASIC.CBlesen.Enabled And RAMSBASIC.CBzykl.Enabled And MDIRAMS().MDatei.Enabled, [Is].True)
        Assert.That(RAMSBASIC.C1.BackColor, [Is].EqualTo(Drawing.Color.Green))
    End Sub
End Class

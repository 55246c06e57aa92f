Imports System.Reflection

''' <summary>The product table: the right-click menu, writing it to the sensor, reading it back, identification.</summary>
Public Class ProduktTests
    Inherits MitProgramm

    <SetUp> Public Sub Start()
        Programm.Starten()
    End Sub

    ''' <summary>Left click on the cell, right click on it, then the menu item (which must be offered).</summary>
    Private Sub Menue(ByVal Spalte As Integer, ByVal Zeile As Integer, ByVal Eintrag As ToolStripMenuItem)
        ' Setting CurrentCell first makes the click events act on the chosen cell.
        Dim Tabelle As DataGridView = RAMSBASIC.TAB1
        Tabelle.CurrentCell = Tabelle(Spalte, Zeile)
        ' OnCellClick and OnCellMouseClick are protected, so they are raised through Ausloesen
        ' with a right button at (3, 3), as a real click would raise them.
        Ausloesen(Tabelle, "OnCellClick", New DataGridViewCellEventArgs(Spalte, Zeile))
        Ausloesen(Tabelle, "OnCellMouseClick", New DataGridViewCellMouseEventArgs(Spalte, Zeile, 3, 3, New MouseEventArgs(MouseButtons.Right, 1, 3, 3, 0)))
        ' This closes the context menu the right click opened. The item's Enabled state is still
        ' checked, and the item is clicked directly.
        RAMSBASIC.CMenu1.Close()
        Assert.That(Eintrag.Enabled, [Is].True, Eintrag.Name & " offered")
        Eintrag.PerformClick()
    End Sub

    Private Sub Ausloesen(ByVal Tabelle As DataGridView, ByVal Methode As String, ByVal e As EventArgs)
        ' This calls the non-public instance method of that name with e as its only argument.
        GetType(DataGridView).GetMethod(Methode, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Tabelle, {e})
    End Sub

    Private Function Zelle(ByVal Spalte As Integer, ByVal Zeile As Integer) As String
        ' Convert.ToString turns an empty cell's Nothing into "", so cleared cells compare equal
        ' to "".
        Return Convert.ToString(RAMSBASIC.TAB1(Spalte, Zeile).Value)
    End Function

    <Test> Public Sub ProduktBenennenUndSollwerteEingeben()
        ' The answers are the name "Kaffee", the set point "300" (refused), "650", the new name
        ' "Espresso-Bohne" and the new set point "1999".
        Using d As New Dialoge("Kaffee", "300", "650", "Espresso-Bohne", "1999")
            Menue(1, 0, RAMSBASIC.CMneuesProdukt)
            Menue(2, 0, RAMSBASIC.CMSPmanuell)
            Assert.That(Zelle(2, 0), [Is].EqualTo("650"))
            Menue(1, 0, RAMSBASIC.CMaendern)
            Menue(2, 0, RAMSBASIC.CMaendern)
            ' Exactly two messages must match: one for refusing 300, and one for cutting the
            ' 14-character name to its first 12 characters, "Espresso-Boh".
            Assert.That(d.Texte.Where(Function(t) t = Bez(112) Or t = Bez(256)).Count, [Is].EqualTo(2), "300 refused, name cut")
        End Using
        ' The stored copy P(0, 1) holds the set point with a leading space, while the cell holds
        ' it without one.
        Assert.That({Zelle(1, 0), Zelle(2, 0), RAMSBASIC.Prod(0), RAMSBASIC.P(0, 1)}, [Is].EqualTo({"Espresso-Boh", "1999", "Espresso-Boh", " 1999"}))
    End Sub

    <Test> Public Sub SollwertEingabeAbbrechenUndZeilennummern()
        RAMSBASIC.TAB1(2, 0).Value = 650
        ' A Nothing answer cancels the input, so the cell must keep 650.
        Using d As New Dialoge(Nothing, "700")
            Menue(2, 0, RAMSBASIC.CMaendern)
        End Using
        Assert.That(Zelle(2, 0), [Is].EqualTo("650"), "Cancel keeps the set point")
        ' Column 0 holds the row numbers, and a right click there must not show the menu.
        Ausloesen(RAMSBASIC.TAB1, "OnCellMouseClick", New DataGridViewCellMouseEventArgs(0, 0, 3, 3, New MouseEventArgs(MouseButtons.Right, 1, 3, 3, 0)))
        Assert.That(RAMSBASIC.CMenu1.Visible, [Is].False, "no menu on the row numbers")
    End Sub

    <Test> Public Sub BedingungSetzen()
        Menue(3, 0, RAMSBASIC.CMschaltverhalten)
        Assert.That(RAMSBASIC.Panel11.Visible, [Is].True)
        ' Entry 12 gives "a±32", the code at position 12 in Codes in
        ' TabelleSchreibenUndZurueckLesenMitAllenCodes.
        RAMSBASIC.LSTbedingung.SelectedIndex = 12
        Assert.That({Zelle(3, 0), RAMSBASIC.P(0, 2)}, [Is].EqualTo({"a±32", "a±32"}))
        Assert.That(RAMSBASIC.Panel11.Visible, [Is].False)
    End Sub

    <Test> Public Sub MesswerteUebernehmenUndLoeschen()
        RAMSBASIC.CBlesen.PerformClick()
        ' Columns pair up as value at 2k and code at 2k + 1, and P holds cell (row, column) at
        ' P(row, column - 1). Column 4 of row 1 therefore gets the second measured value, 590,
        ' with "ina", mirrored in P(1, 3) and P(1, 4).
        Menue(4, 1, RAMSBASIC.CMuebernehmen)
        Assert.That({Zelle(4, 1), Zelle(5, 1)}, [Is].EqualTo({"590", "ina"}))
        Assert.That({RAMSBASIC.P(1, 3), RAMSBASIC.P(1, 4)}, [Is].EqualTo({"590", "ina"}))
        Using d As New Dialoge("Tee")
            Menue(1, 2, RAMSBASIC.CMneuesProdukt)
        End Using
        ' Row 2 first needs a product name. Taking all values then fills columns 2, 4, … 18 with
        ' the nine measured values, in read order.
        Menue(1, 2, RAMSBASIC.CMalleuebernehmen)
        Assert.That(Enumerable.Range(1, 9).Select(Function(k) Zelle(2 * k, 2)), [Is].EqualTo({"610", "590", "605", "598", "402", "395", "410", "388", "800"}))
        Assert.That(Enumerable.Range(1, 9).Select(Function(k) Zelle(2 * k + 1, 2)), [Is].All.EqualTo("ina"))
        ' Deleting at column 6 clears that value and its code in column 7, plus P(2, 5) and P(2,
        ' 6). Column 8 keeps 598.
        Menue(6, 2, RAMSBASIC.CMloeschen)
        Assert.That({Zelle(6, 2), Zelle(7, 2)}, [Is].All.EqualTo(""))
        Assert.That({RAMSBASIC.P(2, 5), RAMSBASIC.P(2, 6)}, [Is].All.Null)
        Assert.That(Zelle(8, 2), [Is].EqualTo("598"))
        ' Deleting the row clears columns 1 to 19 and Prod(2). Column 0 still shows the row
        ' number, 2 + 1 = 3.
        Menue(1, 2, RAMSBASIC.CMZeileloeschen)
        Assert.That(Enumerable.Range(1, 19).Select(Function(k) Zelle(k, 2)), [Is].All.EqualTo(""))
        Assert.That({Zelle(0, 2), RAMSBASIC.Prod(2)}, [Is].EqualTo({"3", Nothing}))
    End Sub

    <Test> Public Sub TabelleSchreibenUndZurueckLesenMitAllenCodes()
        Dim Codes() As String = {"ina", "<SP", ">SP", "i±5", "i±9", "i±17", "i±33", "i±49", "i±65", "a±4", "a±8", "a±16", "a±32", "a±48", "a±64"}
        For n As Integer = 0 To 17
            ' n Mod 9 picks the column pair and n \ 9 picks row 0 or 7. For example, n = 10 writes
            ' 770 into column 4 of row 7 with Codes(10), "a±8". n Mod 15 covers all 15 codes.
            RAMSBASIC.TAB1(2 + 2 * (n Mod 9), 7 * (n \ 9)).Value = 400 + 37 * n
            RAMSBASIC.TAB1(3 + 2 * (n Mod 9), 7 * (n \ 9)).Value = Codes(n Mod 15)
        Next
        RAMSBASIC.CBProduktdatenschreiben.PerformClick()
        Assert.That(RAMSBASIC.TXTverbindungsstatus.Text, [Is].EqualTo(Bez(121)))
        For n As Integer = 0 To 17
            ' The cells are cleared so that the values checked afterwards can only come from
            ' reading the sensor back.
            RAMSBASIC.TAB1(2 + 2 * (n Mod 9), 7 * (n \ 9)).Value = Nothing
            RAMSBASIC.TAB1(3 + 2 * (n Mod 9), 7 * (n \ 9)).Value = Nothing
        Next
        RAMSBASIC.CBproduktdatenlesen.PerformClick()
        Assert.That(RAMSBASIC.TXTverbindungsstatus.Text, [Is].EqualTo(Bez(123)))
        For n As Integer = 0 To 17
            Assert.That(Zelle(2 + 2 * (n Mod 9), 7 * (n \ 9)), [Is].EqualTo(CStr(400 + 37 * n)))
            Assert.That(Zelle(3 + 2 * (n Mod 9), 7 * (n \ 9)), [Is].EqualTo(Codes(n Mod 15)))
        Next
    End Sub

    <Test> Public Sub MesswerteLesenZeigtDasErkannteProdukt()
        Using d As New Dialoge("Kaffee")
            Menue(1, 2, RAMSBASIC.CMneuesProdukt)
        End Using
        ' Row 2 gets set point 612 with "i±5" and 700 with "<SP". After writing, the default NR
        ' value 610 must identify Kaffee.
        RAMSBASIC.TAB1(2, 2).Value = 612
        RAMSBASIC.TAB1(3, 2).Value = "i±5"
        RAMSBASIC.TAB1(4, 2).Value = 700
        RAMSBASIC.TAB1(5, 2).Value = "<SP"
        RAMSBASIC.CBProduktdatenschreiben.PerformClick()
        RAMSBASIC.CBlesen.PerformClick()
        Assert.That(RAMSBASIC.TXTident.Visible, [Is].True)
        Assert.That(RAMSBASIC.TXTident.Text, [Is].EqualTo("Kaffee " & Bez(261)))
        ' With NR at 620, reading must show Bez(260) again, the same text as with no product
        ' identified after a plain start.
        Programm.Setzen("NR", 620)
        RAMSBASIC.CBlesen.PerformClick()
        Assert.That(RAMSBASIC.TXTident.Text, [Is].EqualTo(Bez(260)))
    End Sub
End Class

' Handles the operator controls of the RAMSBASIC form. Buttons send three-byte commands to the
' device through PLesenSchreiben and then refresh the shown readings or system data through
' CBlesen_Click or CBSystemdaten_Click. A context menu fills the grid TAB1 with product names, set
' values and switching codes. Where a handler tests Zeit after a command call, a set flag is
' cleared and ends the handler before any further command or refresh. The grid handlers share the
' fields Spalte and Zeile, which TAB1_CellClick sets from the clicked cell, and mirror each cell
' into P(Zeile, column - 1), with product names also in Prod(Zeile).
Partial Public Class RAMSBASIC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends the zero-point commands, reads all eight readings back through CBlesen_Click and
    ''' reports the result. An error box appears if a reading shows "296", otherwise an information
    ''' box.
    ''' </summary>
    Private Sub CBnull_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBnull.Click
        Dim CBnullA As Byte
        Dim Befehl(0 To 2) As Byte

        ' The second character of the serial number picks the command sequence. Substring(1, 1)
        ' needs at least two characters in the text, or it throws.
        If TXTseriennummer.Text.Substring(1, 1) = "B" Then

            CBnullA = 29
            Befehl(0) = Asc("w")
            Befehl(1) = Asc("j")
            Befehl(2) = CBnullA
            ' Repeats the "w", "j", 29 command and a fresh read until every reading lies in its
            ' band or five passes have failed.
            Do
                PLesenSchreiben(Befehl, 2, 5, 5, 3)
                CBlesen_Click(2, Nothing)
                ' The first four readings must lie from 594 to 606 and the last four from 394 to
                ' 406. Val turns empty or non-numeric text into 0, so such a field counts as out
                ' of band. For example, TXTmwrk at "410" fails the pass even if all others are in
                ' range.
                If (Val(TXTMWNR.Text) < 594 Or Val(TXTMWNR.Text) > 606 Or Val(TXTmwrr.Text) < 594 Or Val(TXTmwrr.Text) > 606 Or
                    Val(TXTmwgr.Text) < 594 Or Val(TXTmwgr.Text) > 606 Or Val(TXTmwbr.Text) < 594 Or Val(TXTmwbr.Text) > 606 Or
                    Val(TXTmwnk.Text) < 394 Or Val(TXTmwnk.Text) > 406 Or Val(TXTmwrk.Text) < 394 Or Val(TXTmwrk.Text) > 406 Or
                    Val(TXTmwgk.Text) < 394 Or Val(TXTmwgk.Text) > 406 Or Val(TXTmwbk.Text) < 394 Or Val(TXTmwbk.Text) > 406) Then

                    ' Nullpunkt is a class field that counts failed passes. Five out-of-band reads
                    ' in a row bring it to 5 and end the loop.
                    Nullpunkt = Nullpunkt + 1
                Else
                    Exit Do
                End If

            Loop Until (Nullpunkt = 5)
            ' Reset on both exits, the in-band Exit Do and the fifth failure, so the next click
            ' counts from 0 again.
            Nullpunkt = 0
        Else

            ' Two commands in fixed order: first "w", "7", 64, then the same "w", "j", 29 the
            ' other branch repeats. Each is followed by its own Zeit test.
            CBnullA = 64
            Befehl(0) = Asc("w")
            Befehl(1) = Asc("7")
            Befehl(2) = CBnullA
            PLesenSchreiben(Befehl, 2, 5, 5, 3)

            If Zeit = True Then
                Zeit = False
                Exit Sub
            End If

            CBnullA = 29
            Befehl(0) = Asc("w")
            Befehl(1) = Asc("j")
            Befehl(2) = CBnullA
            PLesenSchreiben(Befehl, 2, 5, 5, 3)

            If Zeit = True Then
                Zeit = False
                Exit Sub
            End If


        End If

        ' One more read for both branches, so the check below sees the readings left by the last
        ' command.
        CBlesen_Click(2, Nothing)

        ' Compares the text itself. Only an exact "296" in any of the eight fields triggers the
        ' error; "296.0" or " 296" would not.
        If TXTMWNR.Text = "296" Or TXTmwrr.Text = "296" Or TXTmwgr.Text = "296" Or TXTmwbr.Text = "296" Or TXTmwnk.Text = "296" Or TXTmwrk.Text = "296" Or TXTmwgk.Text = "296" Or TXTmwbk.Text = "296" Then

            MessageBox.Show(MDIRAMS.Bez(223) & vbNewLine & MDIRAMS.Bez(224) & vbNewLine & MDIRAMS.Bez(225) & vbNewLine & MDIRAMS.Bez(226) & vbNewLine & MDIRAMS.Bez(227) & vbNewLine & MDIRAMS.Bez(228), MDIRAMS.Bez(229), MessageBoxButtons.OK, MessageBoxIcon.Error)

        Else

            MessageBox.Show(MDIRAMS.Bez(255), MDIRAMS.Bez(30), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If


    End Sub

    ''' <summary>
    ''' Switches the operating mode shown in TXTbetriebsart between Bez(63) and Bez(62) after a
    ''' Yes/No warning. It sends the matching mode command, adjusts which controls are usable and
    ''' refreshes system data. A No answer leaves everything unchanged.
    ''' </summary>
    Public Sub CBbetriebsart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBbetriebsart.Click
        Dim MOD_A As Byte
        Dim result As DialogResult
        Dim ZeileP As Integer
        Dim Befehl(0 To 2) As Byte

        If TXTbetriebsart.Text = MDIRAMS.Bez(63) Then


            result = MessageBox.Show(MDIRAMS.Bez(276) & vbNewLine & MDIRAMS.Bez(277) & vbNewLine & MDIRAMS.Bez(278) & vbNewLine & MDIRAMS.Bez(279) & vbNewLine & MDIRAMS.Bez(280), MDIRAMS.Bez(22), MessageBoxButtons.YesNo, MessageBoxIcon.Warning) 'Möchten Sie wirklich die Betriebsart wechseln?

            If result = DialogResult.No Then
                Exit Sub
            Else

                ' Entering the Bez(62) mode: the ident field, the product data buttons and CBmA
                ' become usable before the command is sent.
                LBLident.Visible = True
                TXTident.Visible = True
                CBproduktdatenlesen.Visible = True
                CBproduktdatenlesen.Enabled = True
                CBProduktdatenschreiben.Visible = True
                CBProduktdatenschreiben.Enabled = True
                CBmA.Enabled = True
                TXTbetriebsart.Text = MDIRAMS.Bez(62)
                ' The "m", "d", 9 command. Its Zeit test returns before the grid is set up or
                ' system data is refreshed.
                MOD_A = 9
                Befehl(0) = Asc("m")
                Befehl(1) = Asc("d")
                Befehl(2) = MOD_A

                PLesenSchreiben(Befehl, 2, 5, 5, 3)

                If Zeit = True Then
                    Zeit = False
                    Return
                End If

            End If

            ' Reached only when leaving the Bez(63) mode. A grid that already has 8 rows is only
            ' shown, keeping its content. Otherwise it is set to 8 rows and column 0 is numbered.
            If TAB1.RowCount = 8 Then

                TAB1.Visible = True

            Else

                TAB1.RowCount = 8
                CBkali1.Enabled = True
                TAB1.Visible = True

                For ZeileP = 1 To 8

                    ' Row index ZeileP - 1 gets the number ZeileP, so row 0 shows 1 and row 7
                    ' shows 8. The loop leaves the current cell on row 7, column 0.
                    TAB1.CurrentCell = TAB1(0, ZeileP - 1)
                    TAB1.CurrentCell.Value = ZeileP

                Next
            End If

        Else

            result = MessageBox.Show(MDIRAMS.Bez(281) & vbNewLine & MDIRAMS.Bez(282) & vbNewLine & MDIRAMS.Bez(278) & vbNewLine & MDIRAMS.Bez(279) & vbNewLine & MDIRAMS.Bez(280), MDIRAMS.Bez(22), MessageBoxButtons.YesNo, MessageBoxIcon.Warning) 'Möchten Sie wirklich die Betriebsart wechseln?

            If result = DialogResult.No Then
                Exit Sub
            Else

                ' The ident field is hidden before the test below. If MDIRAMS.P(164) equals
                ' Bez(62) and MDIRAMS.GELADEN is True, the handler returns here without changing
                ' the mode text, sending a command or refreshing system data.
                LBLident.Visible = False
                TXTident.Visible = False
                If MDIRAMS.P(164) = MDIRAMS.Bez(62) And MDIRAMS.GELADEN = True Then

                    Exit Sub

                End If

                TXTmA.Text = MDIRAMS.Bez(88)
                CBproduktdatenlesen.Visible = False
                CBProduktdatenschreiben.Visible = False
                CBmA.Enabled = False
                TXTbetriebsart.Text = MDIRAMS.Bez(63)
                ' The "m", "a", 12 command is sent only after the controls and mode text already
                ' show Bez(63). So a Zeit return leaves them in that state with the grid still
                ' visible.
                MOD_A = 12
                Befehl(0) = Asc("m")
                Befehl(1) = Asc("a")
                Befehl(2) = MOD_A
                PLesenSchreiben(Befehl, 2, 5, 5, 3)

                If Zeit = True Then
                    Zeit = False
                    Return
                End If

                TAB1.Visible = False

            End If

        End If

        ' After the system data refresh, ident visibility follows the mode text as it then stands:
        ' shown for Bez(62), hidden otherwise.
        CBSystemdaten_Click(2, Nothing)

        If TXTbetriebsart.Text = MDIRAMS.Bez(62) Then

            TXTident.Visible = True
            LBLident.Visible = True

        Else

            TXTident.Visible = False
            LBLident.Visible = False

        End If

    End Sub

    Private Sub CBmA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBmA.Click
        Panel12.Visible = True
    End Sub
    Private Sub LSTmA_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LSTmA.MouseHover

        ToolTip1.ToolTipIcon = ToolTipIcon.Info
        ToolTip1.SetToolTip(LSTmA, MDIRAMS.Bez(89) & vbNewLine & MDIRAMS.Bez(90))
        Exit Sub
    End Sub

    ''' <summary>
    ''' Toggles the humidity alarm by the label text. Bez(91) sends "v", "a", 23 and shows Bez(92);
    ''' any other text sends "v", "d", 18 and shows Bez(91). The label changes before the command,
    ''' so a Zeit return keeps the new label without a system data refresh.
    ''' </summary>
    Private Sub CBfeuchtealarmaktivieren_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBfeuchtealarmaktivieren.Click
        Dim FA As Byte
        Dim Befehl(0 To 2) As Byte

        If TXTfeuchtealarm.Text = MDIRAMS.Bez(91) Then

            TXTfeuchtealarm.Text = MDIRAMS.Bez(92)
            FA = 23
            Befehl(0) = Asc("v")
            Befehl(1) = Asc("a")
            Befehl(2) = FA
            PLesenSchreiben(Befehl, 2, 5, 5, 3)

            If Zeit = True Then
                Zeit = False
                Return
            End If
        Else

            TXTfeuchtealarm.Text = MDIRAMS.Bez(91)
            FA = 18
            Befehl(0) = Asc("v")
            Befehl(1) = Asc("d")
            Befehl(2) = FA
            PLesenSchreiben(Befehl, 2, 5, 5, 3)

            If Zeit = True Then
                Zeit = False
                Return
            End If


        End If

        CBSystemdaten_Click(2, Nothing)
    End Sub

    Private Sub CBfeuchtealarmaktivieren_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBfeuchtealarmaktivieren.MouseHover
        ToolTip1.ToolTipIcon = ToolTipIcon.Info
        ToolTip1.SetToolTip(CBfeuchtealarmaktivieren, MDIRAMS.Bez(93) & vbNewLine & MDIRAMS.Bez(94) & vbNewLine & MDIRAMS.Bez(95) & vbNewLine & MDIRAMS.Bez(96))
        Exit Sub
    End Sub

    Private Sub CBzykl_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBzykl.MouseHover
        ToolTip1.ToolTipIcon = ToolTipIcon.Info
        ' The tooltip text depends on the current button caption, Bez(99) when it reads Bez(86),
        ' else Bez(97).
        If CBzykl.Text = MDIRAMS.Bez(86) Then
            ToolTip1.SetToolTip(CBzykl, MDIRAMS.Bez(99))
        Else
            ToolTip1.SetToolTip(CBzykl, MDIRAMS.Bez(97))
        End If

        Exit Sub
    End Sub

    Private Sub CBbetriebsart_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBbetriebsart.MouseHover
        ' Warning icon, with text chosen by the mode currently shown.
        ToolTip1.ToolTipIcon = ToolTipIcon.Warning
        If TXTbetriebsart.Text = MDIRAMS.Bez(63) Then
            ToolTip1.SetToolTip(CBbetriebsart, MDIRAMS.Bez(101) & vbNewLine & MDIRAMS.Bez(102))
        Else
            ToolTip1.SetToolTip(CBbetriebsart, MDIRAMS.Bez(103) & vbNewLine & MDIRAMS.Bez(104))
        End If
        Exit Sub
    End Sub

    Private Sub CBlesen_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBlesen.MouseHover
        ToolTip1.ToolTipIcon = ToolTipIcon.Info
        ToolTip1.SetToolTip(CBlesen, MDIRAMS.Bez(105))
        Exit Sub
    End Sub

    Private Sub CBmA_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBmA.MouseHover
        ToolTip1.ToolTipIcon = ToolTipIcon.Info
        ToolTip1.SetToolTip(CBmA, MDIRAMS.Bez(106) & vbNewLine & MDIRAMS.Bez(107))
        Exit Sub
    End Sub


    ''' <summary>
    ''' Stores the clicked cell. Every context menu handler below acts on this Spalte and Zeile, not
    ''' on TAB1.CurrentCell.
    ''' </summary>
    Private Sub TAB1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles TAB1.CellClick
        Spalte = e.ColumnIndex
        Zeile = e.RowIndex
    End Sub


    ''' <summary>
    ''' Right-click menu rules. Column 0 holds the row numbers and has no menu. Column 1 is the
    ''' product name. Even columns take numeric values. Odd columns from 3 up open the switching
    ''' settings. Which items are enabled depends on whether TAB1.CurrentCell is empty.
    ''' </summary>
    Private Sub TAB1_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles TAB1.CellMouseClick

        If e.Button = MouseButtons.Right And e.ColumnIndex > 0 Then

            If e.ColumnIndex = 1 Then
                ' Value = Nothing is a late-bound comparison, so it is True for a null value and
                ' also for an empty string. Any right click with another mouse button, or on
                ' column 0, shows no menu.
                If TAB1.CurrentCell.Value = Nothing Then

                    CMneuesProdukt.Enabled = True
                    CMaendern.Enabled = False
                    CMloeschen.Enabled = False
                    CMZeileloeschen.Enabled = False
                    CMalleuebernehmen.Enabled = True
                    CMuebernehmen.Enabled = False
                    CMSPmanuell.Enabled = False
                    CMschaltverhalten.Enabled = False
                    CMenu1.Show(sender, e.Location)


                Else
                    CMneuesProdukt.Enabled = False
                    CMaendern.Enabled = True
                    CMloeschen.Enabled = False
                    CMZeileloeschen.Enabled = True
                    CMalleuebernehmen.Enabled = True
                    CMuebernehmen.Enabled = False
                    CMSPmanuell.Enabled = False
                    CMschaltverhalten.Enabled = False
                    CMenu1.Show(sender, e.Location)


                End If

            ElseIf e.ColumnIndex Mod 2 = 0 Then
                If TAB1.CurrentCell.Value = Nothing Then

                    CMneuesProdukt.Enabled = False
                    CMaendern.Enabled = False
                    CMloeschen.Enabled = False
                    CMZeileloeschen.Enabled = False
                    CMalleuebernehmen.Enabled = True
                    CMuebernehmen.Enabled = True
                    CMSPmanuell.Enabled = True
                    CMschaltverhalten.Enabled = False
                    CMenu1.Show(sender, e.Location)


                Else
                    CMneuesProdukt.Enabled = False
                    CMaendern.Enabled = True
                    CMloeschen.Enabled = True
                    CMZeileloeschen.Enabled = False
                    CMalleuebernehmen.Enabled = True
                    CMuebernehmen.Enabled = True
                    CMSPmanuell.Enabled = False
                    CMschaltverhalten.Enabled = False
                    CMenu1.Show(sender, e.Location)


                End If

            Else
                ' Odd columns from 3 only offer CMschaltverhalten, or also CMaendern and
                ' CMloeschen when filled. Both CMaendern and CMschaltverhalten open Panel11
                ' through CMaendern_Click.
                If TAB1.CurrentCell.Value = Nothing Then

                    CMneuesProdukt.Enabled = False
                    CMaendern.Enabled = False
                    CMloeschen.Enabled = False
                    CMZeileloeschen.Enabled = False
                    CMalleuebernehmen.Enabled = False
                    CMuebernehmen.Enabled = False
                    CMSPmanuell.Enabled = False
                    CMschaltverhalten.Enabled = True
                    CMenu1.Show(sender, e.Location)


                Else
                    CMneuesProdukt.Enabled = False
                    CMaendern.Enabled = True
                    CMloeschen.Enabled = True
                    CMZeileloeschen.Enabled = False
                    CMalleuebernehmen.Enabled = False
                    CMuebernehmen.Enabled = False
                    CMSPmanuell.Enabled = False
                    CMschaltverhalten.Enabled = True
                    CMenu1.Show(sender, e.Location)


                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Asks for a product name for the clicked cell, which the menu rules limit to an empty column
    ''' 1.
    ''' </summary>
    Private Sub CMneuesProdukt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMneuesProdukt.Click


        Eintrag = InputBox(MDIRAMS.Bez(108), MDIRAMS.Bez(109))

        ' Names are cut to 12 characters. For example "ABCDEFGHIJKLMN" (14) becomes "ABCDEFGHIJKL"
        ' after the notice.
        If Eintrag.Length > 12 Then
            MessageBox.Show(MDIRAMS.Bez(256), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Eintrag = Eintrag.Substring(0, 12)
        End If

        ' Cancel and an empty entry both give "", which leaves cell, P and Prod untouched.
        If Eintrag.Length = 0 Then
        Else

            TAB1.CurrentCell.Value = Eintrag

            ' With Spalte 1 the name lands in P(Zeile, 0) and also in Prod(Zeile).
            P(Zeile, Spalte - 1) = Eintrag
            Prod(Zeile) = Eintrag

        End If

    End Sub

    ''' <summary>
    ''' Serves both CMaendern and CMschaltverhalten. The branch is chosen by the stored column: 1
    ''' renames the product, even columns take a new set value, and odd columns from 3 open Panel11.
    ''' </summary>
    Private Sub CMaendern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMaendern.Click, CMschaltverhalten.Click

        Dim Dezimal As Integer = 0
        Dim fehler As Boolean = False

        If Spalte = 1 Then

            ' Same name rules as CMneuesProdukt: at most 12 characters, and "" changes nothing.
            Eintrag = InputBox(MDIRAMS.Bez(108), MDIRAMS.Bez(109))

            If Eintrag.Length > 12 Then
                MessageBox.Show(MDIRAMS.Bez(256), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Eintrag = Eintrag.Substring(0, 12)
            End If

            If Eintrag.Length = 0 Then
            Else
                TAB1.CurrentCell.Value = Eintrag

                P(Zeile, Spalte - 1) = Eintrag
                Prod(Zeile) = Eintrag
            End If

        ElseIf Spalte Mod 2 = 0 Then


            ' Repeats until an integer from 400 to 1999 is entered. Text that cannot convert to
            ' Integer throws, which is caught, and Dezimal keeps its last value, 0 on the first
            ' pass, so the loop goes on. Cancel gives "" and leaves the entry unchanged.
            Do
                fehler = False
                Try
                    Eintrag = InputBox(MDIRAMS.Bez(110), MDIRAMS.Bez(111))
                    If Eintrag = "" Then Exit Sub
                    ' Implicit String to Integer conversion; "1500" gives 1500 and ends the loop.
                    ' Text that is not a number throws into the Catch.
                    Dezimal = Eintrag
                    Application.DoEvents()

                Catch ex As Exception
                    If Not IsNumeric(Dezimal) Or Dezimal < 400 Or Dezimal > 2000 Then
                        MsgBox(MDIRAMS.Bez(112))
                        fehler = True
                    End If

                End Try
                If Dezimal < 400 Or Dezimal > 2000 Then
                    If Not fehler Then
                        MsgBox(MDIRAMS.Bez(112))
                    End If
                End If
            Loop Until IsNumeric(Dezimal) And Dezimal > 399 And Dezimal < 2000

            ' The cell gets the Integer, but P gets Str(Dezimal), which puts a leading space
            ' before positive numbers. 1500 is stored as " 1500".
            TAB1.CurrentCell.Value = Dezimal
            P(Zeile, Spalte - 1) = Str(Dezimal)

        Else

            ' Odd column: the switching settings panel takes over from here.
            Panel11.Visible = True

        End If

    End Sub

    ''' <summary>
    ''' Manual set value entry, enabled only on an empty even cell. It runs the same validation loop
    ''' as the even branch of CMaendern_Click, and Cancel leaves the cell unchanged.
    ''' </summary>
    Private Sub CMSPmanuell_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMSPmanuell.Click

        Dim Dezimal As Integer = 0
        Dim fehler As Boolean = False

        If Spalte Mod 2 = 0 Then


            Do
                fehler = False
                Try
                    Eintrag = InputBox(MDIRAMS.Bez(110), MDIRAMS.Bez(111))
                    If Eintrag = "" Then Exit Sub
                    Dezimal = Eintrag
                    Application.DoEvents()

                Catch ex As Exception
                    If Not IsNumeric(Dezimal) Or Dezimal < 400 Or Dezimal > 2000 Then
                        MsgBox(MDIRAMS.Bez(112))
                        fehler = True
                    End If

                End Try
                If Dezimal < 400 Or Dezimal > 2000 Then
                    If Not fehler Then
                        MsgBox(MDIRAMS.Bez(112))
                    End If
                End If
            Loop Until IsNumeric(Dezimal) And Dezimal > 399 And Dezimal < 2000

            TAB1.CurrentCell.Value = Dezimal
            ' As in CMaendern_Click, P keeps the Str form, so 700 is stored as " 700".
            P(Zeile, Spalte - 1) = Str(Dezimal)

        Else

            Panel11.Visible = True

        End If

    End Sub


    ''' <summary>
    ''' Copies the current reading for the clicked value column into the grid. Columns 2 to 16 take
    ''' TXTMWNR, TXTmwrr, TXTmwgr, TXTmwbr, TXTmwnk, TXTmwrk, TXTmwgk and TXTmwbk in that order, and
    ''' column 18 takes TXTmwexmA. Then cell and code are mirrored into P.
    ''' </summary>
    Private Sub CMuebernehmen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMuebernehmen.Click


        ' Only the even columns 2 to 18 have a case. Each writes the reading text, moves to the
        ' code column Spalte + 1, and sets "ina" there only when it is empty, keeping any code
        ' already chosen.
        Select Case Spalte

            Case 2

                ' Moving CurrentCell also moves the grid selection. The second move below is what
                ' the P(Zeile, Spalte) line at the end relies on.
                TAB1.CurrentCell = TAB1(Spalte, Zeile)

                TAB1.CurrentCell.Value = TXTMWNR.Text
                TAB1.CurrentCell = TAB1(Spalte + 1, Zeile)

                If TAB1.CurrentCell.Value = Nothing Then
                    TAB1.CurrentCell.Value = "ina"

                Else
                End If

            Case 4

                TAB1.CurrentCell = TAB1(Spalte, Zeile)

                TAB1.CurrentCell.Value = TXTmwrr.Text
                TAB1.CurrentCell = TAB1(Spalte + 1, Zeile)

                If TAB1.CurrentCell.Value = Nothing Then
                    TAB1.CurrentCell.Value = "ina"

                Else

                End If


            Case 6

                TAB1.CurrentCell = TAB1(Spalte, Zeile)

                TAB1.CurrentCell.Value = TXTmwgr.Text
                TAB1.CurrentCell = TAB1(Spalte + 1, Zeile)

                If TAB1.CurrentCell.Value = Nothing Then
                    TAB1.CurrentCell.Value = "ina"

                Else

                End If


            Case 8

                TAB1.CurrentCell = TAB1(Spalte, Zeile)

                TAB1.CurrentCell.Value = TXTmwbr.Text
                TAB1.CurrentCell = TAB1(Spalte + 1, Zeile)

                If TAB1.CurrentCell.Value = Nothing Then
                    TAB1.CurrentCell.Value = "ina"
                Else
                End If

            Case 10

                TAB1.CurrentCell = TAB1(Spalte, Zeile)

                TAB1.CurrentCell.Value = TXTmwnk.Text
                TAB1.CurrentCell = TAB1(Spalte + 1, Zeile)

                If TAB1.CurrentCell.Value = Nothing Then
                    TAB1.CurrentCell.Value = "ina"
                Else
                End If


            Case 12

                TAB1.CurrentCell = TAB1(Spalte, Zeile)

                TAB1.CurrentCell.Value = TXTmwrk.Text
                TAB1.CurrentCell = TAB1(Spalte + 1, Zeile)

                If TAB1.CurrentCell.Value = Nothing Then
                    TAB1.CurrentCell.Value = "ina"
                Else
                End If

            Case 14

                TAB1.CurrentCell = TAB1(Spalte, Zeile)

                TAB1.CurrentCell.Value = TXTmwgk.Text
                TAB1.CurrentCell = TAB1(Spalte + 1, Zeile)

                If TAB1.CurrentCell.Value = Nothing Then
                    TAB1.CurrentCell.Value = "ina"
                Else
                End If


            Case 16

                TAB1.CurrentCell = TAB1(Spalte, Zeile)

                TAB1.CurrentCell.Value = TXTmwbk.Text
                TAB1.CurrentCell = TAB1(Spalte + 1, Zeile)

                If TAB1.CurrentCell.Value = Nothing Then
                    TAB1.CurrentCell.Value = "ina"
                Else
                End If

            Case 18

                TAB1.CurrentCell = TAB1(Spalte, Zeile)

                TAB1.CurrentCell.Value = TXTmwexmA.Text
                TAB1.CurrentCell = TAB1(Spalte + 1, Zeile)

                If TAB1.CurrentCell.Value = Nothing Then
                    TAB1.CurrentCell.Value = "ina"
                Else
                End If

        End Select

        ' With the c - 1 offset the reading in column Spalte goes to P(Zeile, Spalte - 1). At this
        ' point CurrentCell is column Spalte + 1, so P(Zeile, Spalte) gets that column's code.
        P(Zeile, Spalte - 1) = TAB1(Spalte, Zeile).Value
        P(Zeile, Spalte) = TAB1.CurrentCell.Value

    End Sub

    ''' <summary>
    ''' Does what CMuebernehmen does for every value column 2 to 18 of the row.
    ''' </summary>
    Private Sub CMalleuebernehmen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMalleuebernehmen.Click
        ' Spalte itself is the loop counter, so each CMuebernehmen_Click call sees the column
        ' being filled. After the loop Spalte is 20, and Merker restores the clicked column for
        ' later menu actions.
        Dim Merker As Integer = Spalte
        For Spalte = 2 To 18 Step 2
            CMuebernehmen_Click(sender, e)
        Next
        Spalte = Merker
    End Sub

    ''' <summary>
    ''' Empties the cell and its P entry. A set value (even column) takes its code in Spalte + 1
    ''' along.
    ''' </summary>
    Private Sub CMloeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMloeschen.Click
        ' For Spalte 4 this clears cells 4 and 5 and P(Zeile, 3) and P(Zeile, 4). For odd Spalte
        ' only the cell itself and P(Zeile, Spalte - 1) are cleared.
        TAB1(Spalte, Zeile).Value = Nothing
        P(Zeile, Spalte - 1) = Nothing
        If Spalte Mod 2 = 0 Then
            TAB1(Spalte + 1, Zeile).Value = Nothing
            P(Zeile, Spalte) = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Empties the whole row except its number in column 0, its P entries and its product name.
    ''' </summary>
    Private Sub CMZeileloeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMZeileloeschen.Click
        ' i runs over grid columns 1 to 19, which clears P(Zeile, 0) through P(Zeile, 18), the
        ' name in column 1 included. The grid must have at least 20 columns.
        For i As Integer = 1 To 19
            TAB1(i, Zeile).Value = Nothing
            P(Zeile, i - 1) = Nothing
        Next
        Prod(Zeile) = Nothing
    End Sub

End Class

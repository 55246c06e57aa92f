' Acts as the MDI parent that hosts the RAMSBASIC and FRMAufz views, loads a language table, finds
' the serial port and saves or reloads a device profile as a 165-line .rms text file. At startup
' it creates the project folders, makes both views MDI children, applies the stored language
' through one of the four language handlers and then probes the ports. The shared array P carries
' a profile between the forms and the file: Mend_Click fills it from the forms and writes it, and
' Mladen_Click reads it back and then either fills the table or starts Timer1. Timer1's tick asks
' whether to run the write handlers of RAMSBASIC or the calibration forms. Bez holds the texts of
' the current language, and Sprache_eintragen copies them onto every form after each language
' switch.
Imports System.IO
Imports System.IO.Ports
Imports System.Text
Imports System.Diagnostics

Public Class MDIRAMS
    ''' <summary>
    ''' Set to True when Mladen_Click starts a load and on the calibration path, and reset to False
    ''' when the file dialog is cancelled.
    ''' </summary>
    Public GELADEN As Boolean = False
    ''' <summary>
    ''' Profile buffer with indexes 0 to 164, one entry per line of an .rms file. Mend_Click fills
    ''' it and writes it out in index order, and Mladen_Click reads the lines back in the same
    ''' order, so the index of each value is the file format.
    ''' </summary>
    Public P(164) As String
    ''' <summary>
    ''' Captured once when the form is constructed. The language files, RAMS-spra.txt, COM-nr.txt
    ''' and the manuals are all looked up relative to the working directory at that moment.
    ''' </summary>
    Public Instpfad As String = System.Environment.CurrentDirectory()
    ''' <summary>
    ''' Texts of the current language, indexes 0 to 296. Every caption, menu item and message box in
    ''' the program is taken from here by index.
    ''' </summary>
    Public Bez(296) As String
    ''' <summary>
    ''' Becomes True only when the port probe in COM_Pruefen gets the expected reply. When
    ''' COM-nr.txt is used instead, it stays False.
    ''' </summary>
    Public PortOK As Boolean = False
    ''' <summary>
    ''' Encoding for the .rms files written by Mend_Click. Mladen_Click reads them with a
    ''' StreamReader's default encoding detection.
    ''' </summary>
    Dim enc As System.Text.Encoding = System.Text.Encoding.UTF8
    ''' <summary>
    ''' Mladen_Click copies RAMSBASIC's current mode text here at the start of every load.
    ''' </summary>
    Public Betriebsart As String
    ''' <summary>
    ''' Mladen_Click copies RAMSBASIC's TXTkali text here at the start of every load.
    ''' </summary>
    Public KALI As String
    Public KALIalt As String
    ''' <summary>
    ''' Index into Bez of the text in RAMSBASIC.TXTmA, found before a language switch so the same
    ''' entry can be shown in the new language.
    ''' </summary>
    Public EintragTXTmA As Integer
    ''' <summary>
    ''' Index into Bez of the connection status text, or -1 when the status matched no entry during
    ''' the last language switch.
    ''' </summary>
    Public EintragTXTverbindungsstatus As Integer

    ''' <summary>
    ''' Builds the profile in P from the open forms and writes it as one line per entry. The P(10)
    ''' flag decides the layout: calibration mode stores the three calibration forms, and otherwise
    ''' the table and the mode text are stored. Unless the factory branch returns early, it then
    ''' closes the port, shows a message and ends the whole application with End.
    ''' </summary>
    Sub Mend_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Mend.Click
        'Erstellt eine RMS-datei für die Aufzeichnung
        Dim zahl As Integer = 0
        ' Entries 0 to 9 form the header and are written in every mode.
        P(0) = RAMSBASIC.TXTmessstelle.Text
        P(1) = RAMSBASIC.TXTseriennummer.Text
        P(2) = RAMSBASIC.TXTprozessor.Text
        P(3) = RAMSBASIC.TXTerstelltam.Text
        P(4) = RAMSBASIC.TXTerstelltvon.Text
        P(5) = RAMSBASIC.TXTgeaendertam.Text
        P(6) = RAMSBASIC.TXTgeaendertvon.Text
        P(7) = RAMSBASIC.TXTfeuchte.Text
        ' The date and time are stored as text through the implicit conversion from Date to
        ' String.
        P(8) = Now
        P(9) = FRMkom.Kommentar
        ' Stored as the text "True" or "False". Mladen_Click compares P(10) against exactly these
        ' strings.
        P(10) = RAMSBASIC.SPEZIAL
        If RAMSBASIC.SPEZIAL = True Then
            ' Each calibration form takes 21 entries: start, end, unit, parameter and ST0 to ST16.
            ' Form 1 uses 11 to 31, form 2 uses 32 to 52 and form 3 uses 53 to 73.
            P(11) = FRMkali1.TXTAnfang.Text
            P(12) = FRMkali1.TXTEnde.Text
            P(13) = FRMkali1.TXTunit.Text
            P(14) = FRMkali1.CBparameter.Text
            P(15) = FRMkali1.ST0.Text
            P(16) = FRMkali1.ST1.Text
            P(17) = FRMkali1.ST2.Text
            P(18) = FRMkali1.ST3.Text
            P(19) = FRMkali1.ST4.Text
            P(20) = FRMkali1.ST5.Text
            P(21) = FRMkali1.ST6.Text
            P(22) = FRMkali1.ST7.Text
            P(23) = FRMkali1.ST8.Text
            P(24) = FRMkali1.ST9.Text
            P(25) = FRMkali1.ST10.Text
            P(26) = FRMkali1.ST11.Text
            P(27) = FRMkali1.ST12.Text
            P(28) = FRMkali1.ST13.Text
            P(29) = FRMkali1.ST14.Text
            P(30) = FRMkali1.ST15.Text
            P(31) = FRMkali1.ST16.Text
            P(32) = FRMKALI2.TXTAnfang.Text
            P(33) = FRMKALI2.TXTEnde.Text
            P(34) = FRMKALI2.TXTunit.Text
            P(35) = FRMKALI2.CBparameter.Text
            P(36) = FRMKALI2.ST0.Text
            P(37) = FRMKALI2.ST1.Text
            P(38) = FRMKALI2.ST2.Text
            P(39) = FRMKALI2.ST3.Text
            P(40) = FRMKALI2.ST4.Text
            P(41) = FRMKALI2.ST5.Text
            P(42) = FRMKALI2.ST6.Text
            P(43) = FRMKALI2.ST7.Text
            P(44) = FRMKALI2.ST8.Text
            P(45) = FRMKALI2.ST9.Text
            P(46) = FRMKALI2.ST10.Text
            P(47) = FRMKALI2.ST11.Text
            P(48) = FRMKALI2.ST12.Text
            P(49) = FRMKALI2.ST13.Text
            P(50) = FRMKALI2.ST14.Text
            P(51) = FRMKALI2.ST15.Text
            P(52) = FRMKALI2.ST16.Text
            P(53) = FRMKALI3.TXTAnfang.Text
            P(54) = FRMKALI3.TXTEnde.Text
            P(55) = FRMKALI3.TXTunit.Text
            P(56) = FRMKALI3.CBparameter.Text
            P(57) = FRMKALI3.ST0.Text
            P(58) = FRMKALI3.ST1.Text
            P(59) = FRMKALI3.ST2.Text
            P(60) = FRMKALI3.ST3.Text
            P(61) = FRMKALI3.ST4.Text
            P(62) = FRMKALI3.ST5.Text
            P(63) = FRMKALI3.ST6.Text
            P(64) = FRMKALI3.ST7.Text
            P(65) = FRMKALI3.ST8.Text
            P(66) = FRMKALI3.ST9.Text
            P(67) = FRMKALI3.ST10.Text
            P(68) = FRMKALI3.ST11.Text
            P(69) = FRMKALI3.ST12.Text
            P(70) = FRMKALI3.ST13.Text
            P(71) = FRMKALI3.ST14.Text
            P(72) = FRMKALI3.ST15.Text
            P(73) = FRMKALI3.ST16.Text
            ' Entries 74 to 91 hold six Byte values from each calibration form in turn, and
            ' entries 92 to 94 hold one further value per form.
            P(74) = FRMkali1.Byte3
            P(75) = FRMkali1.Byte4
            P(76) = FRMkali1.Byte5
            P(77) = FRMkali1.Byte6
            P(78) = FRMkali1.Byte7
            P(79) = FRMkali1.Byte8
            P(80) = FRMKALI2.Byte9
            P(81) = FRMKALI2.Byte10
            P(82) = FRMKALI2.Byte11
            P(83) = FRMKALI2.Byte12
            P(84) = FRMKALI2.Byte13
            P(85) = FRMKALI2.Byte14
            P(86) = FRMKALI3.Byte15
            P(87) = FRMKALI3.Byte16
            P(88) = FRMKALI3.Byte17
            P(89) = FRMKALI3.Byte18
            P(90) = FRMKALI3.Byte19
            P(91) = FRMKALI3.Byte20
            P(92) = FRMkali1.Bytekali1
            P(93) = FRMKALI2.bytekali2
            P(94) = FRMKALI3.Bytekali3

            ' Entries 95 to 164 are blanked, so a calibration profile leaves 163 and 164 empty. On
            ' reload, its mode text therefore matches neither of the two table modes.
            zahl = 95
            Do
                P(zahl) = ""
                zahl = zahl + 1
            Loop Until zahl > 164
        Else
            ' Only in the mode named by Bez(62) is the table stored. In any other mode, entries 11
            ' to 162 keep whatever P held before, for example values from a previously loaded
            ' file.
            If RAMSBASIC.TXTbetriebsart.Text = Bez(62) Then
                Dim imp As Integer = 0
                Do
                    Dim imp2 As Integer = 1
                    Do
                        ' Each cell is made current before its Value is read, so the grid's
                        ' selection ends on row 7, column 19. Column 0 is not stored.
                        RAMSBASIC.TAB1.CurrentCell = RAMSBASIC.TAB1(imp2, imp)
                        ' Eight rows of 19 columns map onto entries 11 to 162. For example, row 2,
                        ' column 5 goes to 2 * 19 + 5 + 10 = 53, and row 7, column 19 goes to 162.
                        P((imp * 19) + imp2 + 10) = RAMSBASIC.TAB1.CurrentCell.Value
                        imp2 = imp2 + 1
                    Loop Until imp2 > 19
                    imp = imp + 1
                Loop Until imp > 7
            End If
            ' The mode text in P(164) is what Mladen_Click later compares against Bez(62) and
            ' Bez(63) to decide whether the file fits the current mode.
            P(163) = RAMSBASIC.TXTmA.Text
            P(164) = RAMSBASIC.TXTbetriebsart.Text
        End If

        ' The file is named after the serial number in the project folder, and passing False
        ' overwrites any existing file. NEU is cleared, so the flag covers one save.
        If RAMSBASIC.NEU = True Then
            Dim objWriterAUF As New System.IO.StreamWriter("c:\RAMS_Projekte\" & RAMSBASIC.TXTseriennummer.Text & ".rms", False, enc)
            For zahl = 0 To 164
                objWriterAUF.WriteLine(P(zahl))
            Next
            objWriterAUF.Flush()
            objWriterAUF.Close()
            RAMSBASIC.NEU = False
        End If
        ' A factory save writes the same content to the Factory subfolder. It returns at once, so
        ' the port stays open, no message is shown and the application keeps running.
        If RAMSBASIC.NEUfactory = True Then
            Dim objWriterAUF As New System.IO.StreamWriter("c:\RAMS_Projekte\Factory\" & RAMSBASIC.TXTseriennummer.Text & ".rms", False, enc)
            For zahl = 0 To 164
                objWriterAUF.WriteLine(P(zahl))
            Next
            objWriterAUF.Flush()
            objWriterAUF.Close()
            RAMSBASIC.NEUfactory = False
            Exit Sub
        Else
            ' An ordinary save overwrites the serial-number file in the project folder.
            Dim objWriterAUF As New System.IO.StreamWriter("c:\RAMS_Projekte\" & RAMSBASIC.TXTseriennummer.Text & ".rms", False, enc)
            For zahl = 0 To 164
                objWriterAUF.WriteLine(P(zahl))
            Next
            objWriterAUF.Flush()
            objWriterAUF.Close()
        End If

        ' The serial port is closed before the final message, because the process ends right after
        ' it.
        RAMSBASIC.Com1.Close()

        ' After the user confirms the message, End stops the whole application. This applies both
        ' from the menu and from the closing event.
        MessageBox.Show(Bez(289) & vbNewLine & Bez(290) & vbNewLine & Bez(291) & vbNewLine & Bez(292), Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End
    End Sub
    ''' <summary>
    ''' Except on the factory branch, Mend_Click ends with End, so closing the window stops the
    ''' process from inside this event.
    ''' </summary>
    Private Sub MDIRAMS_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' On close the profile is saved just as it is from the menu. The sender is not used. This
        ' runs while the views are still open: Mono disposes the MDI children before FormClosed.
        Mend_Click(2, Nothing)
    End Sub
    ''' <summary>
    ''' The order of steps matters. The folders must exist before any save, and the language must be
    ''' loaded before COM_Pruefen, because its message boxes take their texts from Bez.
    ''' </summary>
    Private Sub MDIRAMS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both project folders are created when missing, since Mend_Click writes to them without
        ' checking.
        If System.IO.Directory.Exists("c:\RAMS_Projekte") Then
        Else
            System.IO.Directory.CreateDirectory("c:\RAMS_Projekte")
        End If
        If System.IO.Directory.Exists("c:\RAMS_Projekte\Factory") Then
        Else
            System.IO.Directory.CreateDirectory("c:\RAMS_Projekte\Factory")
        End If

        ' Both views become MDI children and are sized to the parent's current size.
        RAMSBASIC.MdiParent = Me
        RAMSBASIC.Width = Width
        RAMSBASIC.Height = Height

        FRMAufz.MdiParent = Me
        FRMAufz.Width = Width
        FRMAufz.Height = Height

        ' The first line of RAMS-spra.txt selects the language handler. If the file is missing,
        ' StreamReader throws; if the code is unknown, no handler runs and Bez stays unfilled.
        Dim SPRAloc As String = Instpfad & "\RAMS-spra.txt"
        Dim SprachT As StreamReader
        SprachT = New StreamReader(SPRAloc)
        Dim spran As String = SprachT.ReadLine()
        SprachT.Close()
        Select Case spran
            Case "de"
                ' The handlers are called directly with a dummy sender. Each one also rewrites
                ' RAMS-spra.txt with its own code.
                Mde_Click(2, Nothing)
            Case "en"
                Men_Click(2, Nothing)
            Case "fr"
                Mfr_Click(2, Nothing)
            Case "ne"
                Mne_Click(2, Nothing)
        End Select

        ' COM_Pruefen either shows RAMSBASIC, shows FRMAufz in viewing mode instead, or ends the
        ' application.
        COM_Pruefen()
    End Sub
    ''' <summary>
    ''' Loads an .rms file into P and then branches on three things: the file's calibration flag
    ''' P(10), RAMSBASIC's TXTkali text, and the processor and mode texts. Matching combinations
    ''' fill the table or load the calibration forms and start Timer1 for the write questions.
    ''' Mismatches show an error message and stop.
    ''' </summary>
    Private Sub Mladen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mladen.Click
        'laden einer RAMS-Datei
        Betriebsart = RAMSBASIC.TXTbetriebsart.Text
        KALI = RAMSBASIC.TXTkali.Text
        Dim dlgErg As System.Windows.Forms.DialogResult
        Dim zahl As Integer = 0
        Dim zahl2 As Integer = 0
        ' Expected path of the current device's file. The comparison with the chosen file below is
        ' an exact, case-sensitive string match.
        Dim loc0 As String = "C:\RAMS_Projekte\" & RAMSBASIC.TXTseriennummer.Text & ".rms"
        Dim loc1 As String = ""

        ' When the recording view is shown in viewing mode, this menu item hides it and opens the
        ' stored view through RAMSBASIC instead of loading a file.
        If FRMAufz.Anzeigen = True Then
            FRMAufz.Hide()
            RAMSBASIC.CBansehen_Click(2, Nothing)
        Else
            ' GELADEN is set before the dialog opens and is reset only if the user cancels.
            GELADEN = True
            OpenFileDialog.Filter = Bez(239)
            OpenFileDialog.FileName = RAMSBASIC.TXTseriennummer.Text & ".rms"
            Dim inputfile As System.IO.StreamReader
' Target of the GoTo below. Declining the warning about a foreign file reopens the dialog instead
' of returning.
Hier:
            dlgErg = OpenFileDialog.ShowDialog()
            loc1 = OpenFileDialog.FileName

            If dlgErg = Windows.Forms.DialogResult.Cancel Then
                GELADEN = False
                Exit Sub
            End If

            ' A file whose path differs from the current serial number's file needs confirmation
            ' before it is read.
            If loc0 <> loc1 Then

                dlgErg = MessageBox.Show(Bez(240) & vbNewLine & Bez(241), Bez(22), MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)

                If dlgErg = Windows.Forms.DialogResult.Yes Then
                    inputfile = New StreamReader(loc1)
                Else : GoTo Hier
                End If
            Else
                inputfile = New StreamReader(loc1)
            End If

            ' Exactly 165 lines are read in file order. ReadLine returns Nothing past the end, so
            ' a shorter file leaves the remaining entries as Nothing.
            For zahl = 0 To 164
                P(zahl) = inputfile.ReadLine()
            Next
            inputfile.Close()
            'KALI-updater-teil
            If P(10) = "True" And (RAMSBASIC.TXTkali.Text = "KALI" Or RAMSBASIC.TXTkali.Text = "COMBINE") Then
                GELADEN = True
                RAMSBASIC.KALI_Load()
                Timer1.Enabled = True
                Exit Sub
            ElseIf P(10) = "False" And (RAMSBASIC.TXTkali.Text = "KALI" Or RAMSBASIC.TXTkali.Text = "COMBINE") Then
                dlgErg = MessageBox.Show(Bez(285), Bez(22), MessageBoxButtons.OKCancel, MessageBoxIcon.Error)
                Exit Sub
            ElseIf P(10) = "True" And RAMSBASIC.TXTkali.Text = "BASIC" Then
                If RAMSBASIC.TXTprozessor.Text = "00.41" Then
                    dlgErg = MessageBox.Show(Bez(283), Bez(22), MessageBoxButtons.OKCancel, MessageBoxIcon.Error)
                    Exit Sub
                ElseIf RAMSBASIC.TXTprozessor.Text = "00.47" Then
                    dlgErg = MessageBox.Show(Bez(284), Bez(22), MessageBoxButtons.OKCancel, MessageBoxIcon.Error)
                    Exit Sub
                End If
            Else
                ' A profile taken from one of the three listed processors is refused when the
                ' connected processor text is 00.00.
                If (P(2) = "00.41" Or P(2) = "00.47" Or P(2) = "12.41") And RAMSBASIC.TXTprozessor.Text = "00.00" Then
                    dlgErg = MessageBox.Show(Bez(288), Bez(22), MessageBoxButtons.OKCancel, MessageBoxIcon.Error)
                    Exit Sub
                ElseIf P(164) = Bez(62) And RAMSBASIC.TXTbetriebsart.Text = Bez(63) Then
                    dlgErg = MessageBox.Show(Bez(286), Bez(22), MessageBoxButtons.OKCancel, MessageBoxIcon.Error)
                    Exit Sub
                ElseIf P(164) = Bez(63) And RAMSBASIC.TXTbetriebsart.Text = Bez(62) Then
                    dlgErg = MessageBox.Show(Bez(287), Bez(22), MessageBoxButtons.OKCancel, MessageBoxIcon.Error)
                    Exit Sub
                ElseIf P(164) = Bez(62) And RAMSBASIC.TXTbetriebsart.Text = Bez(62) Then
                    zahl = 0
                    Do
                        zahl2 = 1
                        Do
                            RAMSBASIC.TAB1.CurrentCell = RAMSBASIC.TAB1(zahl2, zahl)
                            RAMSBASIC.TAB1.CurrentCell.Value = P((zahl * 19) + zahl2 + 10)
                            zahl2 = zahl2 + 1
                        Loop Until zahl2 > 19
                        zahl = zahl + 1
                    Loop Until zahl > 7
                    ' The form is redrawn before Timer1 starts, so the filled table is visible
                    ' when the question appears.
                    Refresh()
                    Timer1.Enabled = True
                    Exit Sub
                ElseIf P(164) = Bez(63) And RAMSBASIC.TXTbetriebsart.Text = Bez(63) Then
                    Exit Sub
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Shows the comment form. Mend_Click stores its Kommentar value in P(9).
    ''' </summary>
    Private Sub Mkommentar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mkommentar.Click

        FRMkom.Show()
    End Sub

    ''' <summary>
    ''' Runs once per load, because it disables itself first. Mladen_Click enables it just before
    ''' returning, so the questions appear after the load handler has finished.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim answer As Integer
        Timer1.Enabled = False
        answer = 0

        ' In table mode, a Yes answer (MsgBox result 6) runs RAMSBASIC's product-data write and
        ' skips the calibration question. A No answer goes on to the calibration test below.
        If RAMSBASIC.TXTbetriebsart.Text = Bez(62) Then
            answer = MsgBox(Bez(82) & vbNewLine & Bez(83), MsgBoxStyle.YesNo _
                      + MsgBoxStyle.Question)
            If answer = 6 Then
                RAMSBASIC.CBProduktdatenschreiben_Click(2, Nothing)
                Exit Sub
            End If
        End If
        ' A string compares greater than Nothing whenever it is not empty. So each pair of tests
        ' is true when the start field of that calibration (P(11), P(32) or P(53)) holds any text.
        ' P(10) says whether the file holds calibration data at all (in a table file they are cells).
        If P(10) = "True" And (P(11) > "0" Or P(11) > Nothing Or P(32) > "0" Or P(32) > Nothing Or P(53) > "0" Or P(53) > Nothing) Then
            ' One question covers all three calibration forms. After a Yes, only the forms whose
            ' start entry holds text have their write handler run, in the order 1, 2, 3.
            answer = MsgBox(Bez(84) & vbNewLine & Bez(83), MsgBoxStyle.YesNo _
                      + MsgBoxStyle.Question)
            If (P(11) > "0" Or P(11) > Nothing) AndAlso answer = 6 Then
                FRMkali1.CBschreiben_Click(2, Nothing)
            End If
            If (P(32) > "0" Or P(32) > Nothing) AndAlso answer = 6 Then
                FRMKALI2.CBschreiben_Click(2, Nothing)
            End If
            If (P(53) > "0" Or P(53) > Nothing) AndAlso answer = 6 Then
                FRMKALI3.CBschreiben_Click(2, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies Bez texts onto the menus and onto every control of the other forms. It must run after
    ''' Bez has been reloaded, and it restores the two RAMSBASIC status boxes from the indexes saved
    ''' by the language handlers.
    ''' </summary>
    Private Sub Sprache_eintragen()
        MDatei.Text = Bez(208)
        Mladen.Text = Bez(210)
        Mkommentar.Text = Bez(212)
        MSprache.Text = Bez(213)
        Mde.Text = Bez(214)
        Men.Text = Bez(215)
        Mfr.Text = Bez(216)
        Mne.Text = Bez(217)
        Mend.Text = Bez(219)
        Menuinfo.Text = Bez(220)
        Mversion.Text = Bez(221)
        Mba.Text = Bez(222)

        RAMSBASIC.CMaendern.Text = Bez(171)
        RAMSBASIC.CMalleuebernehmen.Text = Bez(175)
        RAMSBASIC.CMloeschen.Text = Bez(172)
        RAMSBASIC.CMneuesProdukt.Text = Bez(170)
        RAMSBASIC.CMschaltverhalten.Text = Bez(177)
        RAMSBASIC.CMSPmanuell.Text = Bez(176)
        RAMSBASIC.CMuebernehmen.Text = Bez(174)
        RAMSBASIC.CMZeileloeschen.Text = Bez(173)

        ' The recording grid's columns are addressed by name, so renaming a column in the designer
        ' breaks this lookup.
        FRMAufz.TAB.Columns.Item("Uhrzeit").HeaderText = Bez(1)
        FRMAufz.TAB.Columns.Item("Temp").HeaderText = Bez(2)
        FRMAufz.TAB.Columns.Item("Feuchte").HeaderText = Bez(3)
        FRMAufz.TAB.Columns.Item("NR").HeaderText = Bez(4)
        FRMAufz.TAB.Columns.Item("RR").HeaderText = Bez(5)
        FRMAufz.TAB.Columns.Item("GR").HeaderText = Bez(6)
        FRMAufz.TAB.Columns.Item("BR").HeaderText = Bez(7)
        FRMAufz.TAB.Columns.Item("NK").HeaderText = Bez(8)
        FRMAufz.TAB.Columns.Item("RK").HeaderText = Bez(9)
        FRMAufz.TAB.Columns.Item("GK").HeaderText = Bez(10)
        FRMAufz.TAB.Columns.Item("BK").HeaderText = Bez(11)
        FRMAufz.TAB.Columns.Item("mA").HeaderText = Bez(12)
        FRMAufz.TAB.Columns.Item("Produkt").HeaderText = Bez(13)
        FRMAufz.TAB.Columns.Item("BW1").HeaderText = Bez(14)
        FRMAufz.TAB.Columns.Item("B2").HeaderText = Bez(15)
        FRMAufz.TAB.Columns.Item("B3").HeaderText = Bez(16)
        FRMAufz.CBRAMS.Text = Bez(17)
        FRMAufz.Text = Bez(18)

        FRMKALIkor1.TextBox1.Text = Bez(43)
        FRMKALIkor1.TextBox2.Text = Bez(44)
        FRMKALIkor1.TextBox3.Text = Bez(45)
        FRMKALIkor1.LBLganz.Text = Bez(34)
        FRMKALIkor1.LBLpartiell.Text = Bez(33)
        FRMKALIkor1.LBLparallel.Text = Bez(32)
        FRMKALIkor1.LBLAnfang.Text = Bez(39)
        FRMKALIkor1.LBLende.Text = Bez(40)
        FRMKALIkor1.LBLunit.Text = Bez(38)
        FRMKALIkor1.LBLparameter.Text = Bez(37)
        FRMKALIkor1.LBLlabor.Text = Bez(36)
        FRMKALIkor1.LBLRAMS.Text = Bez(35)
        FRMKALIkor1.Text = Bez(42)
        FRMKALIkor1.CBganz.Text = Bez(34)
        FRMKALIkor1.CBpartiell.Text = Bez(33)
        FRMKALIkor1.CBparallel.Text = Bez(32)
        FRMKALIkor1.Button1.Text = Bez(31)
        FRMKALIkor1.CBback.Text = Bez(41)

        FRMKALIkor2.TextBox1.Text = Bez(43)
        FRMKALIkor2.TextBox2.Text = Bez(44)
        FRMKALIkor2.TextBox3.Text = Bez(45)
        FRMKALIkor2.LBLganz.Text = Bez(34)
        FRMKALIkor2.LBLpartiell.Text = Bez(33)
        FRMKALIkor2.LBLparallel.Text = Bez(32)
        FRMKALIkor2.LBLAnfang.Text = Bez(39)
        FRMKALIkor2.LBLende.Text = Bez(40)
        FRMKALIkor2.LBLunit.Text = Bez(38)
        FRMKALIkor2.LBLparameter.Text = Bez(37)
        FRMKALIkor2.LBLlabor.Text = Bez(36)
        FRMKALIkor2.LBLRAMS.Text = Bez(35)
        FRMKALIkor2.Text = Bez(193)
        FRMKALIkor2.CBganz.Text = Bez(34)
        FRMKALIkor2.CBpartiell.Text = Bez(33)
        FRMKALIkor2.CBparallel.Text = Bez(32)
        FRMKALIkor2.Button1.Text = Bez(31)
        FRMKALIkor2.CBback.Text = Bez(41)

        FRMKALIkor3.TextBox1.Text = Bez(43)
        FRMKALIkor3.TextBox2.Text = Bez(44)
        FRMKALIkor3.TextBox3.Text = Bez(45)
        FRMKALIkor3.LBLganz.Text = Bez(34)
        FRMKALIkor3.LBLpartiell.Text = Bez(33)
        FRMKALIkor3.LBLparallel.Text = Bez(32)
        FRMKALIkor3.LBLAnfang.Text = Bez(39)
        FRMKALIkor3.LBLende.Text = Bez(40)
        FRMKALIkor3.LBLunit.Text = Bez(38)
        FRMKALIkor3.LBLparameter.Text = Bez(37)
        FRMKALIkor3.LBLlabor.Text = Bez(36)
        FRMKALIkor3.LBLRAMS.Text = Bez(35)
        FRMKALIkor3.Text = Bez(194)
        FRMKALIkor3.CBganz.Text = Bez(34)
        FRMKALIkor3.CBpartiell.Text = Bez(33)
        FRMKALIkor3.CBparallel.Text = Bez(32)
        FRMKALIkor3.Button1.Text = Bez(31)
        FRMKALIkor3.CBback.Text = Bez(41)

        FRMkom.CBok.Text = Bez(244)
        FRMkom.Text = Bez(212)

        FRMkali1.Text = Bez(61)
        FRMkali1.LBLbw.Text = Bez(58)

        FRMkali1.LBLAnfang.Text = Bez(39)
        FRMkali1.LBLende.Text = Bez(40)
        FRMkali1.LBLunit.Text = Bez(38)
        FRMkali1.LBLparameter.Text = Bez(37)
        FRMkali1.LBLkurve.Text = Bez(197)
        FRMkali1.LBLnachbehandlung.Text = Bez(57)
        FRMkali1.LBGrenzwert.Text = Bez(198)
        FRMkali1.LBLvonparameter.Text = Bez(199)
        FRMkali1.LBLfestwert.Text = Bez(200)
        FRMkali1.LBLbei.Text = Bez(202)
        FRMkali1.RBnachja.Text = Bez(55)
        FRMkali1.RBnachnein.Text = Bez(56)
        FRMkali1.RBFestwert.Text = Bez(200)
        FRMkali1.RBparameter.Text = Bez(37)
        FRMkali1.RBueberschreiten.Text = Bez(203)
        FRMkali1.RBunterschreiten.Text = Bez(204)
        FRMkali1.LBLdesgrenzwertes.Text = Bez(205)
        FRMkali1.CBok.Text = Bez(30)
        FRMkali1.CBschreiben.Text = Bez(139)
        FRMkali1.CBback.Text = Bez(41)

        ' These lists are cleared before filling so that repeated language switches do not
        ' add the entries again.
        FRMkali1.CBparameter.Items.Clear()
        FRMkali1.CBvonparameter.Items.Clear()
        FRMkali1.CBuebernahmeparameter.Items.Clear()
        FRMkali1.CBlinpara.Items.Clear()

        ' The lists of the three calibration forms differ in one entry. Form 1's take-over, linear
        ' and parameter lists leave out Bez(14), form 2's leave out Bez(15), and form 3's leave
        ' out Bez(16). The vonparameter lists of all three contain Bez(14), Bez(15) and Bez(16).
        FRMkali1.CBuebernahmeparameter.Items.AddRange(New Object() {Bez(4), Bez(5), Bez(6), Bez(7), Bez(8), Bez(9), Bez(10), Bez(11), Bez(12), Bez(146), Bez(3), Bez(15), Bez(16)})
        FRMkali1.CBlinpara.Items.AddRange(New Object() {Bez(4), Bez(5), Bez(6), Bez(7), Bez(8), Bez(9), Bez(10), Bez(11), Bez(12), Bez(146), Bez(3), Bez(15), Bez(16)})
        ' Only the parameter lists start with Bez(49), so their item indexes are shifted by one
        ' compared with the other lists.
        FRMkali1.CBparameter.Items.AddRange(New Object() {Bez(49), Bez(4), Bez(5), Bez(6), Bez(7), Bez(8), Bez(9), Bez(10), Bez(11), Bez(12), Bez(146), Bez(3), Bez(15), Bez(16)})
        FRMkali1.CBvonparameter.Items.AddRange(New Object() {Bez(4), Bez(5), Bez(6), Bez(7), Bez(8), Bez(9), Bez(10), Bez(11), Bez(12), Bez(146), Bez(3), Bez(14), Bez(15), Bez(16)})

        FRMkali1.LBLwie.Text = Bez(269)
        FRMkali1.RBgk.Text = Bez(198)
        FRMkali1.RBlin.Text = Bez(270)
        FRMkali1.LBLlinpara.Text = Bez(37)
        FRMkali1.LBLkorr.Text = Bez(271)
        FRMkali1.RBadd.Text = Bez(272)
        FRMkali1.RBsub.Text = Bez(273)
        FRMkali1.LBLminus.Text = Bez(274)
        FRMkali1.LBLfaktor.Text = Bez(275)
        FRMkali1.LBLuebernahme.Text = Bez(201)

        FRMKALI2.Text = Bez(195)
        FRMKALI2.LBLbw.Text = Bez(59)

        FRMKALI2.LBLAnfang.Text = Bez(39)
        FRMKALI2.LBLende.Text = Bez(40)
        FRMKALI2.LBLunit.Text = Bez(38)
        FRMKALI2.LBLparameter.Text = Bez(37)
        FRMKALI2.LBLkurve.Text = Bez(197)
        FRMKALI2.LBLnachbehandlung.Text = Bez(57)
        FRMKALI2.LBGrenzwert.Text = Bez(198)
        FRMKALI2.LBLvonparameter.Text = Bez(199)
        FRMKALI2.LBLfestwert.Text = Bez(200)
        FRMKALI2.LBLbei.Text = Bez(202)
        FRMKALI2.RBnachja.Text = Bez(55)
        FRMKALI2.RBnachnein.Text = Bez(56)
        FRMKALI2.RBFestwert.Text = Bez(200)
        FRMKALI2.RBparameter.Text = Bez(37)
        FRMKALI2.RBueberschreiten.Text = Bez(203)
        FRMKALI2.RBunterschreiten.Text = Bez(204)
        FRMKALI2.LBLdesgrenzwertes.Text = Bez(205)
        FRMKALI2.CBok.Text = Bez(30)
        FRMKALI2.CBschreiben.Text = Bez(139)
        FRMKALI2.CBback.Text = Bez(41)

        FRMKALI2.CBparameter.Items.Clear()
        FRMKALI2.CBvonparameter.Items.Clear()
        FRMKALI2.CBuebernahmeparameter.Items.Clear()
        FRMKALI2.CBlinpara.Items.Clear()

        FRMKALI2.CBuebernahmeparameter.Items.AddRange(New Object() {Bez(4), Bez(5), Bez(6), Bez(7), Bez(8), Bez(9), Bez(10), Bez(11), Bez(12), Bez(146), Bez(3), Bez(14), Bez(16)})
        FRMKALI2.CBlinpara.Items.AddRange(New Object() {Bez(4), Bez(5), Bez(6), Bez(7), Bez(8), Bez(9), Bez(10), Bez(11), Bez(12), Bez(146), Bez(3), Bez(14), Bez(16)})
        FRMKALI2.CBparameter.Items.AddRange(New Object() {Bez(49), Bez(4), Bez(5), Bez(6), Bez(7), Bez(8), Bez(9), Bez(10), Bez(11), Bez(12), Bez(146), Bez(3), Bez(14), Bez(16)})
        FRMKALI2.CBvonparameter.Items.AddRange(New Object() {Bez(4), Bez(5), Bez(6), Bez(7), Bez(8), Bez(9), Bez(10), Bez(11), Bez(12), Bez(146), Bez(3), Bez(14), Bez(15), Bez(16)})

        FRMKALI2.LBLwie.Text = Bez(269)
        FRMKALI2.RBgk.Text = Bez(198)
        FRMKALI2.RBlin.Text = Bez(270)
        FRMKALI2.LBLlinpara.Text = Bez(37)
        FRMKALI2.LBLkorr.Text = Bez(271)
        FRMKALI2.RBadd.Text = Bez(272)
        FRMKALI2.RBsub.Text = Bez(273)
        FRMKALI2.LBLminus.Text = Bez(274)
        FRMKALI2.LBLfaktor.Text = Bez(275)
        FRMKALI2.LBLuebernahme.Text = Bez(201)

        FRMKALI3.Text = Bez(196)
        FRMKALI3.LBLbw.Text = Bez(60)

        FRMKALI3.LBLAnfang.Text = Bez(39)
        FRMKALI3.LBLende.Text = Bez(40)
        FRMKALI3.LBLunit.Text = Bez(38)
        FRMKALI3.LBLparameter.Text = Bez(37)
        FRMKALI3.LBLkurve.Text = Bez(197)
        FRMKALI3.LBLnachbehandlung.Text = Bez(57)
        FRMKALI3.LBGrenzwert.Text = Bez(198)
        FRMKALI3.LBLvonparameter.Text = Bez(199)
        FRMKALI3.LBLfestwert.Text = Bez(200)
        FRMKALI3.LBLbei.Text = Bez(202)
        FRMKALI3.RBnachja.Text = Bez(55)
        FRMKALI3.RBnachnein.Text = Bez(56)
        FRMKALI3.RBFestwert.Text = Bez(200)
        FRMKALI3.RBparameter.Text = Bez(37)
        FRMKALI3.RBueberschreiten.Text = Bez(203)
        FRMKALI3.RBunterschreiten.Text = Bez(204)
        FRMKALI3.LBLdesgrenzwertes.Text = Bez(205)
        FRMKALI3.CBok.Text = Bez(30)
        FRMKALI3.CBschreiben.Text = Bez(139)
        FRMKALI3.CBback.Text = Bez(41)

        FRMKALI3.CBparameter.Items.Clear()
        FRMKALI3.CBvonparameter.Items.Clear()
        FRMKALI3.CBuebernahmeparameter.Items.Clear()
        FRMKALI3.CBlinpara.Items.Clear()

        FRMKALI3.CBuebernahmeparameter.Items.AddRange(New Object() {Bez(4), Bez(5), Bez(6), Bez(7), Bez(8), Bez(9), Bez(10), Bez(11), Bez(12), Bez(146), Bez(3), Bez(14), Bez(15)})
        FRMKALI3.CBlinpara.Items.AddRange(New Object() {Bez(4), Bez(5), Bez(6), Bez(7), Bez(8), Bez(9), Bez(10), Bez(11), Bez(12), Bez(146), Bez(3), Bez(14), Bez(15)})
        FRMKALI3.CBparameter.Items.AddRange(New Object() {Bez(49), Bez(4), Bez(5), Bez(6), Bez(7), Bez(8), Bez(9), Bez(10), Bez(11), Bez(12), Bez(146), Bez(3), Bez(14), Bez(15)})
        FRMKALI3.CBvonparameter.Items.AddRange(New Object() {Bez(4), Bez(5), Bez(6), Bez(7), Bez(8), Bez(9), Bez(10), Bez(11), Bez(12), Bez(146), Bez(3), Bez(14), Bez(15), Bez(16)})

        FRMKALI3.LBLwie.Text = Bez(269)
        FRMKALI3.RBgk.Text = Bez(198)
        FRMKALI3.RBlin.Text = Bez(270)
        FRMKALI3.LBLlinpara.Text = Bez(37)
        FRMKALI3.LBLkorr.Text = Bez(271)
        FRMKALI3.RBadd.Text = Bez(272)
        FRMKALI3.RBsub.Text = Bez(273)
        FRMKALI3.LBLminus.Text = Bez(274)
        FRMKALI3.LBLfaktor.Text = Bez(275)
        FRMKALI3.LBLuebernahme.Text = Bez(201)

        RAMSBASIC.LBLbetriebsart.Text = Bez(152)
        RAMSBASIC.LBLfeuchte.Text = Bez(3)
        RAMSBASIC.LBLfeuchtealarm.Text = Bez(150)
        RAMSBASIC.LBLTemperatur.Text = Bez(146)
        RAMSBASIC.LBLFremdlicht.Text = Bez(145)

        RAMSBASIC.LBLletzt.Text = Bez(147)
        RAMSBASIC.LBLmessstelle.Text = Bez(157)

        RAMSBASIC.LBLanfang.Text = Bez(39)
        RAMSBASIC.LBLende.Text = Bez(40)
        RAMSBASIC.LBLber1.Text = Bez(58)
        RAMSBASIC.LBLber2.Text = Bez(59)
        RAMSBASIC.LBLber3.Text = Bez(60)
        RAMSBASIC.Label19.Text = Bez(135)
        RAMSBASIC.Label21.Text = Bez(13)
        RAMSBASIC.LBLNR.Text = Bez(4)
        RAMSBASIC.LBLRR.Text = Bez(5)
        RAMSBASIC.LBLGR.Text = Bez(6)
        RAMSBASIC.LBLBR.Text = Bez(7)
        RAMSBASIC.LBLNK.Text = Bez(8)
        RAMSBASIC.LBLRK.Text = Bez(9)
        RAMSBASIC.LBLGK.Text = Bez(10)
        RAMSBASIC.LBLBK.Text = Bez(11)
        RAMSBASIC.LBLexmA.Text = Bez(12)
        RAMSBASIC.LBLRAMSunits.Text = Bez(168)
        RAMSBASIC.LBLeinheit.Text = Bez(38)
        RAMSBASIC.LBLerstelltam.Text = Bez(155)
        RAMSBASIC.LBLerstelltvon.Text = Bez(156)
        RAMSBASIC.LBLgeaendertam.Text = Bez(153)
        RAMSBASIC.LBLgeaendertvon.Text = Bez(154)
        RAMSBASIC.LBLident.Text = Bez(164)
        RAMSBASIC.LBLverbindungsstatus.Text = Bez(165)
        RAMSBASIC.LBLsoftware.Text = Bez(159)
        RAMSBASIC.LBLprozessor.Text = Bez(158)
        RAMSBASIC.LBLmw.Text = Bez(167)
        RAMSBASIC.LBLparam.Text = Bez(37)
        RAMSBASIC.LBLseriennummer.Text = Bez(160)

        RAMSBASIC.CBkorr1.Text = Bez(166)
        RAMSBASIC.CBkorr2.Text = Bez(166)
        RAMSBASIC.CBkorr3.Text = Bez(166)


        RAMSBASIC.CBzykl.Text = Bez(87)
        RAMSBASIC.CBSystemdaten.Text = Bez(142)
        RAMSBASIC.CBProduktdatenschreiben.Text = Bez(139)
        RAMSBASIC.CBproduktdatenlesen.Text = Bez(138)
        RAMSBASIC.CBnull.Text = Bez(141)
        RAMSBASIC.CBmA.Text = Bez(140)
        RAMSBASIC.CBlesen.Text = Bez(144)
        RAMSBASIC.CBkali3.Text = Bez(163)
        RAMSBASIC.CBkali2.Text = Bez(162)
        RAMSBASIC.CBkali1.Text = Bez(161)
        RAMSBASIC.CBkali.Text = Bez(151)
        RAMSBASIC.LBLKALI.Text = Bez(296)

        RAMSBASIC.CBfeuchtealarmzur.Text = Bez(148)
        RAMSBASIC.CBfeuchtealarmaktivieren.Text = Bez(149)
        RAMSBASIC.CBbetriebsart.Text = Bez(151)
        RAMSBASIC.CBansehen.Text = Bez(143)
        RAMSBASIC.CBaufzeichnen.Text = Bez(128)


        Me.Text = Bez(206)

        'Sensor-Schaltpunkte

        RAMSBASIC.T1.Text = Bez(136)
        RAMSBASIC.T2.Text = Bez(136)
        RAMSBASIC.T3.Text = Bez(136)
        RAMSBASIC.T4.Text = Bez(136)
        RAMSBASIC.T5.Text = Bez(136)
        RAMSBASIC.T6.Text = Bez(136)
        RAMSBASIC.T7.Text = Bez(136)
        RAMSBASIC.T8.Text = Bez(136)
        RAMSBASIC.T9.Text = Bez(136)

        RAMSBASIC.SP1.Text = Bez(137)
        RAMSBASIC.SP2.Text = Bez(137)
        RAMSBASIC.SP3.Text = Bez(137)
        RAMSBASIC.SP4.Text = Bez(137)
        RAMSBASIC.SP5.Text = Bez(137)
        RAMSBASIC.SP6.Text = Bez(137)
        RAMSBASIC.SP7.Text = Bez(137)
        RAMSBASIC.SP8.Text = Bez(137)
        RAMSBASIC.SP9.Text = Bez(137)

        ' Both lists are cleared first for the same reason as the calibration lists above. The
        ' order of the items fixes the index that each selection gets.
        RAMSBASIC.LSTmA.Items.Clear()
        RAMSBASIC.LSTbedingung.Items.Clear()
        RAMSBASIC.LSTmA.Items.AddRange(New Object() {Bez(49), Bez(67), Bez(68), Bez(69), Bez(70), Bez(71), Bez(72), Bez(73), Bez(74), Bez(75), Bez(76), Bez(77), Bez(78), Bez(79), Bez(80), Bez(81)})
        RAMSBASIC.LSTbedingung.Items.AddRange(New Object() {Bez(178), Bez(179), Bez(180), Bez(181), Bez(182), Bez(183), Bez(184), Bez(185), Bez(186), Bez(187), Bez(188), Bez(189), Bez(190), Bez(191), Bez(192)})

        FRMinfo.LBLprogrammname.Text = Bez(242)
        FRMinfo.LBLprogrammversion.Text = Bez(243)
        FRMinfo.CBclose.Text = Bez(244)
        FRMinfo.LBLstrasse.Text = Bez(245)
        FRMinfo.LBLort.Text = Bez(246)

        RAMSBASIC.LBLmesswerte.Text = Bez(293)

        AlsPDFToolStripMenuItem.Text = Bez(294)
        AlsProgrammToolStripMenuItem.Text = Bez(295)
        ' The language handlers set the index to -1 when the status text matched no entry. In
        ' that case the text is left untouched.
        If EintragTXTverbindungsstatus = -1 Then

        Else
            RAMSBASIC.TXTverbindungsstatus.Text = Bez(EintragTXTverbindungsstatus)
        End If
        ' There is no not-found case here. If the mA text matched no entry during the switch, the
        ' index kept from an earlier match is used, or 0 if none has been stored.
        RAMSBASIC.TXTmA.Text = Bez(EintragTXTmA)

    End Sub
    ''' <summary>
    ''' Switches to German. It first records which Bez index the mA and status boxes currently show,
    ''' then reads 296 lines from RAMS-de.txt into Bez, ticks the German menu item, relabels all
    ''' forms and stores "de" as the startup language.
    ''' </summary>
    Private Sub Mde_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mde.Click
        Dim loc As String = ""
        Dim zahl As Integer = 0
        Dim SpracheinlesenT As StreamReader
        Dim loc2 As String
        Dim schreibeinT As StreamWriter
        Dim gefunden As Boolean = False

        ' The search has to run before Bez is overwritten, because it matches the texts of the old
        ' language. It does not stop at a match, so the last of several equal entries wins.
        Do
            If RAMSBASIC.TXTmA.Text = Bez(zahl) Then
                EintragTXTmA = zahl
            End If
            If RAMSBASIC.TXTverbindungsstatus.Text = Bez(zahl) Then
                EintragTXTverbindungsstatus = zahl
                gefunden = True
            End If
            zahl = zahl + 1
        Loop Until zahl > 296
        ' An index of -1 marks a status text with no matching entry. Sprache_eintragen then leaves
        ' it as it is instead of replacing it.
        If Not gefunden Then
            EintragTXTverbindungsstatus = -1
        End If

        loc = Instpfad & "\RAMS-de.txt"
        SpracheinlesenT = New StreamReader(loc)
        ' Only entries 0 to 295 are read from the language file, although the search above runs up
        ' to 296.
        For zahl = 0 To 295
            Bez(zahl) = SpracheinlesenT.ReadLine()
        Next
        SpracheinlesenT.Close()

        ' The checked item is later read by AlsPDFToolStripMenuItem_Click to pick the manual.
        Mde.Checked = True
        Mne.Checked = False
        Mfr.Checked = False
        Men.Checked = False
        Sprache_eintragen()

        loc2 = Instpfad & "\RAMS-spra.txt"
        ' RAMS-spra.txt is overwritten with the single code that MDIRAMS_Load reads at the next
        ' start.
        schreibeinT = New StreamWriter(loc2)
        schreibeinT.WriteLine("de")
        schreibeinT.Close()
    End Sub

    ''' <summary>
    ''' Same steps as Mde_Click, using RAMS-en.txt and storing "en".
    ''' </summary>
    Private Sub Men_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Men.Click
        Dim loc As String = ""
        Dim zahl As Integer = 0
        Dim SpracheinlesenT As StreamReader
        Dim loc2 As String
        Dim schreibeinT As StreamWriter
        Dim gefunden As Boolean = False
        Do
            If RAMSBASIC.TXTmA.Text = Bez(zahl) Then
                EintragTXTmA = zahl
            End If
            If RAMSBASIC.TXTverbindungsstatus.Text = Bez(zahl) Then
                EintragTXTverbindungsstatus = zahl
                gefunden = True
            End If
            zahl = zahl + 1
        Loop Until zahl > 296
        If Not gefunden Then
            EintragTXTverbindungsstatus = -1
        End If

        loc = Instpfad & "\RAMS-en.txt"
        SpracheinlesenT = New StreamReader(loc)
        For zahl = 0 To 295
            Bez(zahl) = SpracheinlesenT.ReadLine()
        Next
        SpracheinlesenT.Close()

        Mde.Checked = False
        Mne.Checked = False
        Mfr.Checked = False
        Men.Checked = True
        Sprache_eintragen()
        loc2 = Instpfad & "\RAMS-spra.txt"
        schreibeinT = New StreamWriter(loc2)
        schreibeinT.WriteLine("en")
        schreibeinT.Close()
    End Sub
    ''' <summary>
    ''' Same steps as Mde_Click, using RAMS-fr.txt and storing "fr".
    ''' </summary>
    Private Sub Mfr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mfr.Click
        Dim loc As String = ""
        Dim zahl As Integer = 0
        Dim SpracheinlesenT As StreamReader
        Dim loc2 As String
        Dim schreibeinT As StreamWriter
        Dim gefunden As Boolean = False
        Do
            If RAMSBASIC.TXTmA.Text = Bez(zahl) Then
                EintragTXTmA = zahl
            End If
            If RAMSBASIC.TXTverbindungsstatus.Text = Bez(zahl) Then
                EintragTXTverbindungsstatus = zahl
                gefunden = True
            End If
            zahl = zahl + 1
        Loop Until zahl > 296
        If Not gefunden Then
            EintragTXTverbindungsstatus = -1
        End If

        loc = Instpfad & "\RAMS-fr.txt"
        SpracheinlesenT = New StreamReader(loc)
        For zahl = 0 To 295
            Bez(zahl) = SpracheinlesenT.ReadLine()
        Next
        SpracheinlesenT.Close()

        Mde.Checked = False
        Mne.Checked = False
        Mfr.Checked = True
        Men.Checked = False
        Sprache_eintragen()
        loc2 = Instpfad & "\RAMS-spra.txt"
        schreibeinT = New StreamWriter(loc2)
        schreibeinT.WriteLine("fr")
        schreibeinT.Close()
    End Sub
    ''' <summary>
    ''' Same steps as Mde_Click, using RAMS-ne.txt and storing "ne".
    ''' </summary>
    Private Sub Mne_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mne.Click
        Dim loc As String = ""
        Dim zahl As Integer = 0
        Dim SpracheinlesenT As StreamReader
        Dim schreibeinT As StreamWriter
        Dim loc2 As String
        Dim gefunden As Boolean = False
        Do
            If RAMSBASIC.TXTmA.Text = Bez(zahl) Then
                EintragTXTmA = zahl
            End If
            If RAMSBASIC.TXTverbindungsstatus.Text = Bez(zahl) Then
                EintragTXTverbindungsstatus = zahl
                gefunden = True
            End If
            zahl = zahl + 1
        Loop Until zahl > 296
        If Not gefunden Then
            EintragTXTverbindungsstatus = -1
        End If
        loc = Instpfad & "\RAMS-ne.txt"
        SpracheinlesenT = New StreamReader(loc)
        For zahl = 0 To 295
            Bez(zahl) = SpracheinlesenT.ReadLine()
        Next
        SpracheinlesenT.Close()


        Mde.Checked = False
        Mne.Checked = True
        Mfr.Checked = False
        Men.Checked = False
        Sprache_eintragen()

        loc2 = Instpfad & "\RAMS-spra.txt"
        schreibeinT = New StreamWriter(loc2)
        schreibeinT.WriteLine("ne")
        schreibeinT.Close()

    End Sub
    Private Sub Mversion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mversion.Click
        FRMinfo.Show()
    End Sub
    ''' <summary>
    ''' Chooses the serial port for RAMSBASIC. If COM-nr.txt exists, its port is used without a
    ''' test. Otherwise each port is asked for an identification reply, and when none answers, the
    ''' user decides between viewing mode and quitting.
    ''' </summary>
    Private Sub COM_Pruefen()
        Dim PortNames As String()
        Dim dlgErg As System.Windows.Forms.DialogResult
        Dim PLesenREADID(5) As Byte
        Dim PSchreibenREADID(2) As Byte
        Dim n As Integer
        ' If COM-nr.txt exists, its first line names the port, the port search is skipped and the
        ' main view opens.
        If System.IO.File.Exists(Instpfad & "\COM-nr.txt") = True Then
            ' Splitting on both CR and LF takes the text before the first line break, whichever
            ' line ending the file uses.
            RAMSBASIC.COMnr = System.IO.File.ReadAllText(Instpfad & "\COM-nr.txt").Split(ControlChars.Cr, ControlChars.Lf)(0)
        Else
            PortNames = System.IO.Ports.SerialPort.GetPortNames()
            ' Ports are tried from the last name in the list to the first. When none answers,
            ' COMnr stays set to the first name.
            For n = PortNames.Length - 1 To 0 Step -1

                RAMSBASIC.COMnr = (PortNames(n))
                ' The request is the two bytes 105 and 100 followed by their XOR as a check byte:
                ' 105 Xor 100 = 13.
                PSchreibenREADID(0) = Asc("i")
                PSchreibenREADID(1) = Asc("d")
                PSchreibenREADID(2) = PSchreibenREADID(0) Xor PSchreibenREADID(1)
                PLesenREADID = RAMSBASIC.PLesenSchreiben(PSchreibenREADID, 2, 5, 5, 3)
                ' Only the first two reply bytes are checked, and the first port that returns 73
                ' and 68 is kept.
                If PLesenREADID(0) = 73 And PLesenREADID(1) = 68 Then
                    PortOK = True
                    Exit For
                End If

            Next
            If PortOK = False Then
                ' The first question comes when no port answered, and a Yes answer goes on to show
                ' the main view below.
                dlgErg = MessageBox.Show(Bez(230) & vbNewLine & Bez(231), Bez(22), MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                If dlgErg = Windows.Forms.DialogResult.No Then
                    ' The second question opens the recording view in viewing mode, without its
                    ' CBRAMS button and without RAMSBASIC; declining it ends the application.
                    dlgErg = MessageBox.Show(Bez(232) & vbNewLine & Bez(233) & vbNewLine & Bez(247) & vbNewLine & Bez(248) & vbNewLine & Bez(249) & vbNewLine & Bez(250), Bez(22), MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                    If dlgErg = Windows.Forms.DialogResult.Yes Then
                        FRMAufz.Anzeigen = True
                        FRMAufz.CBRAMS.Visible = False
                        FRMAufz.Show()
                        Exit Sub
                    Else
                        End
                    End If
                Else
                    If PortOK = True Then
                        MessageBox.Show(Bez(252) & vbNewLine & Bez(253) & vbNewLine & Bez(254), Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End
                    End If
                End If
            End If
        End If
        RAMSBASIC.Show()
    End Sub

    ''' <summary>
    ''' Opens the manual that matches the checked language through its file association. English,
    ''' French and the fourth language all open the English file, and when no item is checked
    ''' nothing opens.
    ''' </summary>
    Private Sub AlsPDFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlsPDFToolStripMenuItem.Click
        If Mde.Checked = True Then
            System.Diagnostics.Process.Start(Instpfad & "\RAMS-7-BA-de.pdf")
        ElseIf Men.Checked = True Then
            System.Diagnostics.Process.Start(Instpfad & "\RAMS-7-BA-en.pdf")
        ElseIf Mfr.Checked = True Then
            System.Diagnostics.Process.Start(Instpfad & "\RAMS-7-BA-en.pdf")
        ElseIf Mne.Checked = True Then
            System.Diagnostics.Process.Start(Instpfad & "\RAMS-7-BA-en.pdf")
        End If
    End Sub

    ''' <summary>
    ''' Starts the setup program from its fixed absolute path, independent of Instpfad.
    ''' </summary>
    Private Sub AlsProgrammToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlsProgrammToolStripMenuItem.Click
        System.Diagnostics.Process.Start("c:\programme\rallelia-gbr\ramssetup\RAMSsetup.exe")
    End Sub
End Class

' Records the instrument's readings on the form to a dated text file at an interval the user
' chooses, and handles several small form events. CBaufzeichnen_Click toggles the shared
' Aufzeichnen flag and asks for an interval. It then makes sure the day's file exists through
' Datei_anlegen and enters Back. Back's loop waits, reads the device through CBlesen_Click and
' CBSystemdaten_Click, and appends one record per interval. The remaining handlers fill a table
' cell, edit header text fields, show tooltips, write a serial number to the device and unpack a
' received parameter block into FRMkali1.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class RAMSBASIC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps the selected list entry to a short condition code in the current table cell, then
    ''' mirrors the cell into P, whose column index is one less than Spalte. An index outside 0 to
    ''' 14, such as -1 when the selection clears, leaves the cell unchanged but still copies it into
    ''' P.
    ''' </summary>
    Private Sub LSTbedingung_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LSTbedingung.SelectedIndexChanged
        Dim a As Integer = 0

        Panel11.Visible = False
        a = LSTbedingung.SelectedIndex


        Select Case a
            Case 0
                TAB1.CurrentCell.Value = "ina"
            Case 1
                TAB1.CurrentCell.Value = "<SP"
            Case 2
                TAB1.CurrentCell.Value = ">SP"
            Case 3
                TAB1.CurrentCell.Value = "i±5"
            Case 4
                TAB1.CurrentCell.Value = "i±9"
            Case 5
                TAB1.CurrentCell.Value = "i±17"
            Case 6
                TAB1.CurrentCell.Value = "i±33"
            Case 7
                TAB1.CurrentCell.Value = "i±49"
            Case 8
                TAB1.CurrentCell.Value = "i±65"
            Case 9
                TAB1.CurrentCell.Value = "a±4"
            Case 10
                TAB1.CurrentCell.Value = "a±8"
            Case 11
                TAB1.CurrentCell.Value = "a±16"
            Case 12
                TAB1.CurrentCell.Value = "a±32"
            Case 13
                TAB1.CurrentCell.Value = "a±48"
            Case 14
                TAB1.CurrentCell.Value = "a±64"

        End Select
        Me.P(Zeile, Spalte - 1) = TAB1.CurrentCell.Value
    End Sub

    Private Sub CBkorr1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBkorr1.Click
        FRMKALIkor1.Show()
    End Sub
 
    Private Sub CBaufzeichnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBaufzeichnen.Click
        Dim Zyklus As String = "3"
        Dim Antwort As DialogResult

        ' The button text shows the state to the user and is also tested by the hover handlers, so
        ' it must change together with Aufzeichnen.
        If Not Aufzeichnen Then
            Aufzeichnen = True
            CBaufzeichnen.Text = MDIRAMS.Bez(127)        'Aufzeichnung beenden
            Dim l As Boolean = True
            EinAus(l)
        Else
            Aufzeichnen = False
            CBaufzeichnen.Text = MDIRAMS.Bez(128)        'Aufzeichnung beginnen
            Dim l As Boolean = True
            EinAus(l)
            Exit Sub
        End If

        Do
            ' Cancel returns an empty string, which equals Nothing in Visual Basic string
            ' comparison, so it aborts and undoes the state the first branch set.
            Zyklus = InputBox(MDIRAMS.Bez(129) + vbNewLine + MDIRAMS.Bez(130), MDIRAMS.Bez(131), "3")
            If Zyklus = Nothing Then
                CBaufzeichnen.Text = MDIRAMS.Bez(128)        'Aufzeichnung beginnen
                Aufzeichnen = False
                Dim l As Boolean = True
                EinAus(l)
                Exit Sub
            End If
            ' The accepted range is 3 to 3600 seconds. For example, 2 or "abc" shows the error
            ' box, where OK asks again and Cancel aborts. Val of non-numeric text is 0, so the Or,
            ' which does not short-circuit, does not fail.
            If Not IsNumeric(Zyklus) Or Val(Zyklus) < 3 Or Val(Zyklus) > 3600 Then
                Antwort = MessageBox.Show(MDIRAMS.Bez(132) + vbNewLine + MDIRAMS.Bez(133), MDIRAMS.Bez(134), MessageBoxButtons.OKCancel, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                If Antwort = DialogResult.Cancel Then
                    Aufzeichnen = False
                    CBaufzeichnen.Text = MDIRAMS.Bez(128)
                    Dim l As Boolean = True
                    EinAus(l)
                    Exit Sub
                End If
            End If
        Loop Until IsNumeric(Zyklus) And Val(Zyklus) > 2 And Val(Zyklus) < 3601

        CBlesen_Click(2, Nothing)
        Zyklauf = Val(Zyklus)
        ' The name is built from the serial number field and the current day, month and year
        ' without leading zeros, so each calendar day gets its own file. Datei_anlegen runs only
        ' when this name differs from the one in use.
        Aufzpfadneu = "c:\RAMS_Projekte\" + TXTseriennummer.Text + "-" + Now.Day.ToString + "-" + Now.Month.ToString + "-" + Now.Year.ToString + ".rma"
        If Aufzpfadneu <> Aufzpfad Then
            Datei_anlegen()
        End If
        Back()
    End Sub
    ''' <summary>
    ''' Keeps recording inside the calling click handler until Aufzeichnen turns false, writing one
    ''' record per interval to Aufzpfad.
    ''' </summary>
    Public Sub Back()
        Dim Jetzt As Date
        Dim Startuhr As Date
        Dim Delta As TimeSpan = New TimeSpan   'Timespan für die Stoppuhr

        Me.Focus()

        Dim Dateiw As IO.StreamWriter
        ' The loop runs inside the click that started it. A later click reaches
        ' CBaufzeichnen_Click through DoEvents and only clears Aufzeichnen, so recording stops
        ' while waiting, without a further record.
        While Aufzeichnen = True
            ' Recomputed on every pass, so a recording that runs past midnight switches to the new
            ' day's file and gets its header.
            Aufzpfadneu = "c:\RAMS_Projekte\" + TXTseriennummer.Text + "-" + Now.Day.ToString + "-" + Now.Month.ToString + "-" + Now.Year.ToString + ".rma"
            If Aufzpfadneu <> Aufzpfad Then
                Datei_anlegen()
            End If
            Try                                  ' ********** Datei kann als txt-Datei angelegt werden
                Dateiw = IO.File.AppendText(Aufzpfad)
            Catch
                Dateiw = New IO.StreamWriter(Aufzpfad, True)
                Dateiw.Close()
            End Try

            ' This loop ends when the interval has passed or recording is stopped.
            Do While Aufzeichnen
                ' Dateiw is closed at the top of each waiting pass, so the file is not held open
                ' during the wait. The record gets a fresh writer afterwards.
                Dateiw.Close()
                Jetzt = Now()                                 'Aktuelle Zeit
                ' On the first pass Startuhr still holds the default Date value, so Delta spans
                ' the whole time since that date and the TotalSeconds test for intervals of 60 and
                ' more passes at once.
                Delta = Jetzt - Startuhr                      'Differenz Stopp- und Aktuelle Uhr
                ' The wait is a busy loop rather than a timer. DoEvents keeps the form responsive
                ' and lets the stop click run.
                My.Application.DoEvents()
                ' Startuhr is reset before each read, so for intervals under 60 the Seconds
                ' component reaches Zyklauf first. From 60 seconds on the whole length of Delta
                ' counts, so an interval of 90 waits 90 seconds.
                If Zyklauf = 3600 Then
                    ' With 3600, 3600 / 3600 - 1 is 0, so the loop ends once the Hours component
                    ' reaches 1, one hour after Startuhr.
                    If Delta.Hours > Zyklauf / 3600 - 1 Then Exit Do
                Else
                    If Zyklauf >= 60 And Zyklauf <> 3600 Then
                        If Delta.TotalSeconds >= Zyklauf Then Exit Do
                    Else
                        If Zyklauf < 60 Then
                            ' For example, with Zyklauf 10 the loop exits when Seconds exceeds 9,
                            ' ten seconds after Startuhr.
                            If Delta.Seconds > Zyklauf - 1 Then
                                Exit Do
                            End If
                        End If
                    End If
                End If
            Loop
            ' Stopping during the wait leaves without writing a partial record.
            If Not Aufzeichnen Then Exit While

            Dateiw = New IO.StreamWriter(Aufzpfad, True)  ' >>>> Hinzufügen
            ' Startuhr is set before the device reads, so the time they take counts toward the
            ' next interval.
            Startuhr = Now()
            CBlesen_Click(2, Nothing)
            CBSystemdaten_Click(2, Nothing)
            ' Each record is sixteen lines: the time, temperature, humidity, nine measured values,
            ' then the ident and three KMW fields. This order matches the lines Datei_anlegen
            ' writes from the header's third line on, so reordering one requires reordering the
            ' other.
            Dateiw.WriteLine(Now.ToString("HH:mm:ss"))
            Dateiw.WriteLine(TXTtemperatur.Text)
            Dateiw.WriteLine(TXTfeuchte.Text)
            Dateiw.WriteLine(TXTMWNR.Text)
            Dateiw.WriteLine(TXTmwrr.Text)
            Dateiw.WriteLine(TXTmwgr.Text)
            Dateiw.WriteLine(TXTmwbr.Text)
            Dateiw.WriteLine(TXTmwnk.Text)
            Dateiw.WriteLine(TXTmwrk.Text)
            Dateiw.WriteLine(TXTmwgk.Text)
            Dateiw.WriteLine(TXTmwbk.Text)
            Dateiw.WriteLine(TXTmwexmA.Text)
            ' Empty fields are written as "?" so the record still has a line in that position.
            If TXTident.Text = Nothing Or TXTident.Text = "" Then
                Dateiw.WriteLine("?")
            Else
                Dateiw.WriteLine(TXTident.Text)
            End If
            If KMW1.Text = Nothing Or KMW1.Text = "" Then
                Dateiw.WriteLine("?")
            Else
                Dateiw.WriteLine(KMW1.Text)
            End If
            If KMW2.Text = Nothing Or KMW2.Text = "" Then
                Dateiw.WriteLine("?")
            Else
                Dateiw.WriteLine(KMW2.Text)
            End If
            If KMW3.Text = Nothing Or KMW3.Text = "" Then
                Dateiw.WriteLine("?")
            Else
                Dateiw.WriteLine(KMW3.Text)
            End If

            ' Flush and Close come before DoEvents, so the record is on disk before other handlers
            ' run.
            Dateiw.Flush()
            Dateiw.Close()
            My.Application.DoEvents()
        End While              'Schleife oben !!!!
    End Sub
    ''' <summary>
    ''' Sets Aufzpfad to today's file and creates the file if it is missing by opening and closing
    ''' an appending writer. It writes the header only when the file has no second line. ReadLine
    ''' returns Nothing past the end, which equals "" here, so a new file gets the header and a file
    ''' already used today is continued without a second one.
    ''' </summary>
    Private Sub Datei_anlegen()
        Dim Z1string As String
        Dim Datein As IO.StreamReader
        Dim Dateiw As IO.StreamWriter

        Aufzpfad = "c:\RAMS_Projekte\" + TXTseriennummer.Text + "-" + Now.Day.ToString + "-" + Now.Month.ToString + "-" + Now.Year.ToString + ".rma"
        Dateiw = New IO.StreamWriter(Aufzpfad, True)
        Dateiw.Close()
        ' The True argument lets the reader detect the encoding from a byte order mark.
        Datein = New IO.StreamReader(Aufzpfad, True)
        Datein.ReadLine()
        Z1string = Datein.ReadLine()
        Datein.Close()
        If Z1string = "" Then
            'Datei als Text anlegen
            Dateiw = IO.File.AppendText(Aufzpfad)

            ' The header holds the measuring point and a labelled creation timestamp, then a time
            ' line and fifteen captions that line up with the record fields.
            Dateiw.WriteLine(TXTmessstelle.Text)
            Dateiw.WriteLine(MDIRAMS.Bez(207) + Now.ToString())
            Dateiw.WriteLine(Now.ToString("HH:mm:ss"))

            Dateiw.WriteLine(MDIRAMS.Bez(146))
            Dateiw.WriteLine(MDIRAMS.Bez(3))

            Dateiw.WriteLine(LBLNR.Text)
            Dateiw.WriteLine(LBLRR.Text)
            Dateiw.WriteLine(LBLGR.Text)
            Dateiw.WriteLine(LBLBR.Text)
            Dateiw.WriteLine(LBLNK.Text)
            Dateiw.WriteLine(LBLRK.Text)
            Dateiw.WriteLine(LBLGK.Text)
            Dateiw.WriteLine(LBLBK.Text)
            Dateiw.WriteLine(LBLexmA.Text)

            Dateiw.WriteLine(MDIRAMS.Bez(13))
            Dateiw.WriteLine(MDIRAMS.Bez(14))
            Dateiw.WriteLine(MDIRAMS.Bez(15))
            Dateiw.WriteLine(MDIRAMS.Bez(16))
            Dateiw.Flush()
            Dateiw.Close()
        End If
    End Sub
    Public Sub CBansehen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBansehen.Click
        ' Ich is set on the first open, and Show runs in both branches.
        If Not FRMAufz.Ich Then
            FRMAufz.Ich = True
            FRMAufz.Show()
        Else
            FRMAufz.Show()
        End If
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The timer fires once per enabling because it disables itself. It clears Connected and
        ' sets Zeit to signal that the wait expired.
        Connected = False
        Me.Timer1.Enabled = False
        Zeit = True
    End Sub

    Private Sub CBaufzeichnen_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBaufzeichnen.MouseHover
        ToolTip1.ToolTipIcon = ToolTipIcon.Info
        ' Bez(127) is the button text while recording runs, so the tooltip follows the recording
        ' state.
        If CBaufzeichnen.Text = MDIRAMS.Bez(127) Then
            ToolTip1.SetToolTip(Me.CBaufzeichnen, MDIRAMS.Bez(100))
        Else
            ToolTip1.SetToolTip(Me.CBaufzeichnen, MDIRAMS.Bez(98))
        End If
    End Sub

    Private Sub TXTerstelltvon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTerstelltvon.Click

        ' Asks for a name and cuts it to 15 characters with a notice. An empty answer, which
        ' includes Cancel, keeps the old text. Eintrag is a shared field reused by the sibling
        ' handlers.
        Eintrag = InputBox(MDIRAMS.Bez(258), MDIRAMS.Bez(156))
        If Eintrag.Length > 15 Then
            MessageBox.Show(MDIRAMS.Bez(256), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Eintrag = Eintrag.Substring(0, 15)
        End If
        If Eintrag.Length <> 0 Then
            TXTerstelltvon.Text = Eintrag
        End If
    End Sub

    Private Sub TXTmessstelle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTmessstelle.Click
        ' Same 15-character rule. This value becomes the first header line of a new recording
        ' file.
        Eintrag = InputBox(MDIRAMS.Bez(257), MDIRAMS.Bez(157))
        If Eintrag.Length > 15 Then
            MessageBox.Show(MDIRAMS.Bez(256), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Eintrag = Eintrag.Substring(0, 15)
        End If
        If Eintrag.Length <> 0 Then
            TXTmessstelle.Text = Eintrag
        End If
    End Sub

    Private Sub TXTgeaendertvon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTgeaendertvon.Click
        Eintrag = InputBox(MDIRAMS.Bez(258), MDIRAMS.Bez(154))
        If Eintrag.Length > 15 Then
            MessageBox.Show(MDIRAMS.Bez(256), MDIRAMS.Bez(22), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Eintrag = Eintrag.Substring(0, 15)
        End If
        If Eintrag.Length <> 0 Then
            TXTgeaendertvon.Text = Eintrag
        End If
    End Sub

    Private Sub TXTgeaendertam_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTgeaendertam.DoubleClick
        ' Now is converted to its string form because Option Strict is off.
        TXTgeaendertam.Text = Now()
    End Sub

    Private Sub TXTgeaendertam_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTgeaendertam.MouseHover
        ToolTip1.ToolTipIcon = ToolTipIcon.Info
        ToolTip1.SetToolTip(Me.TXTgeaendertam, MDIRAMS.Bez(259))

    End Sub

    Private Sub C1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1.MouseHover
        ' The tooltip appears only while C1 is red. Two more lines are added while recording runs,
        ' judged by the button text.
        If C1.BackColor = Color.Red Then
            ToolTip1.ToolTipIcon = ToolTipIcon.Info
            ToolTip1.SetToolTip(C1, MDIRAMS.Bez(264) + vbNewLine + MDIRAMS.Bez(265))
            If CBaufzeichnen.Text = MDIRAMS.Bez(127) Then
                ToolTip1.SetToolTip(C1, MDIRAMS.Bez(264) + vbNewLine + MDIRAMS.Bez(265) + vbNewLine + vbNewLine + MDIRAMS.Bez(267) + vbNewLine + MDIRAMS.Bez(268))
            End If
        End If
    End Sub
    Private Sub Seriennummer_eintragen()
        Dim Antwort As DialogResult
        Dim X(2) As Byte
        Dim AkuZ As Byte
        ' Prompts only while SNrechts is set and SNnein is not. SNrechts is cleared first, so the
        ' prompt appears once. Cancel, an empty answer or the unchanged default "???" sets SNnein,
        ' which suppresses later prompts.
        If SNnein Then
            Exit Sub
        End If
        If SNrechts Then
            SNrechts = False                              ' Kalibrierung beendet
            Do
                SNR = InputBox(MDIRAMS.Bez(114), MDIRAMS.Bez(115), "???")    'Falls Exceptn Falsche Eingabe
                If SNR = Nothing Or SNR = "???" Then
                    SNnein = True
                    Exit Do
                End If
                If Not IsNumeric(SNR) Or Val(SNR) > 255 Or Val(SNR) < 1 Then
                    Antwort = MessageBox.Show(MDIRAMS.Bez(116), MDIRAMS.Bez(117), MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)
                    If Antwort = DialogResult.Cancel Then
                        SNnein = True
                        Exit Do
                    End If
                End If
            Loop Until IsNumeric(SNR) And Val(SNR) <= 255 And Val(SNR) >= 1
            If SNnein Then Exit Sub
            ' The third byte is the XOR of the first two. For serial 5 it is 103 Xor 5 = 98.
            AkuZ = (103 Xor Val(SNR))
            X(0) = 103
            X(1) = Val(SNR)
            X(2) = AkuZ
            PLesenSchreiben(X, 2, 5, 5, 3)
            ' Refreshes the system data after the serial number is written.
            CBSystemdaten_Click(2, Nothing)
        End If
    End Sub

    Private Sub CBkorr2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBkorr2.Click
        FRMKALIkor2.Show()
    End Sub

    Private Sub CBkorr3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBkorr3.Click
        FRMKALIkor3.Show()
    End Sub
    ''' <summary>
    ''' Unpacks a received byte block into FRMkali1. Byte 2 picks the parameter entry, and three
    ''' fixed-width text fields each end early at "?" or "$".
    ''' </summary>
    Private Sub Konvertieren1(ByVal Inp)
        Dim i As Integer
        Dim S As String = ""
        Dim t As String = ""
        Dim s1 As String = ""
        Dim empf As Integer = 0

        ' Letters A to L select entries 1 to 12. Any other byte leaves the selection unchanged.
        Select Case Inp(2)                      'Scheinwiderstand Zeitveränderung
            Case Asc("A")
                FRMkali1.CBparameter.SelectedIndex = 1
            Case Asc("B")
                FRMkali1.CBparameter.SelectedIndex = 2
            Case Asc("C")
                FRMkali1.CBparameter.SelectedIndex = 3
            Case Asc("D")
                FRMkali1.CBparameter.SelectedIndex = 4
            Case Asc("E")
                FRMkali1.CBparameter.SelectedIndex = 5
            Case Asc("F")
                FRMkali1.CBparameter.SelectedIndex = 6
            Case Asc("G")
                FRMkali1.CBparameter.SelectedIndex = 7
            Case Asc("H")                     'Scheinwiderstand Zyklus 8
                FRMkali1.CBparameter.SelectedIndex = 8
            Case Asc("I")
                FRMkali1.CBparameter.SelectedIndex = 9
            Case Asc("J")
                FRMkali1.CBparameter.SelectedIndex = 10
            Case Asc("K")
                FRMkali1.CBparameter.SelectedIndex = 11
            Case Asc("L")
                FRMkali1.CBparameter.SelectedIndex = 12
        End Select

        ' Bytes 3 to 7 hold up to five characters, which go to TXTEnde. For example, the bytes
        ' "1", "2", ".", "5", "$" yield "12.5".
        For i = 3 To 7 'Text 1
            If Inp(i) = Asc("?") Or Inp(i) = Asc("$") Then Exit For
            S = S & Chr(Inp(i))
        Next i
        ' Bytes 8 to 14 hold up to seven characters, which fill TXTunit.
        For i = 8 To 14 'Text 2
            If Inp(i) = Asc("?") Or Inp(i) = Asc("$") Then Exit For
            s1 = s1 & Chr(Inp(i))
        Next i
        FRMkali1.TXTunit.Text = s1
        ' Bytes 15 to 18 hold up to four characters, which fill TXTAnfang.
        For i = 15 To 18 'Text 3
            If Inp(i) = Asc("?") Or Inp(i) = Asc("$") Then Exit For
            t = t & Chr(Inp(i))
        Next i
        FRMkali1.TXTAnfang.Text = t
        ' The end comes after the start: TXTEnde's handler computes the set points from TXTAnfang.
        FRMkali1.TXTEnde.Text = S
        ' Byte 19 is ST0 / 8, as CBschreiben sends it.
        empf = Inp(19) * 8
        ' For example, a byte value of 25 shows 200.
        FRMkali1.ST0.Text = empf
    End Sub

End Class

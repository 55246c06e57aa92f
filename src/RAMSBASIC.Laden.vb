' The form runs setup when it loads. It numbers the first column of TAB1 from one to eight and
' lines up its panels. It makes sure both project files named after the serial number exist, then
' picks a load routine from the processor text. Each time it is activated, it docks into MDIRAMS
' maximized and turns each correction button on or off.
Partial Public Class RAMSBASIC
    Inherits System.Windows.Forms.Form

    Friend Shared Pneu As Boolean = False

    Private Sub RAMSBASIC_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Parent Set...
        Me.MdiParent = MDIRAMS

        Me.Width = MDIRAMS.Width
        Me.Height = MDIRAMS.Height

        'the Child Window is maximized
        Me.WindowState = FormWindowState.Maximized


        ' In VB an empty string equals Nothing, so each button is enabled only when all three
        ' texts are non-empty; And evaluates all three operands.
        If FRMkali1.ST16.Text <> Nothing And FRMkali1.TXTEnde.Text <> Nothing And Para1.Text <> Nothing Then
            Me.CBkorr1.Enabled = True
        Else
            Me.CBkorr1.Enabled = False
        End If
        If FRMKALI2.ST16.Text <> Nothing And FRMKALI2.TXTEnde.Text <> Nothing And Para2.Text <> Nothing Then
            Me.CBkorr2.Enabled = True
        Else
            Me.CBkorr2.Enabled = False
        End If
        If FRMKALI3.ST16.Text <> Nothing And FRMKALI3.TXTEnde.Text <> Nothing And Para3.Text <> Nothing Then
            Me.CBkorr3.Enabled = True
        Else
            Me.CBkorr3.Enabled = False
        End If
    End Sub

    Private Sub RAMSBASIC_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Refresh()

        C1.BackColor = Color.Green
        C1.Text = Nothing
        Dim I As Integer

        TAB1.RowCount = 8
        For I = 0 To 7
            TAB1.CurrentCell = TAB1(0, I)
            TAB1.CurrentCell.Value = I + 1
        Next I


        ' Centres Panel1 on the form (width 1000, panel 400 gives left 300); Panels 4 to 7 then
        ' follow Panel3 in a row with 3-pixel gaps.
        Panel1.Left = Me.Width / 2 - Panel1.Width / 2
        Panel2.Left = Panel1.Left
        Panel3.Left = Panel1.Left
        Panel4.Left = Panel3.Left + Panel3.Width + 3
        Panel5.Left = Panel4.Left + Panel4.Width + 3
        Panel6.Left = Panel5.Left + Panel5.Width + 3
        Panel7.Left = Panel6.Left + Panel6.Width + 3
        Panel8.Left = Panel1.Left
        Panel9.Left = Panel1.Left
        Panel11.Left = Panel2.Left
        Panel12.Left = Panel2.Left + CBmA.Left
        CBSystemdaten_Click(2, Nothing)
        ' A missing file is created empty and flagged as new; FileMode.Create throws if the folder
        ' does not exist.
        If IO.File.Exists("c:\RAMS_Projekte\" + TXTseriennummer.Text + ".rms") = False Then
            NEU = True
            Dim fs As New IO.FileStream("c:\RAMS_Projekte\" + TXTseriennummer.Text + ".rms", IO.FileMode.Create)
            fs.Close()
        End If
        If IO.File.Exists("c:\RAMS_Projekte\Factory\" + TXTseriennummer.Text + ".rms") = False Then
            NEUfactory = True
            Dim fs As New IO.FileStream("c:\RAMS_Projekte\Factory\" + TXTseriennummer.Text + ".rms", IO.FileMode.Create)
            fs.Close()

        End If
        If TXTprozessor.Text <> "" Or TXTprozessor.Text <> Nothing Then
            CHP()
            ' And binds tighter than Or, so KALI_Load runs only for codes 47 or 41 with SPEZIAL
            ' set; Substring needs at least five characters.
            If TXTprozessor.Text.Substring(3, 2) = "47" And SPEZIAL = True Or TXTprozessor.Text.Substring(3, 2) = "41" And SPEZIAL = True Then KALI_Load() Else BASIC_Load()
        End If

        ' A newly created file in either folder triggers MDIRAMS.Mend_Click.
        If NEU = True Or NEUfactory = True Then
            MDIRAMS.Mend_Click(2, Nothing)
        End If
    End Sub

End Class

''' <summary>
''' A run of the program in a process of its own, for the jobs that end the program (its End
''' would end the test run too): Tests.exe Beenden|Schliessen, started by ProfilTests in a start
''' folder that Programm.Vorbereiten made.
''' </summary>
Public Module Szenario
    <STAThread> Public Sub Main(ByVal Argumente() As String)
        Dim Haupt = Programm.Hauptfenster()
        Using d As New Dialoge("Halle 3", "Anna", "Bernd")
            Programm.Klicken(RAMSBASIC.TXTmessstelle)
            Programm.Klicken(RAMSBASIC.TXTerstelltvon)
            Programm.Klicken(RAMSBASIC.TXTgeaendertvon)
        End Using
        Programm.Klicken(RAMSBASIC.TXTgeaendertam, "OnDoubleClick")
        Haupt.Mkommentar.PerformClick()
        Dim Kommentar = WindowsApplication1.My.MyProject.Forms.FRMkom
        Kommentar.TXTkom.Text = "Probe A"
        Kommentar.CBok.PerformClick()
        RAMSBASIC.TAB1(1, 0).Value = "Kaffee"
        RAMSBASIC.TAB1(2, 0).Value = 612
        RAMSBASIC.TAB1(3, 0).Value = "i±5"
        Dim Ende As New Dialoge()
        If Argumente(0) = "Beenden" Then Haupt.Mend.PerformClick() Else Haupt.Close()
    End Sub
End Module

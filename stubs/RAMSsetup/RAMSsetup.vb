' Stand-in, not part of the program: the maker's separate manual program (RAMSsetup.exe), which
' cannot be had here. The menu Info > Betriebsanleitung > als Programm starts it from
' c:\programme\rallelia-gbr\ramssetup\; stubs/start puts it there. It only opens a window that
' says what it stands for.
Imports System.Windows.Forms

Module RAMSsetup
    Sub Main()
        Dim Fenster As New Form With {.Text = "RAMSsetup", .Width = 420, .Height = 120}
        Fenster.Controls.Add(New Label With {.Dock = DockStyle.Fill, .TextAlign = Drawing.ContentAlignment.MiddleCenter,
                             .Text = "Stand-in for the maker's manual program RAMSsetup.exe"})
        Application.Run(Fenster)
    End Sub
End Module

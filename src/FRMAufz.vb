' When the form becomes visible, it lets the user pick a project file and, unless the dialog is
' cancelled, fills the grid TAB from it. Messwerte_anzeigen skips two header lines, then places
' one value per line, 16 values to a row, leaving "?" cells empty. CBRAMS hides the form, clears
' the grid and returns to RAMSBASIC.
Imports System
Imports System.IO

Public Class FRMAufz
    Public Anzeigen As Boolean
    Public Aufzdatei As String = ""
    Private AE As Boolean
    Public Ich As Boolean = False

    Private Sub FRMAufz_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' The file is picked once each time the view is shown, not each time it regains the
        ' focus. AE keeps the state already handled, since a show can be reported twice.
        If Me.AE = Visible Then Exit Sub
        Me.AE = Visible
        If Not Visible Then Exit Sub
        Anzeigen = True
        Ich = True

        OpenFileDialog.Filter = MDIRAMS.Bez(0)
        OpenFileDialog.FileName = "c:\RAMS_Projekte\.rma"
        ' The local AE hides the field AE in this method and holds the dialog result, not the
        ' visibility state.
        Dim AE As DialogResult = OpenFileDialog.ShowDialog()
        ' Aufzdatei takes the dialog's file name even on Cancel; only the display below is
        ' skipped.
        Aufzdatei = OpenFileDialog.FileName
        If AE <> Windows.Forms.DialogResult.Cancel Then
            MDIRAMS.Text = OpenFileDialog.FileName

            Call Messwerte_anzeigen()

        End If

    End Sub

 
    Private Sub CBRAMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBRAMS.Click
        ' With Anzeigen reset, a later Messwerte_anzeigen call only clears the grid until a file
        ' is picked again.
        TAB.RowCount = 0
        Anzeigen = False
        Ich = False
        Me.Hide()
        RAMSBASIC.Back()
        RAMSBASIC.Activate()
    End Sub

    Public Sub Messwerte_anzeigen()
        Dim p As String
        Dim i As Integer
        Dim X As Integer

        TAB.RowCount = 0
        If Anzeigen = True Then
            Dim r As StreamReader
            r = New StreamReader(Aufzdatei)

            i = 0
            ' Reads and discards two lines (i becomes 1, then 2) before the values start.
            Do
                p = r.ReadLine()
                i = i + 1
            Loop Until i > 1
            Dim mX As Integer = 0
            X = 0
            TAB.Rows.Add(1)
            Do
                p = r.ReadLine()
                ' A blank line or the end of the file ends the table.
                If p = vbNullString Then Exit Do
                TAB.CurrentCell = TAB(X, mX)
                If p = "?" Then
                Else
                    TAB.CurrentCell.Value = p
                End If
                X += 1
                ' After 16 values (X from 0 to 15) a new row starts, so the 17th value goes to
                ' column 0 of row 1.
                If X > 15 Then
                    mX = mX + 1
                    TAB.Rows.Add(1)
                    X = 0
                End If
            Loop Until p = vbNullString

            r.Close()

        End If
 
End Sub

    Private Sub CBinfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBinfo.Click
        MessageBox.Show(MDIRAMS.Bez(234) + vbCrLf + MDIRAMS.Bez(235) + vbCrLf + MDIRAMS.Bez(236) + vbCrLf + MDIRAMS.Bez(237) + vbCrLf + MDIRAMS.Bez(238), MDIRAMS.Bez(220), MessageBoxButtons.OK, MessageBoxIcon.Information)


    End Sub
End Class

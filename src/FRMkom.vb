''' <summary>
''' Prefills a text box from RAMSBASIC's P1(9) and, on OK, saves the edited text to Kommentar.
''' </summary>
Public Class FRMkom
    Public Kommentar As String

    Private Sub CBok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBok.Click
        Kommentar = TXTkom.Text
        ' Hiding instead of closing keeps the form instance, so Kommentar stays readable
        ' afterwards.
        Me.Hide()
    End Sub


    Private Sub FRMkom_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TXTkom.Text = My.Forms.RAMSBASIC.P1(9)
    End Sub
End Class

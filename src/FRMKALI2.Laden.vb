' Centers the panel and back button horizontally when the form loads, and hides the form instead
' of closing it when back is clicked.
Partial Public Class FRMKALI2
    Inherits System.Windows.Forms.Form

    Private Sub FRMKALI2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centering uses the form's outer Width, so borders shift it slightly; the halved Double
        ' is rounded to an Integer.
        Panel1.Left = (Me.Width - Panel1.Width) / 2
        CBback.Left = (Me.Width - CBback.Width) / 2
    End Sub

    Private Sub CBback_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBback.Click
        ' Hide keeps this form instance alive, so it can be shown again later.
        Me.Hide()
    End Sub

End Class

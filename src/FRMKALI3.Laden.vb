Partial Public Class FRMKALI3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Centring happens only here, so a later resize leaves both controls where they were.
    ''' </summary>
    Private Sub FRMKALI3_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Me.Width is the outer width including borders. CInt rounds halves to even: (500 - 301) /
        ' 2 = 99.5 gives 100, and 98.5 would give 98.
        Me.Panel1.Left = CInt((Me.Width - Panel1.Width) / 2)
        Me.CBback.Left = CInt((Me.Width - CBback.Width) / 2)
    End Sub

    ''' <summary>
    ''' Hide keeps this instance and the values typed into it, so showing it again brings back the
    ''' same state, while Close would dispose it.
    ''' </summary>
    Private Sub CBback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBback.Click
        Me.Hide()
        ' Shown after hiding, so the main window returns in place of this one.
        RAMSBASIC.Show()
    End Sub

End Class

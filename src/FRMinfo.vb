Public Class FRMinfo
    Public INurl As String

    ''' <summary>
    ''' Fires on every activation, refilling the labels from the assembly info.
    ''' </summary>
    Private Sub FRMinfo_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        LBLpn.Text = My.Application.Info.ProductName
        LBLpv.Text = (My.Application.Info.Version.ToString)
        LBLcr.Text = (My.Application.Info.Copyright)
    End Sub

    Private Sub CBclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBclose.Click
        ' Hide keeps the default form instance, so it can be shown again.
        Me.Hide()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        INurl = "musterfirma.example/pro"
        FRMhomepage.Show()
    End Sub
End Class

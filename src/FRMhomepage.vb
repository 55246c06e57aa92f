''' <summary>
''' Form holding WebBrowser1, whose DocumentCompleted handler does nothing when loading finishes.
''' </summary>
Public Class FRMhomepage

    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted

    End Sub
End Class

Namespace My
    ''' <summary>
    ''' The start of the program: MDIRAMS is the main form.
    ''' </summary>
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.WindowsApplication1.MDIRAMS
        End Sub
    End Class
End Namespace

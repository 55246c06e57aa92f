Namespace My
    ''' <summary>
    ''' The start of the program: MDIRAMS is the main form.
    ''' </summary>
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.WindowsApplication1.MDIRAMS
            ' RAMSBASIC_Load lays its panels out from the main window's width, so the window gets its
            ' maximized size before it loads, as Windows gives it.
            Me.MainForm.Bounds = Screen.PrimaryScreen.WorkingArea
        End Sub
    End Class
End Namespace

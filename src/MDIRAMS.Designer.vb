<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MDIRAMS
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDIRAMS))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MDatei = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mladen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Mkommentar = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MSprache = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mde = New System.Windows.Forms.ToolStripMenuItem()
        Me.Men = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mfr = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mne = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Mend = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menuinfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mversion = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mba = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlsPDFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlsProgrammToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MDatei, Me.Menuinfo})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(492, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MDatei
        '
        Me.MDatei.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mladen, Me.ToolStripSeparator1, Me.Mkommentar, Me.ToolStripSeparator2, Me.MSprache, Me.ToolStripSeparator3, Me.Mend})
        Me.MDatei.Name = "MDatei"
        Me.MDatei.Size = New System.Drawing.Size(44, 20)
        Me.MDatei.Text = "Datei"
        '
        'Mladen
        '
        Me.Mladen.Name = "Mladen"
        Me.Mladen.Size = New System.Drawing.Size(178, 22)
        Me.Mladen.Text = "Laden"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(175, 6)
        '
        'Mkommentar
        '
        Me.Mkommentar.Name = "Mkommentar"
        Me.Mkommentar.Size = New System.Drawing.Size(178, 22)
        Me.Mkommentar.Text = "Kommentar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(175, 6)
        '
        'MSprache
        '
        Me.MSprache.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mde, Me.Men, Me.Mfr, Me.Mne})
        Me.MSprache.Name = "MSprache"
        Me.MSprache.Size = New System.Drawing.Size(178, 22)
        Me.MSprache.Text = "Sprache"
        '
        'Mde
        '
        Me.Mde.Checked = True
        Me.Mde.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Mde.Image = My.Resources.Resources.FLGGERM
        Me.Mde.Name = "Mde"
        Me.Mde.Size = New System.Drawing.Size(141, 22)
        Me.Mde.Text = "Deutsch"
        '
        'Men
        '
        Me.Men.Image = My.Resources.Resources.FLGUK
        Me.Men.Name = "Men"
        Me.Men.Size = New System.Drawing.Size(141, 22)
        Me.Men.Text = "Englisch"
        '
        'Mfr
        '
        Me.Mfr.Image = My.Resources.Resources.FLGFRAN
        Me.Mfr.Name = "Mfr"
        Me.Mfr.Size = New System.Drawing.Size(141, 22)
        Me.Mfr.Text = "Französisch"
        '
        'Mne
        '
        Me.Mne.Image = My.Resources.Resources.FLGNETH
        Me.Mne.Name = "Mne"
        Me.Mne.Size = New System.Drawing.Size(141, 22)
        Me.Mne.Text = "Holländisch"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(175, 6)
        '
        'Mend
        '
        Me.Mend.Name = "Mend"
        Me.Mend.Size = New System.Drawing.Size(178, 22)
        Me.Mend.Text = "Programm beenden"
        '
        'Menuinfo
        '
        Me.Menuinfo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mversion, Me.Mba})
        Me.Menuinfo.Name = "Menuinfo"
        Me.Menuinfo.Size = New System.Drawing.Size(39, 20)
        Me.Menuinfo.Text = "Info"
        '
        'Mversion
        '
        Me.Mversion.Name = "Mversion"
        Me.Mversion.Size = New System.Drawing.Size(168, 22)
        Me.Mversion.Text = "Version"
        '
        'Mba
        '
        Me.Mba.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AlsPDFToolStripMenuItem, Me.AlsProgrammToolStripMenuItem})
        Me.Mba.Name = "Mba"
        Me.Mba.Size = New System.Drawing.Size(168, 22)
        Me.Mba.Text = "Betriebsanleitung"
        '
        'AlsPDFToolStripMenuItem
        '
        Me.AlsPDFToolStripMenuItem.Name = "AlsPDFToolStripMenuItem"
        Me.AlsPDFToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.AlsPDFToolStripMenuItem.Text = "als PDF"
        '
        'AlsProgrammToolStripMenuItem
        '
        Me.AlsProgrammToolStripMenuItem.Name = "AlsProgrammToolStripMenuItem"
        Me.AlsProgrammToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.AlsProgrammToolStripMenuItem.Text = "als Programm"
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFileDialog1"
        Me.OpenFileDialog.Filter = "RMS-Dateien|*.rms"
        Me.OpenFileDialog.InitialDirectory = "c:\RAMS_Projekte"
        Me.OpenFileDialog.Title = "RAMS-Datei"
        '
        'Timer1
        '
        Me.Timer1.Interval = 6000
        '
        'MDIRAMS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(492, 373)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MDIRAMS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MDatei As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menuinfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mversion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mba As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mladen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mkommentar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mend As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MSprache As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mde As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Men As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mfr As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mne As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AlsPDFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlsProgrammToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class

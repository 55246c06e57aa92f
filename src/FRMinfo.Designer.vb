<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRMinfo
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRMinfo))
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.LBLprogrammname = New System.Windows.Forms.Label
        Me.LBLprogrammversion = New System.Windows.Forms.Label
        Me.LBLcopiright = New System.Windows.Forms.Label
        Me.CBclose = New System.Windows.Forms.Button
        Me.LBLstrasse = New System.Windows.Forms.Label
        Me.LBLfirma2 = New System.Windows.Forms.Label
        Me.LBLfirma = New System.Windows.Forms.Label
        Me.LBLort = New System.Windows.Forms.Label
        Me.LBLtel = New System.Windows.Forms.Label
        Me.LBLfax = New System.Windows.Forms.Label
        Me.LBLpn = New System.Windows.Forms.Label
        Me.LBLpv = New System.Windows.Forms.Label
        Me.LBLcr = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel1.Location = New System.Drawing.Point(389, 350)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(88, 13)
        Me.LinkLabel1.TabIndex = 2
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "www.musterfirma.example/pro"
        '
        'LBLprogrammname
        '
        Me.LBLprogrammname.AutoSize = True
        Me.LBLprogrammname.Location = New System.Drawing.Point(12, 230)
        Me.LBLprogrammname.Name = "LBLprogrammname"
        Me.LBLprogrammname.Size = New System.Drawing.Size(83, 13)
        Me.LBLprogrammname.TabIndex = 3
        Me.LBLprogrammname.Text = "Programmname:"
        '
        'LBLprogrammversion
        '
        Me.LBLprogrammversion.AutoSize = True
        Me.LBLprogrammversion.Location = New System.Drawing.Point(12, 260)
        Me.LBLprogrammversion.Name = "LBLprogrammversion"
        Me.LBLprogrammversion.Size = New System.Drawing.Size(91, 13)
        Me.LBLprogrammversion.TabIndex = 4
        Me.LBLprogrammversion.Text = "Programmversion:"
        '
        'LBLcopiright
        '
        Me.LBLcopiright.AutoSize = True
        Me.LBLcopiright.Location = New System.Drawing.Point(12, 290)
        Me.LBLcopiright.Name = "LBLcopiright"
        Me.LBLcopiright.Size = New System.Drawing.Size(54, 13)
        Me.LBLcopiright.TabIndex = 5
        Me.LBLcopiright.Text = "Copyright:"
        '
        'CBclose
        '
        Me.CBclose.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CBclose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBclose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBclose.Location = New System.Drawing.Point(12, 329)
        Me.CBclose.Name = "CBclose"
        Me.CBclose.Size = New System.Drawing.Size(100, 34)
        Me.CBclose.TabIndex = 6
        Me.CBclose.Text = "Fenster schließen"
        Me.CBclose.UseVisualStyleBackColor = False
        '
        'LBLstrasse
        '
        Me.LBLstrasse.AutoSize = True
        Me.LBLstrasse.Location = New System.Drawing.Point(389, 270)
        Me.LBLstrasse.Name = "LBLstrasse"
        Me.LBLstrasse.Size = New System.Drawing.Size(89, 13)
        Me.LBLstrasse.TabIndex = 9
        Me.LBLstrasse.Text = "Musterstrasse 1"
        '
        'LBLfirma2
        '
        Me.LBLfirma2.AutoSize = True
        Me.LBLfirma2.Location = New System.Drawing.Point(389, 250)
        Me.LBLfirma2.Name = "LBLfirma2"
        Me.LBLfirma2.Size = New System.Drawing.Size(90, 13)
        Me.LBLfirma2.TabIndex = 8
        Me.LBLfirma2.Text = "Process Analytics"
        '
        'LBLfirma
        '
        Me.LBLfirma.AutoSize = True
        Me.LBLfirma.Location = New System.Drawing.Point(389, 230)
        Me.LBLfirma.Name = "LBLfirma"
        Me.LBLfirma.Size = New System.Drawing.Size(93, 13)
        Me.LBLfirma.TabIndex = 7
        Me.LBLfirma.Text = "Musterfirma AG"
        '
        'LBLort
        '
        Me.LBLort.AutoSize = True
        Me.LBLort.Location = New System.Drawing.Point(389, 290)
        Me.LBLort.Name = "LBLort"
        Me.LBLort.Size = New System.Drawing.Size(81, 13)
        Me.LBLort.TabIndex = 10
        Me.LBLort.Text = "CH-0000 Musterort"
        '
        'LBLtel
        '
        Me.LBLtel.AutoSize = True
        Me.LBLtel.Location = New System.Drawing.Point(389, 310)
        Me.LBLtel.Name = "LBLtel"
        Me.LBLtel.Size = New System.Drawing.Size(130, 13)
        Me.LBLtel.TabIndex = 11
        Me.LBLtel.Text = "Tel.: +41 (0)00 000 00 00 "
        '
        'LBLfax
        '
        Me.LBLfax.AutoSize = True
        Me.LBLfax.Location = New System.Drawing.Point(389, 332)
        Me.LBLfax.Name = "LBLfax"
        Me.LBLfax.Size = New System.Drawing.Size(126, 13)
        Me.LBLfax.TabIndex = 12
        Me.LBLfax.Text = "Fax: +41 (0)00 000 00 01"
        '
        'LBLpn
        '
        Me.LBLpn.AutoSize = True
        Me.LBLpn.Location = New System.Drawing.Point(143, 230)
        Me.LBLpn.Name = "LBLpn"
        Me.LBLpn.Size = New System.Drawing.Size(33, 13)
        Me.LBLpn.TabIndex = 13
        Me.LBLpn.Text = "Label"
        '
        'LBLpv
        '
        Me.LBLpv.AutoSize = True
        Me.LBLpv.Location = New System.Drawing.Point(143, 260)
        Me.LBLpv.Name = "LBLpv"
        Me.LBLpv.Size = New System.Drawing.Size(33, 13)
        Me.LBLpv.TabIndex = 14
        Me.LBLpv.Text = "Label"
        '
        'LBLcr
        '
        Me.LBLcr.AutoSize = True
        Me.LBLcr.Location = New System.Drawing.Point(143, 290)
        Me.LBLcr.Name = "LBLcr"
        Me.LBLcr.Size = New System.Drawing.Size(33, 13)
        Me.LBLcr.TabIndex = 15
        Me.LBLcr.Text = "Label"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(544, 215)
        Me.PictureBox2.TabIndex = 16
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(92, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(397, 195)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 17
        Me.PictureBox1.TabStop = False
        '
        'FRMinfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(568, 389)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.LBLcr)
        Me.Controls.Add(Me.LBLpv)
        Me.Controls.Add(Me.LBLpn)
        Me.Controls.Add(Me.LBLfax)
        Me.Controls.Add(Me.LBLtel)
        Me.Controls.Add(Me.LBLort)
        Me.Controls.Add(Me.LBLstrasse)
        Me.Controls.Add(Me.LBLfirma2)
        Me.Controls.Add(Me.LBLfirma)
        Me.Controls.Add(Me.CBclose)
        Me.Controls.Add(Me.LBLcopiright)
        Me.Controls.Add(Me.LBLprogrammversion)
        Me.Controls.Add(Me.LBLprogrammname)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FRMinfo"
        Me.Text = "Info"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LBLprogrammname As System.Windows.Forms.Label
    Friend WithEvents LBLprogrammversion As System.Windows.Forms.Label
    Friend WithEvents LBLcopiright As System.Windows.Forms.Label
    Friend WithEvents CBclose As System.Windows.Forms.Button
    Friend WithEvents LBLstrasse As System.Windows.Forms.Label
    Friend WithEvents LBLfirma2 As System.Windows.Forms.Label
    Friend WithEvents LBLfirma As System.Windows.Forms.Label
    Friend WithEvents LBLort As System.Windows.Forms.Label
    Friend WithEvents LBLtel As System.Windows.Forms.Label
    Friend WithEvents LBLfax As System.Windows.Forms.Label
    Friend WithEvents LBLpn As System.Windows.Forms.Label
    Friend WithEvents LBLpv As System.Windows.Forms.Label
    Friend WithEvents LBLcr As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class

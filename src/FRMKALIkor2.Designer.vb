<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRMKALIkor2
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRMKALIkor2))
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.CBback = New System.Windows.Forms.Button
        Me.TXTunit = New System.Windows.Forms.TextBox
        Me.TXTEnde = New System.Windows.Forms.TextBox
        Me.TXTAnfang = New System.Windows.Forms.TextBox
        Me.LBLparameter = New System.Windows.Forms.Label
        Me.LBLunit = New System.Windows.Forms.Label
        Me.LBLende = New System.Windows.Forms.Label
        Me.LBLAnfang = New System.Windows.Forms.Label
        Me.TXTparameter = New System.Windows.Forms.TextBox
        Me.LBLlabor = New System.Windows.Forms.Label
        Me.LBLRAMS = New System.Windows.Forms.Label
        Me.TXTlaborwert = New System.Windows.Forms.TextBox
        Me.TXTramswert = New System.Windows.Forms.TextBox
        Me.CBganz = New System.Windows.Forms.Button
        Me.LBLganz = New System.Windows.Forms.Label
        Me.LBLpartiell = New System.Windows.Forms.Label
        Me.LBLparallel = New System.Windows.Forms.Label
        Me.CBpartiell = New System.Windows.Forms.Button
        Me.CBparallel = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(654, 25)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(303, 180)
        Me.TextBox1.TabIndex = 3
        Me.TextBox1.Text = resources.GetString("TextBox1.Text")
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(654, 226)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(303, 180)
        Me.TextBox2.TabIndex = 4
        Me.TextBox2.Text = resources.GetString("TextBox2.Text")
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(654, 427)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(303, 180)
        Me.TextBox3.TabIndex = 5
        Me.TextBox3.Text = resources.GetString("TextBox3.Text")
        '
        'CBback
        '
        Me.CBback.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CBback.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBback.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBback.Location = New System.Drawing.Point(68, 523)
        Me.CBback.Name = "CBback"
        Me.CBback.Size = New System.Drawing.Size(178, 42)
        Me.CBback.TabIndex = 6
        Me.CBback.Text = "zurück"
        Me.CBback.UseVisualStyleBackColor = False
        '
        'TXTunit
        '
        Me.TXTunit.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TXTunit.Location = New System.Drawing.Point(20, 121)
        Me.TXTunit.Name = "TXTunit"
        Me.TXTunit.ReadOnly = True
        Me.TXTunit.Size = New System.Drawing.Size(133, 20)
        Me.TXTunit.TabIndex = 122
        Me.TXTunit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TXTEnde
        '
        Me.TXTEnde.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TXTEnde.Location = New System.Drawing.Point(159, 77)
        Me.TXTEnde.Name = "TXTEnde"
        Me.TXTEnde.ReadOnly = True
        Me.TXTEnde.Size = New System.Drawing.Size(133, 20)
        Me.TXTEnde.TabIndex = 121
        Me.TXTEnde.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TXTAnfang
        '
        Me.TXTAnfang.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TXTAnfang.Location = New System.Drawing.Point(20, 77)
        Me.TXTAnfang.Name = "TXTAnfang"
        Me.TXTAnfang.ReadOnly = True
        Me.TXTAnfang.Size = New System.Drawing.Size(133, 20)
        Me.TXTAnfang.TabIndex = 120
        Me.TXTAnfang.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LBLparameter
        '
        Me.LBLparameter.BackColor = System.Drawing.Color.Silver
        Me.LBLparameter.Location = New System.Drawing.Point(159, 102)
        Me.LBLparameter.Name = "LBLparameter"
        Me.LBLparameter.Size = New System.Drawing.Size(133, 18)
        Me.LBLparameter.TabIndex = 118
        Me.LBLparameter.Text = "Parameter"
        Me.LBLparameter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBLunit
        '
        Me.LBLunit.BackColor = System.Drawing.Color.Silver
        Me.LBLunit.Location = New System.Drawing.Point(20, 102)
        Me.LBLunit.Name = "LBLunit"
        Me.LBLunit.Size = New System.Drawing.Size(133, 18)
        Me.LBLunit.TabIndex = 117
        Me.LBLunit.Text = "Einheit"
        Me.LBLunit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBLende
        '
        Me.LBLende.BackColor = System.Drawing.Color.Silver
        Me.LBLende.Location = New System.Drawing.Point(159, 58)
        Me.LBLende.Name = "LBLende"
        Me.LBLende.Size = New System.Drawing.Size(133, 18)
        Me.LBLende.TabIndex = 116
        Me.LBLende.Text = "Messbereichsende"
        Me.LBLende.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBLAnfang
        '
        Me.LBLAnfang.BackColor = System.Drawing.Color.Silver
        Me.LBLAnfang.Location = New System.Drawing.Point(20, 58)
        Me.LBLAnfang.Name = "LBLAnfang"
        Me.LBLAnfang.Size = New System.Drawing.Size(133, 18)
        Me.LBLAnfang.TabIndex = 115
        Me.LBLAnfang.Text = "Messbereichsanfang"
        Me.LBLAnfang.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TXTparameter
        '
        Me.TXTparameter.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TXTparameter.Location = New System.Drawing.Point(159, 121)
        Me.TXTparameter.Name = "TXTparameter"
        Me.TXTparameter.ReadOnly = True
        Me.TXTparameter.Size = New System.Drawing.Size(133, 20)
        Me.TXTparameter.TabIndex = 124
        Me.TXTparameter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LBLlabor
        '
        Me.LBLlabor.BackColor = System.Drawing.Color.Silver
        Me.LBLlabor.Location = New System.Drawing.Point(20, 217)
        Me.LBLlabor.Name = "LBLlabor"
        Me.LBLlabor.Size = New System.Drawing.Size(133, 18)
        Me.LBLlabor.TabIndex = 125
        Me.LBLlabor.Text = "Laborwert"
        Me.LBLlabor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBLRAMS
        '
        Me.LBLRAMS.BackColor = System.Drawing.Color.Silver
        Me.LBLRAMS.Location = New System.Drawing.Point(159, 217)
        Me.LBLRAMS.Name = "LBLRAMS"
        Me.LBLRAMS.Size = New System.Drawing.Size(133, 18)
        Me.LBLRAMS.TabIndex = 126
        Me.LBLRAMS.Text = "RAMS-Wert"
        Me.LBLRAMS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TXTlaborwert
        '
        Me.TXTlaborwert.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TXTlaborwert.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTlaborwert.Location = New System.Drawing.Point(20, 238)
        Me.TXTlaborwert.Name = "TXTlaborwert"
        Me.TXTlaborwert.Size = New System.Drawing.Size(133, 32)
        Me.TXTlaborwert.TabIndex = 127
        Me.TXTlaborwert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TXTramswert
        '
        Me.TXTramswert.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TXTramswert.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTramswert.Location = New System.Drawing.Point(159, 238)
        Me.TXTramswert.Name = "TXTramswert"
        Me.TXTramswert.Size = New System.Drawing.Size(133, 32)
        Me.TXTramswert.TabIndex = 128
        Me.TXTramswert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CBganz
        '
        Me.CBganz.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CBganz.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBganz.Enabled = False
        Me.CBganz.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBganz.Location = New System.Drawing.Point(20, 278)
        Me.CBganz.Name = "CBganz"
        Me.CBganz.Size = New System.Drawing.Size(272, 42)
        Me.CBganz.TabIndex = 129
        Me.CBganz.Text = "Korrektur der ganzen Kurve"
        Me.CBganz.UseVisualStyleBackColor = False
        '
        'LBLganz
        '
        Me.LBLganz.BackColor = System.Drawing.Color.Silver
        Me.LBLganz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLganz.Location = New System.Drawing.Point(312, 7)
        Me.LBLganz.Name = "LBLganz"
        Me.LBLganz.Size = New System.Drawing.Size(645, 18)
        Me.LBLganz.TabIndex = 130
        Me.LBLganz.Text = "Korrektur der ganzen Kurve"
        Me.LBLganz.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBLpartiell
        '
        Me.LBLpartiell.BackColor = System.Drawing.Color.Silver
        Me.LBLpartiell.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLpartiell.Location = New System.Drawing.Point(312, 208)
        Me.LBLpartiell.Name = "LBLpartiell"
        Me.LBLpartiell.Size = New System.Drawing.Size(645, 18)
        Me.LBLpartiell.TabIndex = 131
        Me.LBLpartiell.Text = "partielle Korrektur"
        Me.LBLpartiell.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBLparallel
        '
        Me.LBLparallel.BackColor = System.Drawing.Color.Silver
        Me.LBLparallel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLparallel.Location = New System.Drawing.Point(312, 409)
        Me.LBLparallel.Name = "LBLparallel"
        Me.LBLparallel.Size = New System.Drawing.Size(645, 18)
        Me.LBLparallel.TabIndex = 132
        Me.LBLparallel.Text = "Parallelverschiebung"
        Me.LBLparallel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CBpartiell
        '
        Me.CBpartiell.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CBpartiell.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBpartiell.Enabled = False
        Me.CBpartiell.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBpartiell.Location = New System.Drawing.Point(20, 326)
        Me.CBpartiell.Name = "CBpartiell"
        Me.CBpartiell.Size = New System.Drawing.Size(272, 42)
        Me.CBpartiell.TabIndex = 133
        Me.CBpartiell.Text = "Partielle Korrektur"
        Me.CBpartiell.UseVisualStyleBackColor = False
        '
        'CBparallel
        '
        Me.CBparallel.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CBparallel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBparallel.Enabled = False
        Me.CBparallel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBparallel.Location = New System.Drawing.Point(20, 374)
        Me.CBparallel.Name = "CBparallel"
        Me.CBparallel.Size = New System.Drawing.Size(272, 42)
        Me.CBparallel.TabIndex = 134
        Me.CBparallel.Text = "Parallelverschiebung"
        Me.CBparallel.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(68, 475)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(178, 42)
        Me.Button1.TabIndex = 135
        Me.Button1.Text = "Abbruch"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(312, 427)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(345, 180)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 2
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(312, 226)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(345, 180)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(312, 25)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(345, 180)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'FRMKALIkor2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1069, 737)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.CBparallel)
        Me.Controls.Add(Me.CBpartiell)
        Me.Controls.Add(Me.LBLparallel)
        Me.Controls.Add(Me.LBLpartiell)
        Me.Controls.Add(Me.LBLganz)
        Me.Controls.Add(Me.CBganz)
        Me.Controls.Add(Me.TXTramswert)
        Me.Controls.Add(Me.TXTlaborwert)
        Me.Controls.Add(Me.LBLRAMS)
        Me.Controls.Add(Me.LBLlabor)
        Me.Controls.Add(Me.TXTparameter)
        Me.Controls.Add(Me.TXTunit)
        Me.Controls.Add(Me.TXTEnde)
        Me.Controls.Add(Me.TXTAnfang)
        Me.Controls.Add(Me.LBLparameter)
        Me.Controls.Add(Me.LBLunit)
        Me.Controls.Add(Me.LBLende)
        Me.Controls.Add(Me.LBLAnfang)
        Me.Controls.Add(Me.CBback)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FRMKALIkor2"
        Me.Text = "Korrektur für den berechneten Wert 2"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents CBback As System.Windows.Forms.Button
    Friend WithEvents TXTunit As System.Windows.Forms.TextBox
    Friend WithEvents TXTEnde As System.Windows.Forms.TextBox
    Friend WithEvents TXTAnfang As System.Windows.Forms.TextBox
    Friend WithEvents LBLparameter As System.Windows.Forms.Label
    Friend WithEvents LBLunit As System.Windows.Forms.Label
    Friend WithEvents LBLende As System.Windows.Forms.Label
    Friend WithEvents LBLAnfang As System.Windows.Forms.Label
    Friend WithEvents TXTparameter As System.Windows.Forms.TextBox
    Friend WithEvents LBLlabor As System.Windows.Forms.Label
    Friend WithEvents LBLRAMS As System.Windows.Forms.Label
    Friend WithEvents TXTlaborwert As System.Windows.Forms.TextBox
    Friend WithEvents TXTramswert As System.Windows.Forms.TextBox
    Friend WithEvents CBganz As System.Windows.Forms.Button
    Friend WithEvents LBLganz As System.Windows.Forms.Label
    Friend WithEvents LBLpartiell As System.Windows.Forms.Label
    Friend WithEvents LBLparallel As System.Windows.Forms.Label
    Friend WithEvents CBpartiell As System.Windows.Forms.Button
    Friend WithEvents CBparallel As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRMAufz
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRMAufz))
        Me.TAB = New System.Windows.Forms.DataGridView
        Me.Uhrzeit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Temp = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Feuchte = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NR = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RR = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GR = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BR = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NK = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RK = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GK = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BK = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.mA = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Produkt = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BW1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.B2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.B3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.CBRAMS = New System.Windows.Forms.Button
        Me.CBinfo = New System.Windows.Forms.Button
        CType(Me.TAB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TAB
        '
        Me.TAB.AllowUserToAddRows = False
        Me.TAB.AllowUserToDeleteRows = False
        Me.TAB.AllowUserToResizeColumns = False
        Me.TAB.AllowUserToResizeRows = False
        Me.TAB.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.TAB.BackgroundColor = System.Drawing.Color.White
        Me.TAB.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Blue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TAB.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.TAB.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.TAB.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Uhrzeit, Me.Temp, Me.Feuchte, Me.NR, Me.RR, Me.GR, Me.BR, Me.NK, Me.RK, Me.GK, Me.BK, Me.mA, Me.Produkt, Me.BW1, Me.B2, Me.B3})
        Me.TAB.GridColor = System.Drawing.Color.Blue
        Me.TAB.Location = New System.Drawing.Point(4, 4)
        Me.TAB.Name = "TAB"
        Me.TAB.ReadOnly = True
        Me.TAB.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        Me.TAB.RowTemplate.ReadOnly = True
        Me.TAB.Size = New System.Drawing.Size(1015, 600)
        Me.TAB.TabIndex = 0
        '
        'Uhrzeit
        '
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Uhrzeit.DefaultCellStyle = DataGridViewCellStyle2
        Me.Uhrzeit.Frozen = True
        Me.Uhrzeit.HeaderText = "Uhrzeit"
        Me.Uhrzeit.Name = "Uhrzeit"
        Me.Uhrzeit.ReadOnly = True
        Me.Uhrzeit.Width = 60
        '
        'Temp
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Temp.DefaultCellStyle = DataGridViewCellStyle3
        Me.Temp.Frozen = True
        Me.Temp.HeaderText = "Temp."
        Me.Temp.Name = "Temp"
        Me.Temp.ReadOnly = True
        Me.Temp.Width = 40
        '
        'Feuchte
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Feuchte.DefaultCellStyle = DataGridViewCellStyle4
        Me.Feuchte.Frozen = True
        Me.Feuchte.HeaderText = "rel.Feuchte"
        Me.Feuchte.Name = "Feuchte"
        Me.Feuchte.ReadOnly = True
        Me.Feuchte.Width = 40
        '
        'NR
        '
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.NR.DefaultCellStyle = DataGridViewCellStyle5
        Me.NR.Frozen = True
        Me.NR.HeaderText = "NIR-Refl."
        Me.NR.Name = "NR"
        Me.NR.ReadOnly = True
        Me.NR.Width = 60
        '
        'RR
        '
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.RR.DefaultCellStyle = DataGridViewCellStyle6
        Me.RR.Frozen = True
        Me.RR.HeaderText = "Rot-Refl."
        Me.RR.Name = "RR"
        Me.RR.ReadOnly = True
        Me.RR.Width = 60
        '
        'GR
        '
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.GR.DefaultCellStyle = DataGridViewCellStyle7
        Me.GR.Frozen = True
        Me.GR.HeaderText = "Grün-Refl."
        Me.GR.Name = "GR"
        Me.GR.ReadOnly = True
        Me.GR.Width = 60
        '
        'BR
        '
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.BR.DefaultCellStyle = DataGridViewCellStyle8
        Me.BR.Frozen = True
        Me.BR.HeaderText = "Blau-Refl."
        Me.BR.Name = "BR"
        Me.BR.ReadOnly = True
        Me.BR.Width = 60
        '
        'NK
        '
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.NK.DefaultCellStyle = DataGridViewCellStyle9
        Me.NK.Frozen = True
        Me.NK.HeaderText = "NIR-Konz."
        Me.NK.Name = "NK"
        Me.NK.ReadOnly = True
        Me.NK.Width = 60
        '
        'RK
        '
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.RK.DefaultCellStyle = DataGridViewCellStyle10
        Me.RK.Frozen = True
        Me.RK.HeaderText = "Rot-Konz."
        Me.RK.Name = "RK"
        Me.RK.ReadOnly = True
        Me.RK.Width = 60
        '
        'GK
        '
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.GK.DefaultCellStyle = DataGridViewCellStyle11
        Me.GK.Frozen = True
        Me.GK.HeaderText = "Grün-Konz."
        Me.GK.Name = "GK"
        Me.GK.ReadOnly = True
        Me.GK.Width = 60
        '
        'BK
        '
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.BK.DefaultCellStyle = DataGridViewCellStyle12
        Me.BK.Frozen = True
        Me.BK.HeaderText = "Blau-Konz."
        Me.BK.Name = "BK"
        Me.BK.ReadOnly = True
        Me.BK.Width = 60
        '
        'mA
        '
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.mA.DefaultCellStyle = DataGridViewCellStyle13
        Me.mA.Frozen = True
        Me.mA.HeaderText = "ext.mA"
        Me.mA.Name = "mA"
        Me.mA.ReadOnly = True
        Me.mA.Width = 60
        '
        'Produkt
        '
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Produkt.DefaultCellStyle = DataGridViewCellStyle14
        Me.Produkt.Frozen = True
        Me.Produkt.HeaderText = "Produkt"
        Me.Produkt.Name = "Produkt"
        Me.Produkt.ReadOnly = True
        '
        'BW1
        '
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.BW1.DefaultCellStyle = DataGridViewCellStyle15
        Me.BW1.Frozen = True
        Me.BW1.HeaderText = "ber.Wert1"
        Me.BW1.Name = "BW1"
        Me.BW1.ReadOnly = True
        Me.BW1.Width = 60
        '
        'B2
        '
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.B2.DefaultCellStyle = DataGridViewCellStyle16
        Me.B2.Frozen = True
        Me.B2.HeaderText = "ber.Wert2"
        Me.B2.Name = "B2"
        Me.B2.ReadOnly = True
        Me.B2.Width = 60
        '
        'B3
        '
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.B3.DefaultCellStyle = DataGridViewCellStyle17
        Me.B3.Frozen = True
        Me.B3.HeaderText = "ber.Wert3"
        Me.B3.Name = "B3"
        Me.B3.ReadOnly = True
        Me.B3.Width = 60
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFileDialog1"
        '
        'CBRAMS
        '
        Me.CBRAMS.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CBRAMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBRAMS.Location = New System.Drawing.Point(12, 606)
        Me.CBRAMS.Name = "CBRAMS"
        Me.CBRAMS.Size = New System.Drawing.Size(158, 34)
        Me.CBRAMS.TabIndex = 4
        Me.CBRAMS.Text = "zurück zur RAMS-Konfuguration"
        Me.CBRAMS.UseVisualStyleBackColor = False
        '
        'CBinfo
        '
        Me.CBinfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CBinfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBinfo.Location = New System.Drawing.Point(193, 606)
        Me.CBinfo.Name = "CBinfo"
        Me.CBinfo.Size = New System.Drawing.Size(158, 34)
        Me.CBinfo.TabIndex = 5
        Me.CBinfo.Text = "Info"
        Me.CBinfo.UseVisualStyleBackColor = False
        '
        'FRMAufz
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1039, 783)
        Me.Controls.Add(Me.CBinfo)
        Me.Controls.Add(Me.CBRAMS)
        Me.Controls.Add(Me.TAB)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FRMAufz"
        Me.Text = "Aufgezeichnete Daten"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.TAB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TAB As System.Windows.Forms.DataGridView
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Uhrzeit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Temp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Feuchte As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NK As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RK As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GK As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BK As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Produkt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BW1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents B2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents B3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CBRAMS As System.Windows.Forms.Button
    Friend WithEvents CBinfo As System.Windows.Forms.Button
End Class

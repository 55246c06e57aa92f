Partial Class RAMSBASIC
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RAMSBASIC))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LBLmesswerte = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.T9 = New System.Windows.Forms.Label
        Me.SP9 = New System.Windows.Forms.Label
        Me.T8 = New System.Windows.Forms.Label
        Me.SP8 = New System.Windows.Forms.Label
        Me.T7 = New System.Windows.Forms.Label
        Me.SP7 = New System.Windows.Forms.Label
        Me.T6 = New System.Windows.Forms.Label
        Me.SP6 = New System.Windows.Forms.Label
        Me.T5 = New System.Windows.Forms.Label
        Me.SP5 = New System.Windows.Forms.Label
        Me.T4 = New System.Windows.Forms.Label
        Me.SP4 = New System.Windows.Forms.Label
        Me.T3 = New System.Windows.Forms.Label
        Me.SP3 = New System.Windows.Forms.Label
        Me.T2 = New System.Windows.Forms.Label
        Me.SP2 = New System.Windows.Forms.Label
        Me.T1 = New System.Windows.Forms.Label
        Me.SP1 = New System.Windows.Forms.Label
        Me.LBLexmA = New System.Windows.Forms.Label
        Me.TXTmwexmA = New System.Windows.Forms.TextBox
        Me.LBLBK = New System.Windows.Forms.Label
        Me.TXTmwbk = New System.Windows.Forms.TextBox
        Me.LBLGK = New System.Windows.Forms.Label
        Me.TXTmwgk = New System.Windows.Forms.TextBox
        Me.LBLRK = New System.Windows.Forms.Label
        Me.TXTmwrk = New System.Windows.Forms.TextBox
        Me.LBLNK = New System.Windows.Forms.Label
        Me.TXTmwnk = New System.Windows.Forms.TextBox
        Me.LBLBR = New System.Windows.Forms.Label
        Me.TXTmwbr = New System.Windows.Forms.TextBox
        Me.LBLGR = New System.Windows.Forms.Label
        Me.TXTmwgr = New System.Windows.Forms.TextBox
        Me.LBLRR = New System.Windows.Forms.Label
        Me.TXTmwrr = New System.Windows.Forms.TextBox
        Me.LBLNR = New System.Windows.Forms.Label
        Me.TXTMWNR = New System.Windows.Forms.TextBox
        Me.LBLparameter = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.C1 = New System.Windows.Forms.Button
        Me.CBproduktdatenlesen = New System.Windows.Forms.Button
        Me.CBProduktdatenschreiben = New System.Windows.Forms.Button
        Me.CBmA = New System.Windows.Forms.Button
        Me.TXTmA = New System.Windows.Forms.TextBox
        Me.CBnull = New System.Windows.Forms.Button
        Me.CBSystemdaten = New System.Windows.Forms.Button
        Me.CBansehen = New System.Windows.Forms.Button
        Me.CBaufzeichnen = New System.Windows.Forms.Button
        Me.CBlesen = New System.Windows.Forms.Button
        Me.CBzykl = New System.Windows.Forms.Button
        Me.Com1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.TXTfremdlicht = New System.Windows.Forms.TextBox
        Me.LBLFremdlicht = New System.Windows.Forms.Label
        Me.TXTtemperatur = New System.Windows.Forms.TextBox
        Me.LBLTemperatur = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.LBLfeuchtealarm = New System.Windows.Forms.Label
        Me.TXTfeuchteam = New System.Windows.Forms.TextBox
        Me.TXTam = New System.Windows.Forms.TextBox
        Me.LBLletzt = New System.Windows.Forms.Label
        Me.CBfeuchtealarmzur = New System.Windows.Forms.Button
        Me.CBfeuchtealarmaktivieren = New System.Windows.Forms.Button
        Me.TXTfeuchte = New System.Windows.Forms.TextBox
        Me.LBLfeuchte = New System.Windows.Forms.Label
        Me.TXTfeuchtealarm = New System.Windows.Forms.TextBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.CBbetriebsart = New System.Windows.Forms.Button
        Me.TXTbetriebsart = New System.Windows.Forms.TextBox
        Me.LBLbetriebsart = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.TXTmessstelle = New System.Windows.Forms.TextBox
        Me.TXTgeaendertam = New System.Windows.Forms.TextBox
        Me.TXTgeaendertvon = New System.Windows.Forms.TextBox
        Me.TXTerstelltam = New System.Windows.Forms.TextBox
        Me.TXTerstelltvon = New System.Windows.Forms.TextBox
        Me.LBLgeaendertam = New System.Windows.Forms.Label
        Me.LBLgeaendertvon = New System.Windows.Forms.Label
        Me.LBLerstelltam = New System.Windows.Forms.Label
        Me.LBLerstelltvon = New System.Windows.Forms.Label
        Me.LBLmessstelle = New System.Windows.Forms.Label
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.TXTprozessor = New System.Windows.Forms.TextBox
        Me.LBLprozessor = New System.Windows.Forms.Label
        Me.Button6 = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TXTsoftware = New System.Windows.Forms.TextBox
        Me.LBLsoftware = New System.Windows.Forms.Label
        Me.TXTseriennummer = New System.Windows.Forms.TextBox
        Me.LBLseriennummer = New System.Windows.Forms.Label
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.CBkali3 = New System.Windows.Forms.Button
        Me.CBkali2 = New System.Windows.Forms.Button
        Me.CBkali1 = New System.Windows.Forms.Button
        Me.TXTkali = New System.Windows.Forms.TextBox
        Me.CBkali = New System.Windows.Forms.Button
        Me.LBLident = New System.Windows.Forms.Label
        Me.TXTident = New System.Windows.Forms.TextBox
        Me.LBLverbindungsstatus = New System.Windows.Forms.Label
        Me.TXTverbindungsstatus = New System.Windows.Forms.TextBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.CBkorr3 = New System.Windows.Forms.Button
        Me.CBkorr2 = New System.Windows.Forms.Button
        Me.CBkorr1 = New System.Windows.Forms.Button
        Me.Para3 = New System.Windows.Forms.TextBox
        Me.Einheit3 = New System.Windows.Forms.TextBox
        Me.KMW3 = New System.Windows.Forms.TextBox
        Me.MBE3 = New System.Windows.Forms.TextBox
        Me.MBA3 = New System.Windows.Forms.TextBox
        Me.KRU3 = New System.Windows.Forms.TextBox
        Me.Para2 = New System.Windows.Forms.TextBox
        Me.Einheit2 = New System.Windows.Forms.TextBox
        Me.KMW2 = New System.Windows.Forms.TextBox
        Me.MBE2 = New System.Windows.Forms.TextBox
        Me.MBA2 = New System.Windows.Forms.TextBox
        Me.KRU2 = New System.Windows.Forms.TextBox
        Me.Para1 = New System.Windows.Forms.TextBox
        Me.Einheit1 = New System.Windows.Forms.TextBox
        Me.KMW1 = New System.Windows.Forms.TextBox
        Me.MBE1 = New System.Windows.Forms.TextBox
        Me.MBA1 = New System.Windows.Forms.TextBox
        Me.KRU1 = New System.Windows.Forms.TextBox
        Me.LBLber3 = New System.Windows.Forms.Label
        Me.LBLber2 = New System.Windows.Forms.Label
        Me.LBLparam = New System.Windows.Forms.Label
        Me.LBLeinheit = New System.Windows.Forms.Label
        Me.LBLmw = New System.Windows.Forms.Label
        Me.LBLende = New System.Windows.Forms.Label
        Me.LBLanfang = New System.Windows.Forms.Label
        Me.LBLRAMSunits = New System.Windows.Forms.Label
        Me.LBLber1 = New System.Windows.Forms.Label
        Me.TAB1 = New System.Windows.Forms.DataGridView
        Me.Produkt = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nummer = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NR = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TNR = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RR = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TRR = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GR = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TGR = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BR = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TBR = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NK = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TNK = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RK = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TRK = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GK = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TGK = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BK = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TBK = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.exmA = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TexmA = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CMenu1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CMneuesProdukt = New System.Windows.Forms.ToolStripMenuItem
        Me.CMaendern = New System.Windows.Forms.ToolStripMenuItem
        Me.CMloeschen = New System.Windows.Forms.ToolStripMenuItem
        Me.CMZeileloeschen = New System.Windows.Forms.ToolStripMenuItem
        Me.CMuebernehmen = New System.Windows.Forms.ToolStripMenuItem
        Me.CMalleuebernehmen = New System.Windows.Forms.ToolStripMenuItem
        Me.CMSPmanuell = New System.Windows.Forms.ToolStripMenuItem
        Me.CMschaltverhalten = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.LSTbedingung = New System.Windows.Forms.ListBox
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.LSTmA = New System.Windows.Forms.ListBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.LBLKALI = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        CType(Me.TAB1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMenu1.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.LBLmesswerte)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.T9)
        Me.Panel1.Controls.Add(Me.SP9)
        Me.Panel1.Controls.Add(Me.T8)
        Me.Panel1.Controls.Add(Me.SP8)
        Me.Panel1.Controls.Add(Me.T7)
        Me.Panel1.Controls.Add(Me.SP7)
        Me.Panel1.Controls.Add(Me.T6)
        Me.Panel1.Controls.Add(Me.SP6)
        Me.Panel1.Controls.Add(Me.T5)
        Me.Panel1.Controls.Add(Me.SP5)
        Me.Panel1.Controls.Add(Me.T4)
        Me.Panel1.Controls.Add(Me.SP4)
        Me.Panel1.Controls.Add(Me.T3)
        Me.Panel1.Controls.Add(Me.SP3)
        Me.Panel1.Controls.Add(Me.T2)
        Me.Panel1.Controls.Add(Me.SP2)
        Me.Panel1.Controls.Add(Me.T1)
        Me.Panel1.Controls.Add(Me.SP1)
        Me.Panel1.Controls.Add(Me.LBLexmA)
        Me.Panel1.Controls.Add(Me.TXTmwexmA)
        Me.Panel1.Controls.Add(Me.LBLBK)
        Me.Panel1.Controls.Add(Me.TXTmwbk)
        Me.Panel1.Controls.Add(Me.LBLGK)
        Me.Panel1.Controls.Add(Me.TXTmwgk)
        Me.Panel1.Controls.Add(Me.LBLRK)
        Me.Panel1.Controls.Add(Me.TXTmwrk)
        Me.Panel1.Controls.Add(Me.LBLNK)
        Me.Panel1.Controls.Add(Me.TXTmwnk)
        Me.Panel1.Controls.Add(Me.LBLBR)
        Me.Panel1.Controls.Add(Me.TXTmwbr)
        Me.Panel1.Controls.Add(Me.LBLGR)
        Me.Panel1.Controls.Add(Me.TXTmwgr)
        Me.Panel1.Controls.Add(Me.LBLRR)
        Me.Panel1.Controls.Add(Me.TXTmwrr)
        Me.Panel1.Controls.Add(Me.LBLNR)
        Me.Panel1.Controls.Add(Me.TXTMWNR)
        Me.Panel1.Controls.Add(Me.LBLparameter)
        Me.Panel1.Location = New System.Drawing.Point(7, 156)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(850, 92)
        Me.Panel1.TabIndex = 0
        '
        'LBLmesswerte
        '
        Me.LBLmesswerte.BackColor = System.Drawing.Color.Silver
        Me.LBLmesswerte.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLmesswerte.Location = New System.Drawing.Point(32, 45)
        Me.LBLmesswerte.Name = "LBLmesswerte"
        Me.LBLmesswerte.Size = New System.Drawing.Size(92, 20)
        Me.LBLmesswerte.TabIndex = 58
        Me.LBLmesswerte.Text = "Messwerte"
        Me.LBLmesswerte.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Silver
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(32, 68)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(92, 18)
        Me.Label21.TabIndex = 57
        Me.Label21.Text = "Produkt"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Silver
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(2, 68)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(26, 18)
        Me.Label19.TabIndex = 55
        Me.Label19.Text = "Nr."
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'T9
        '
        Me.T9.BackColor = System.Drawing.Color.Silver
        Me.T9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T9.Location = New System.Drawing.Point(809, 68)
        Me.T9.Name = "T9"
        Me.T9.Size = New System.Drawing.Size(36, 18)
        Me.T9.TabIndex = 54
        Me.T9.Text = "Tol."
        Me.T9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SP9
        '
        Me.SP9.BackColor = System.Drawing.Color.Silver
        Me.SP9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SP9.Location = New System.Drawing.Point(769, 68)
        Me.SP9.Name = "SP9"
        Me.SP9.Size = New System.Drawing.Size(36, 18)
        Me.SP9.TabIndex = 53
        Me.SP9.Text = "SP"
        Me.SP9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'T8
        '
        Me.T8.BackColor = System.Drawing.Color.Silver
        Me.T8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T8.Location = New System.Drawing.Point(728, 68)
        Me.T8.Name = "T8"
        Me.T8.Size = New System.Drawing.Size(36, 18)
        Me.T8.TabIndex = 52
        Me.T8.Text = "Tol."
        Me.T8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SP8
        '
        Me.SP8.BackColor = System.Drawing.Color.Silver
        Me.SP8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SP8.Location = New System.Drawing.Point(688, 68)
        Me.SP8.Name = "SP8"
        Me.SP8.Size = New System.Drawing.Size(36, 18)
        Me.SP8.TabIndex = 51
        Me.SP8.Text = "SP"
        Me.SP8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'T7
        '
        Me.T7.BackColor = System.Drawing.Color.Silver
        Me.T7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T7.Location = New System.Drawing.Point(649, 68)
        Me.T7.Name = "T7"
        Me.T7.Size = New System.Drawing.Size(36, 18)
        Me.T7.TabIndex = 50
        Me.T7.Text = "Tol."
        Me.T7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SP7
        '
        Me.SP7.BackColor = System.Drawing.Color.Silver
        Me.SP7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SP7.Location = New System.Drawing.Point(609, 68)
        Me.SP7.Name = "SP7"
        Me.SP7.Size = New System.Drawing.Size(36, 18)
        Me.SP7.TabIndex = 49
        Me.SP7.Text = "SP"
        Me.SP7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'T6
        '
        Me.T6.BackColor = System.Drawing.Color.Silver
        Me.T6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T6.Location = New System.Drawing.Point(569, 68)
        Me.T6.Name = "T6"
        Me.T6.Size = New System.Drawing.Size(36, 18)
        Me.T6.TabIndex = 48
        Me.T6.Text = "Tol."
        Me.T6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SP6
        '
        Me.SP6.BackColor = System.Drawing.Color.Silver
        Me.SP6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SP6.Location = New System.Drawing.Point(529, 68)
        Me.SP6.Name = "SP6"
        Me.SP6.Size = New System.Drawing.Size(36, 18)
        Me.SP6.TabIndex = 47
        Me.SP6.Text = "SP"
        Me.SP6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'T5
        '
        Me.T5.BackColor = System.Drawing.Color.Silver
        Me.T5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T5.Location = New System.Drawing.Point(489, 68)
        Me.T5.Name = "T5"
        Me.T5.Size = New System.Drawing.Size(36, 18)
        Me.T5.TabIndex = 46
        Me.T5.Text = "Tol."
        Me.T5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SP5
        '
        Me.SP5.BackColor = System.Drawing.Color.Silver
        Me.SP5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SP5.Location = New System.Drawing.Point(449, 68)
        Me.SP5.Name = "SP5"
        Me.SP5.Size = New System.Drawing.Size(36, 18)
        Me.SP5.TabIndex = 45
        Me.SP5.Text = "SP"
        Me.SP5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'T4
        '
        Me.T4.BackColor = System.Drawing.Color.Silver
        Me.T4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T4.Location = New System.Drawing.Point(409, 68)
        Me.T4.Name = "T4"
        Me.T4.Size = New System.Drawing.Size(36, 18)
        Me.T4.TabIndex = 44
        Me.T4.Text = "Tol."
        Me.T4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SP4
        '
        Me.SP4.BackColor = System.Drawing.Color.Silver
        Me.SP4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SP4.Location = New System.Drawing.Point(369, 68)
        Me.SP4.Name = "SP4"
        Me.SP4.Size = New System.Drawing.Size(36, 18)
        Me.SP4.TabIndex = 43
        Me.SP4.Text = "SP"
        Me.SP4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'T3
        '
        Me.T3.BackColor = System.Drawing.Color.Silver
        Me.T3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T3.Location = New System.Drawing.Point(329, 68)
        Me.T3.Name = "T3"
        Me.T3.Size = New System.Drawing.Size(36, 18)
        Me.T3.TabIndex = 42
        Me.T3.Text = "Tol."
        Me.T3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SP3
        '
        Me.SP3.BackColor = System.Drawing.Color.Silver
        Me.SP3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SP3.Location = New System.Drawing.Point(289, 68)
        Me.SP3.Name = "SP3"
        Me.SP3.Size = New System.Drawing.Size(36, 18)
        Me.SP3.TabIndex = 41
        Me.SP3.Text = "SP"
        Me.SP3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'T2
        '
        Me.T2.BackColor = System.Drawing.Color.Silver
        Me.T2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T2.Location = New System.Drawing.Point(249, 68)
        Me.T2.Name = "T2"
        Me.T2.Size = New System.Drawing.Size(36, 18)
        Me.T2.TabIndex = 40
        Me.T2.Text = "Tol."
        Me.T2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SP2
        '
        Me.SP2.BackColor = System.Drawing.Color.Silver
        Me.SP2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SP2.Location = New System.Drawing.Point(209, 68)
        Me.SP2.Name = "SP2"
        Me.SP2.Size = New System.Drawing.Size(36, 18)
        Me.SP2.TabIndex = 39
        Me.SP2.Text = "SP"
        Me.SP2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'T1
        '
        Me.T1.BackColor = System.Drawing.Color.Silver
        Me.T1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T1.Location = New System.Drawing.Point(169, 68)
        Me.T1.Name = "T1"
        Me.T1.Size = New System.Drawing.Size(36, 18)
        Me.T1.TabIndex = 38
        Me.T1.Text = "Tol."
        Me.T1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SP1
        '
        Me.SP1.BackColor = System.Drawing.Color.Silver
        Me.SP1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SP1.Location = New System.Drawing.Point(129, 68)
        Me.SP1.Name = "SP1"
        Me.SP1.Size = New System.Drawing.Size(36, 18)
        Me.SP1.TabIndex = 37
        Me.SP1.Text = "SP"
        Me.SP1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBLexmA
        '
        Me.LBLexmA.BackColor = System.Drawing.Color.Silver
        Me.LBLexmA.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLexmA.Location = New System.Drawing.Point(770, 24)
        Me.LBLexmA.Name = "LBLexmA"
        Me.LBLexmA.Size = New System.Drawing.Size(75, 18)
        Me.LBLexmA.TabIndex = 36
        Me.LBLexmA.Text = "Ext. mA"
        Me.LBLexmA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TXTmwexmA
        '
        Me.TXTmwexmA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TXTmwexmA.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTmwexmA.Location = New System.Drawing.Point(769, 45)
        Me.TXTmwexmA.Name = "TXTmwexmA"
        Me.TXTmwexmA.ReadOnly = True
        Me.TXTmwexmA.Size = New System.Drawing.Size(76, 20)
        Me.TXTmwexmA.TabIndex = 35
        Me.TXTmwexmA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LBLBK
        '
        Me.LBLBK.BackColor = System.Drawing.Color.Silver
        Me.LBLBK.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLBK.Location = New System.Drawing.Point(690, 24)
        Me.LBLBK.Name = "LBLBK"
        Me.LBLBK.Size = New System.Drawing.Size(75, 18)
        Me.LBLBK.TabIndex = 34
        Me.LBLBK.Text = "Blau-Konz."
        Me.LBLBK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TXTmwbk
        '
        Me.TXTmwbk.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TXTmwbk.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTmwbk.Location = New System.Drawing.Point(689, 45)
        Me.TXTmwbk.Name = "TXTmwbk"
        Me.TXTmwbk.ReadOnly = True
        Me.TXTmwbk.Size = New System.Drawing.Size(77, 20)
        Me.TXTmwbk.TabIndex = 33
        Me.TXTmwbk.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LBLGK
        '
        Me.LBLGK.BackColor = System.Drawing.Color.Silver
        Me.LBLGK.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLGK.Location = New System.Drawing.Point(610, 24)
        Me.LBLGK.Name = "LBLGK"
        Me.LBLGK.Size = New System.Drawing.Size(75, 18)
        Me.LBLGK.TabIndex = 32
        Me.LBLGK.Text = "Grün-Konz."
        Me.LBLGK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TXTmwgk
        '
        Me.TXTmwgk.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TXTmwgk.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTmwgk.Location = New System.Drawing.Point(609, 45)
        Me.TXTmwgk.Name = "TXTmwgk"
        Me.TXTmwgk.ReadOnly = True
        Me.TXTmwgk.Size = New System.Drawing.Size(77, 20)
        Me.TXTmwgk.TabIndex = 31
        Me.TXTmwgk.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LBLRK
        '
        Me.LBLRK.BackColor = System.Drawing.Color.Silver
        Me.LBLRK.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLRK.Location = New System.Drawing.Point(530, 24)
        Me.LBLRK.Name = "LBLRK"
        Me.LBLRK.Size = New System.Drawing.Size(75, 18)
        Me.LBLRK.TabIndex = 30
        Me.LBLRK.Text = "Rot-Konz."
        Me.LBLRK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TXTmwrk
        '
        Me.TXTmwrk.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TXTmwrk.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTmwrk.Location = New System.Drawing.Point(529, 45)
        Me.TXTmwrk.Name = "TXTmwrk"
        Me.TXTmwrk.ReadOnly = True
        Me.TXTmwrk.Size = New System.Drawing.Size(77, 20)
        Me.TXTmwrk.TabIndex = 29
        Me.TXTmwrk.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LBLNK
        '
        Me.LBLNK.BackColor = System.Drawing.Color.Silver
        Me.LBLNK.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLNK.Location = New System.Drawing.Point(450, 24)
        Me.LBLNK.Name = "LBLNK"
        Me.LBLNK.Size = New System.Drawing.Size(75, 18)
        Me.LBLNK.TabIndex = 28
        Me.LBLNK.Text = "NIR-Konz."
        Me.LBLNK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TXTmwnk
        '
        Me.TXTmwnk.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TXTmwnk.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTmwnk.Location = New System.Drawing.Point(449, 45)
        Me.TXTmwnk.Name = "TXTmwnk"
        Me.TXTmwnk.ReadOnly = True
        Me.TXTmwnk.Size = New System.Drawing.Size(77, 20)
        Me.TXTmwnk.TabIndex = 27
        Me.TXTmwnk.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LBLBR
        '
        Me.LBLBR.BackColor = System.Drawing.Color.Silver
        Me.LBLBR.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLBR.Location = New System.Drawing.Point(370, 24)
        Me.LBLBR.Name = "LBLBR"
        Me.LBLBR.Size = New System.Drawing.Size(75, 18)
        Me.LBLBR.TabIndex = 26
        Me.LBLBR.Text = "Blau-Refl."
        Me.LBLBR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TXTmwbr
        '
        Me.TXTmwbr.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TXTmwbr.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTmwbr.Location = New System.Drawing.Point(369, 45)
        Me.TXTmwbr.Name = "TXTmwbr"
        Me.TXTmwbr.ReadOnly = True
        Me.TXTmwbr.Size = New System.Drawing.Size(77, 20)
        Me.TXTmwbr.TabIndex = 25
        Me.TXTmwbr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LBLGR
        '
        Me.LBLGR.BackColor = System.Drawing.Color.Silver
        Me.LBLGR.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLGR.Location = New System.Drawing.Point(290, 24)
        Me.LBLGR.Name = "LBLGR"
        Me.LBLGR.Size = New System.Drawing.Size(75, 18)
        Me.LBLGR.TabIndex = 24
        Me.LBLGR.Text = "Grün-Refl."
        Me.LBLGR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TXTmwgr
        '
        Me.TXTmwgr.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TXTmwgr.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTmwgr.Location = New System.Drawing.Point(289, 45)
        Me.TXTmwgr.Name = "TXTmwgr"
        Me.TXTmwgr.ReadOnly = True
        Me.TXTmwgr.Size = New System.Drawing.Size(77, 20)
        Me.TXTmwgr.TabIndex = 23
        Me.TXTmwgr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LBLRR
        '
        Me.LBLRR.BackColor = System.Drawing.Color.Silver
        Me.LBLRR.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLRR.Location = New System.Drawing.Point(210, 24)
        Me.LBLRR.Name = "LBLRR"
        Me.LBLRR.Size = New System.Drawing.Size(75, 18)
        Me.LBLRR.TabIndex = 22
        Me.LBLRR.Text = "Rot-Refl."
        Me.LBLRR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TXTmwrr
        '
        Me.TXTmwrr.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TXTmwrr.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTmwrr.Location = New System.Drawing.Point(209, 45)
        Me.TXTmwrr.Name = "TXTmwrr"
        Me.TXTmwrr.ReadOnly = True
        Me.TXTmwrr.Size = New System.Drawing.Size(77, 20)
        Me.TXTmwrr.TabIndex = 21
        Me.TXTmwrr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LBLNR
        '
        Me.LBLNR.BackColor = System.Drawing.Color.Silver
        Me.LBLNR.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLNR.Location = New System.Drawing.Point(130, 24)
        Me.LBLNR.Name = "LBLNR"
        Me.LBLNR.Size = New System.Drawing.Size(75, 18)
        Me.LBLNR.TabIndex = 12
        Me.LBLNR.Text = "NIR-Refl."
        Me.LBLNR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TXTMWNR
        '
        Me.TXTMWNR.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TXTMWNR.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTMWNR.Location = New System.Drawing.Point(129, 45)
        Me.TXTMWNR.Name = "TXTMWNR"
        Me.TXTMWNR.ReadOnly = True
        Me.TXTMWNR.Size = New System.Drawing.Size(77, 20)
        Me.TXTMWNR.TabIndex = 11
        Me.TXTMWNR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LBLparameter
        '
        Me.LBLparameter.BackColor = System.Drawing.Color.Silver
        Me.LBLparameter.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLparameter.Location = New System.Drawing.Point(130, 3)
        Me.LBLparameter.Name = "LBLparameter"
        Me.LBLparameter.Size = New System.Drawing.Size(715, 21)
        Me.LBLparameter.TabIndex = 9
        Me.LBLparameter.Text = "Parmeter"
        Me.LBLparameter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.C1)
        Me.Panel2.Controls.Add(Me.CBproduktdatenlesen)
        Me.Panel2.Controls.Add(Me.CBProduktdatenschreiben)
        Me.Panel2.Controls.Add(Me.CBmA)
        Me.Panel2.Controls.Add(Me.TXTmA)
        Me.Panel2.Controls.Add(Me.CBnull)
        Me.Panel2.Controls.Add(Me.CBSystemdaten)
        Me.Panel2.Controls.Add(Me.CBansehen)
        Me.Panel2.Controls.Add(Me.CBaufzeichnen)
        Me.Panel2.Controls.Add(Me.CBlesen)
        Me.Panel2.Controls.Add(Me.CBzykl)
        Me.Panel2.Location = New System.Drawing.Point(7, 418)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(850, 83)
        Me.Panel2.TabIndex = 1
        '
        'C1
        '
        Me.C1.BackColor = System.Drawing.Color.Green
        Me.C1.Font = New System.Drawing.Font("Script MT Bold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1.Location = New System.Drawing.Point(143, 4)
        Me.C1.Name = "C1"
        Me.C1.Size = New System.Drawing.Size(33, 33)
        Me.C1.TabIndex = 30
        Me.C1.Text = "i"
        Me.C1.UseVisualStyleBackColor = False
        '
        'CBproduktdatenlesen
        '
        Me.CBproduktdatenlesen.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CBproduktdatenlesen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBproduktdatenlesen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBproduktdatenlesen.Location = New System.Drawing.Point(537, 43)
        Me.CBproduktdatenlesen.Name = "CBproduktdatenlesen"
        Me.CBproduktdatenlesen.Size = New System.Drawing.Size(158, 34)
        Me.CBproduktdatenlesen.TabIndex = 29
        Me.CBproduktdatenlesen.Text = "Produktdaten vom RAMS lesen"
        Me.CBproduktdatenlesen.UseVisualStyleBackColor = False
        '
        'CBProduktdatenschreiben
        '
        Me.CBProduktdatenschreiben.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CBProduktdatenschreiben.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBProduktdatenschreiben.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBProduktdatenschreiben.Location = New System.Drawing.Point(537, 3)
        Me.CBProduktdatenschreiben.Name = "CBProduktdatenschreiben"
        Me.CBProduktdatenschreiben.Size = New System.Drawing.Size(158, 34)
        Me.CBProduktdatenschreiben.TabIndex = 28
        Me.CBProduktdatenschreiben.Text = "Produktdaten zum RAMS schreiben"
        Me.CBProduktdatenschreiben.UseVisualStyleBackColor = False
        '
        'CBmA
        '
        Me.CBmA.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CBmA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBmA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBmA.Location = New System.Drawing.Point(700, 3)
        Me.CBmA.Name = "CBmA"
        Me.CBmA.Size = New System.Drawing.Size(140, 34)
        Me.CBmA.TabIndex = 27
        Me.CBmA.Text = "mA-Ausgang"
        Me.CBmA.UseVisualStyleBackColor = False
        '
        'TXTmA
        '
        Me.TXTmA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TXTmA.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTmA.Location = New System.Drawing.Point(703, 41)
        Me.TXTmA.Multiline = True
        Me.TXTmA.Name = "TXTmA"
        Me.TXTmA.ReadOnly = True
        Me.TXTmA.Size = New System.Drawing.Size(135, 35)
        Me.TXTmA.TabIndex = 26
        Me.TXTmA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CBnull
        '
        Me.CBnull.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CBnull.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBnull.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBnull.Location = New System.Drawing.Point(375, 43)
        Me.CBnull.Name = "CBnull"
        Me.CBnull.Size = New System.Drawing.Size(158, 34)
        Me.CBnull.TabIndex = 5
        Me.CBnull.Text = "Nullpunkt einstellen"
        Me.CBnull.UseVisualStyleBackColor = False
        '
        'CBSystemdaten
        '
        Me.CBSystemdaten.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CBSystemdaten.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBSystemdaten.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBSystemdaten.Location = New System.Drawing.Point(375, 3)
        Me.CBSystemdaten.Name = "CBSystemdaten"
        Me.CBSystemdaten.Size = New System.Drawing.Size(158, 34)
        Me.CBSystemdaten.TabIndex = 4
        Me.CBSystemdaten.Text = "Systemdaten lesen"
        Me.CBSystemdaten.UseVisualStyleBackColor = False
        '
        'CBansehen
        '
        Me.CBansehen.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CBansehen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBansehen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBansehen.Location = New System.Drawing.Point(213, 43)
        Me.CBansehen.Name = "CBansehen"
        Me.CBansehen.Size = New System.Drawing.Size(158, 34)
        Me.CBansehen.TabIndex = 3
        Me.CBansehen.Text = "Aufgezeichnete Messwerte ansehen"
        Me.CBansehen.UseVisualStyleBackColor = False
        '
        'CBaufzeichnen
        '
        Me.CBaufzeichnen.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CBaufzeichnen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBaufzeichnen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBaufzeichnen.Location = New System.Drawing.Point(213, 3)
        Me.CBaufzeichnen.Name = "CBaufzeichnen"
        Me.CBaufzeichnen.Size = New System.Drawing.Size(158, 34)
        Me.CBaufzeichnen.TabIndex = 2
        Me.CBaufzeichnen.Text = "Messwerte aufzeichnen START"
        Me.CBaufzeichnen.UseVisualStyleBackColor = False
        '
        'CBlesen
        '
        Me.CBlesen.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CBlesen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBlesen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBlesen.Location = New System.Drawing.Point(109, 43)
        Me.CBlesen.Name = "CBlesen"
        Me.CBlesen.Size = New System.Drawing.Size(100, 34)
        Me.CBlesen.TabIndex = 1
        Me.CBlesen.Text = "Messwerte lesen"
        Me.CBlesen.UseVisualStyleBackColor = False
        '
        'CBzykl
        '
        Me.CBzykl.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CBzykl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBzykl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBzykl.Location = New System.Drawing.Point(5, 4)
        Me.CBzykl.Name = "CBzykl"
        Me.CBzykl.Size = New System.Drawing.Size(100, 72)
        Me.CBzykl.TabIndex = 0
        Me.CBzykl.Text = "Messwerte zyklisch lesen EIN"
        Me.CBzykl.UseVisualStyleBackColor = False
        '
        'Com1
        '
        Me.Com1.BaudRate = 1200
        Me.Com1.Parity = System.IO.Ports.Parity.Even
        Me.Com1.ReadTimeout = 2000
        Me.Com1.StopBits = System.IO.Ports.StopBits.Two
        Me.Com1.WriteTimeout = 2000
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.TXTfremdlicht)
        Me.Panel3.Controls.Add(Me.LBLFremdlicht)
        Me.Panel3.Controls.Add(Me.TXTtemperatur)
        Me.Panel3.Controls.Add(Me.LBLTemperatur)
        Me.Panel3.Location = New System.Drawing.Point(8, 11)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(103, 143)
        Me.Panel3.TabIndex = 6
        '
        'TXTfremdlicht
        '
        Me.TXTfremdlicht.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TXTfremdlicht.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.TXTfremdlicht.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTfremdlicht.Location = New System.Drawing.Point(3, 71)
        Me.TXTfremdlicht.Name = "TXTfremdlicht"
        Me.TXTfremdlicht.ReadOnly = True
        Me.TXTfremdlicht.Size = New System.Drawing.Size(93, 20)
        Me.TXTfremdlicht.TabIndex = 63
        Me.TXTfremdlicht.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LBLFremdlicht
        '
        Me.LBLFremdlicht.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LBLFremdlicht.BackColor = System.Drawing.Color.Silver
        Me.LBLFremdlicht.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLFremdlicht.Location = New System.Drawing.Point(3, 50)
        Me.LBLFremdlicht.Name = "LBLFremdlicht"
        Me.LBLFremdlicht.Size = New System.Drawing.Size(93, 18)
        Me.LBLFremdlicht.TabIndex = 62
        Me.LBLFremdlicht.Text = "Fremdlicht"
        Me.LBLFremdlicht.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TXTtemperatur
        '
        Me.TXTtemperatur.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TXTtemperatur.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.TXTtemperatur.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTtemperatur.Location = New System.Drawing.Point(3, 25)
        Me.TXTtemperatur.Name = "TXTtemperatur"
        Me.TXTtemperatur.ReadOnly = True
        Me.TXTtemperatur.Size = New System.Drawing.Size(93, 20)
        Me.TXTtemperatur.TabIndex = 59
        Me.TXTtemperatur.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LBLTemperatur
        '
        Me.LBLTemperatur.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LBLTemperatur.BackColor = System.Drawing.Color.Silver
        Me.LBLTemperatur.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLTemperatur.Location = New System.Drawing.Point(3, 4)
        Me.LBLTemperatur.Name = "LBLTemperatur"
        Me.LBLTemperatur.Size = New System.Drawing.Size(93, 18)
        Me.LBLTemperatur.TabIndex = 58
        Me.LBLTemperatur.Text = "Temperatur"
        Me.LBLTemperatur.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.LBLfeuchtealarm)
        Me.Panel4.Controls.Add(Me.TXTfeuchteam)
        Me.Panel4.Controls.Add(Me.TXTam)
        Me.Panel4.Controls.Add(Me.LBLletzt)
        Me.Panel4.Controls.Add(Me.CBfeuchtealarmzur)
        Me.Panel4.Controls.Add(Me.CBfeuchtealarmaktivieren)
        Me.Panel4.Controls.Add(Me.TXTfeuchte)
        Me.Panel4.Controls.Add(Me.LBLfeuchte)
        Me.Panel4.Controls.Add(Me.TXTfeuchtealarm)
        Me.Panel4.Location = New System.Drawing.Point(113, 11)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(234, 143)
        Me.Panel4.TabIndex = 7
        '
        'LBLfeuchtealarm
        '
        Me.LBLfeuchtealarm.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LBLfeuchtealarm.BackColor = System.Drawing.Color.Silver
        Me.LBLfeuchtealarm.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLfeuchtealarm.Location = New System.Drawing.Point(114, 4)
        Me.LBLfeuchtealarm.Name = "LBLfeuchtealarm"
        Me.LBLfeuchtealarm.Size = New System.Drawing.Size(113, 18)
        Me.LBLfeuchtealarm.TabIndex = 75
        Me.LBLfeuchtealarm.Text = "Feuchtealarm"
        Me.LBLfeuchtealarm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TXTfeuchteam
        '
        Me.TXTfeuchteam.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TXTfeuchteam.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTfeuchteam.Location = New System.Drawing.Point(3, 93)
        Me.TXTfeuchteam.Name = "TXTfeuchteam"
        Me.TXTfeuchteam.ReadOnly = True
        Me.TXTfeuchteam.Size = New System.Drawing.Size(107, 20)
        Me.TXTfeuchteam.TabIndex = 74
        Me.TXTfeuchteam.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TXTam
        '
        Me.TXTam.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TXTam.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTam.Location = New System.Drawing.Point(3, 71)
        Me.TXTam.Name = "TXTam"
        Me.TXTam.ReadOnly = True
        Me.TXTam.Size = New System.Drawing.Size(107, 20)
        Me.TXTam.TabIndex = 73
        Me.TXTam.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LBLletzt
        '
        Me.LBLletzt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LBLletzt.BackColor = System.Drawing.Color.Silver
        Me.LBLletzt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLletzt.Location = New System.Drawing.Point(4, 50)
        Me.LBLletzt.Name = "LBLletzt"
        Me.LBLletzt.Size = New System.Drawing.Size(106, 18)
        Me.LBLletzt.TabIndex = 72
        Me.LBLletzt.Text = "letzter Zugriff"
        Me.LBLletzt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CBfeuchtealarmzur
        '
        Me.CBfeuchtealarmzur.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CBfeuchtealarmzur.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBfeuchtealarmzur.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBfeuchtealarmzur.Location = New System.Drawing.Point(114, 90)
        Me.CBfeuchtealarmzur.Name = "CBfeuchtealarmzur"
        Me.CBfeuchtealarmzur.Size = New System.Drawing.Size(112, 34)
        Me.CBfeuchtealarmzur.TabIndex = 71
        Me.CBfeuchtealarmzur.Text = "Feuchtealarm zurücksetzen"
        Me.CBfeuchtealarmzur.UseVisualStyleBackColor = False
        '
        'CBfeuchtealarmaktivieren
        '
        Me.CBfeuchtealarmaktivieren.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CBfeuchtealarmaktivieren.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBfeuchtealarmaktivieren.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBfeuchtealarmaktivieren.Location = New System.Drawing.Point(114, 50)
        Me.CBfeuchtealarmaktivieren.Name = "CBfeuchtealarmaktivieren"
        Me.CBfeuchtealarmaktivieren.Size = New System.Drawing.Size(112, 34)
        Me.CBfeuchtealarmaktivieren.TabIndex = 70
        Me.CBfeuchtealarmaktivieren.Text = "Feuchtalarm aktivieren"
        Me.CBfeuchtealarmaktivieren.UseVisualStyleBackColor = False
        '
        'TXTfeuchte
        '
        Me.TXTfeuchte.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TXTfeuchte.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTfeuchte.Location = New System.Drawing.Point(3, 25)
        Me.TXTfeuchte.Name = "TXTfeuchte"
        Me.TXTfeuchte.ReadOnly = True
        Me.TXTfeuchte.Size = New System.Drawing.Size(107, 20)
        Me.TXTfeuchte.TabIndex = 69
        Me.TXTfeuchte.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LBLfeuchte
        '
        Me.LBLfeuchte.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LBLfeuchte.BackColor = System.Drawing.Color.Silver
        Me.LBLfeuchte.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLfeuchte.Location = New System.Drawing.Point(4, 4)
        Me.LBLfeuchte.Name = "LBLfeuchte"
        Me.LBLfeuchte.Size = New System.Drawing.Size(106, 18)
        Me.LBLfeuchte.TabIndex = 68
        Me.LBLfeuchte.Text = "rel. Feuchte"
        Me.LBLfeuchte.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TXTfeuchtealarm
        '
        Me.TXTfeuchtealarm.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TXTfeuchtealarm.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTfeuchtealarm.Location = New System.Drawing.Point(114, 25)
        Me.TXTfeuchtealarm.Name = "TXTfeuchtealarm"
        Me.TXTfeuchtealarm.ReadOnly = True
        Me.TXTfeuchtealarm.Size = New System.Drawing.Size(113, 20)
        Me.TXTfeuchtealarm.TabIndex = 65
        Me.TXTfeuchtealarm.Text = "inaktiv"
        Me.TXTfeuchtealarm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel5.Controls.Add(Me.CBbetriebsart)
        Me.Panel5.Controls.Add(Me.TXTbetriebsart)
        Me.Panel5.Controls.Add(Me.LBLbetriebsart)
        Me.Panel5.Location = New System.Drawing.Point(350, 11)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(122, 143)
        Me.Panel5.TabIndex = 64
        '
        'CBbetriebsart
        '
        Me.CBbetriebsart.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CBbetriebsart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBbetriebsart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBbetriebsart.Location = New System.Drawing.Point(4, 50)
        Me.CBbetriebsart.Name = "CBbetriebsart"
        Me.CBbetriebsart.Size = New System.Drawing.Size(111, 34)
        Me.CBbetriebsart.TabIndex = 72
        Me.CBbetriebsart.Text = "umschalten"
        Me.CBbetriebsart.UseVisualStyleBackColor = False
        '
        'TXTbetriebsart
        '
        Me.TXTbetriebsart.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TXTbetriebsart.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTbetriebsart.Location = New System.Drawing.Point(4, 25)
        Me.TXTbetriebsart.Name = "TXTbetriebsart"
        Me.TXTbetriebsart.ReadOnly = True
        Me.TXTbetriebsart.Size = New System.Drawing.Size(113, 20)
        Me.TXTbetriebsart.TabIndex = 71
        Me.TXTbetriebsart.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LBLbetriebsart
        '
        Me.LBLbetriebsart.BackColor = System.Drawing.Color.Silver
        Me.LBLbetriebsart.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLbetriebsart.Location = New System.Drawing.Point(4, 4)
        Me.LBLbetriebsart.Name = "LBLbetriebsart"
        Me.LBLbetriebsart.Size = New System.Drawing.Size(112, 18)
        Me.LBLbetriebsart.TabIndex = 70
        Me.LBLbetriebsart.Text = "Betriebsart"
        Me.LBLbetriebsart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Controls.Add(Me.TXTmessstelle)
        Me.Panel6.Controls.Add(Me.TXTgeaendertam)
        Me.Panel6.Controls.Add(Me.TXTgeaendertvon)
        Me.Panel6.Controls.Add(Me.TXTerstelltam)
        Me.Panel6.Controls.Add(Me.TXTerstelltvon)
        Me.Panel6.Controls.Add(Me.LBLgeaendertam)
        Me.Panel6.Controls.Add(Me.LBLgeaendertvon)
        Me.Panel6.Controls.Add(Me.LBLerstelltam)
        Me.Panel6.Controls.Add(Me.LBLerstelltvon)
        Me.Panel6.Controls.Add(Me.LBLmessstelle)
        Me.Panel6.Location = New System.Drawing.Point(475, 11)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(258, 143)
        Me.Panel6.TabIndex = 65
        '
        'TXTmessstelle
        '
        Me.TXTmessstelle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TXTmessstelle.Location = New System.Drawing.Point(125, 2)
        Me.TXTmessstelle.Name = "TXTmessstelle"
        Me.TXTmessstelle.Size = New System.Drawing.Size(128, 20)
        Me.TXTmessstelle.TabIndex = 81
        Me.TXTmessstelle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TXTgeaendertam
        '
        Me.TXTgeaendertam.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TXTgeaendertam.Location = New System.Drawing.Point(125, 87)
        Me.TXTgeaendertam.Name = "TXTgeaendertam"
        Me.TXTgeaendertam.Size = New System.Drawing.Size(128, 20)
        Me.TXTgeaendertam.TabIndex = 80
        Me.TXTgeaendertam.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TXTgeaendertvon
        '
        Me.TXTgeaendertvon.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TXTgeaendertvon.Location = New System.Drawing.Point(125, 66)
        Me.TXTgeaendertvon.Name = "TXTgeaendertvon"
        Me.TXTgeaendertvon.Size = New System.Drawing.Size(128, 20)
        Me.TXTgeaendertvon.TabIndex = 79
        Me.TXTgeaendertvon.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TXTerstelltam
        '
        Me.TXTerstelltam.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TXTerstelltam.Location = New System.Drawing.Point(125, 45)
        Me.TXTerstelltam.Name = "TXTerstelltam"
        Me.TXTerstelltam.ReadOnly = True
        Me.TXTerstelltam.Size = New System.Drawing.Size(128, 20)
        Me.TXTerstelltam.TabIndex = 78
        Me.TXTerstelltam.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TXTerstelltvon
        '
        Me.TXTerstelltvon.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TXTerstelltvon.Location = New System.Drawing.Point(125, 24)
        Me.TXTerstelltvon.Name = "TXTerstelltvon"
        Me.TXTerstelltvon.Size = New System.Drawing.Size(128, 20)
        Me.TXTerstelltvon.TabIndex = 77
        Me.TXTerstelltvon.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LBLgeaendertam
        '
        Me.LBLgeaendertam.BackColor = System.Drawing.Color.Silver
        Me.LBLgeaendertam.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLgeaendertam.Location = New System.Drawing.Point(5, 88)
        Me.LBLgeaendertam.Name = "LBLgeaendertam"
        Me.LBLgeaendertam.Size = New System.Drawing.Size(115, 18)
        Me.LBLgeaendertam.TabIndex = 75
        Me.LBLgeaendertam.Text = "geändert am"
        Me.LBLgeaendertam.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBLgeaendertvon
        '
        Me.LBLgeaendertvon.BackColor = System.Drawing.Color.Silver
        Me.LBLgeaendertvon.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLgeaendertvon.Location = New System.Drawing.Point(5, 67)
        Me.LBLgeaendertvon.Name = "LBLgeaendertvon"
        Me.LBLgeaendertvon.Size = New System.Drawing.Size(115, 18)
        Me.LBLgeaendertvon.TabIndex = 74
        Me.LBLgeaendertvon.Text = "geändert von"
        Me.LBLgeaendertvon.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBLerstelltam
        '
        Me.LBLerstelltam.BackColor = System.Drawing.Color.Silver
        Me.LBLerstelltam.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLerstelltam.Location = New System.Drawing.Point(5, 46)
        Me.LBLerstelltam.Name = "LBLerstelltam"
        Me.LBLerstelltam.Size = New System.Drawing.Size(115, 18)
        Me.LBLerstelltam.TabIndex = 73
        Me.LBLerstelltam.Text = "erstellt am"
        Me.LBLerstelltam.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBLerstelltvon
        '
        Me.LBLerstelltvon.BackColor = System.Drawing.Color.Silver
        Me.LBLerstelltvon.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLerstelltvon.Location = New System.Drawing.Point(5, 25)
        Me.LBLerstelltvon.Name = "LBLerstelltvon"
        Me.LBLerstelltvon.Size = New System.Drawing.Size(115, 18)
        Me.LBLerstelltvon.TabIndex = 72
        Me.LBLerstelltvon.Text = "erstellt von"
        Me.LBLerstelltvon.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBLmessstelle
        '
        Me.LBLmessstelle.BackColor = System.Drawing.Color.Silver
        Me.LBLmessstelle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLmessstelle.Location = New System.Drawing.Point(5, 4)
        Me.LBLmessstelle.Name = "LBLmessstelle"
        Me.LBLmessstelle.Size = New System.Drawing.Size(115, 18)
        Me.LBLmessstelle.TabIndex = 71
        Me.LBLmessstelle.Text = "Mess-Stelle"
        Me.LBLmessstelle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel7.Controls.Add(Me.TXTprozessor)
        Me.Panel7.Controls.Add(Me.LBLprozessor)
        Me.Panel7.Controls.Add(Me.Button6)
        Me.Panel7.Controls.Add(Me.TextBox1)
        Me.Panel7.Controls.Add(Me.TXTsoftware)
        Me.Panel7.Controls.Add(Me.LBLsoftware)
        Me.Panel7.Controls.Add(Me.TXTseriennummer)
        Me.Panel7.Controls.Add(Me.LBLseriennummer)
        Me.Panel7.Location = New System.Drawing.Point(736, 11)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(120, 143)
        Me.Panel7.TabIndex = 66
        '
        'TXTprozessor
        '
        Me.TXTprozessor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TXTprozessor.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTprozessor.Location = New System.Drawing.Point(3, 116)
        Me.TXTprozessor.Name = "TXTprozessor"
        Me.TXTprozessor.ReadOnly = True
        Me.TXTprozessor.Size = New System.Drawing.Size(110, 20)
        Me.TXTprozessor.TabIndex = 72
        Me.TXTprozessor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LBLprozessor
        '
        Me.LBLprozessor.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LBLprozessor.BackColor = System.Drawing.Color.Silver
        Me.LBLprozessor.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLprozessor.Location = New System.Drawing.Point(3, 95)
        Me.LBLprozessor.Name = "LBLprozessor"
        Me.LBLprozessor.Size = New System.Drawing.Size(109, 18)
        Me.LBLprozessor.TabIndex = 71
        Me.LBLprozessor.Text = "Prozessor"
        Me.LBLprozessor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(320, 51)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(165, 34)
        Me.Button6.TabIndex = 70
        Me.Button6.Text = "umschalten"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(201, 25)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(113, 20)
        Me.TextBox1.TabIndex = 65
        Me.TextBox1.Text = "inaktiv"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TXTsoftware
        '
        Me.TXTsoftware.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TXTsoftware.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTsoftware.Location = New System.Drawing.Point(3, 71)
        Me.TXTsoftware.Name = "TXTsoftware"
        Me.TXTsoftware.ReadOnly = True
        Me.TXTsoftware.Size = New System.Drawing.Size(110, 20)
        Me.TXTsoftware.TabIndex = 63
        Me.TXTsoftware.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LBLsoftware
        '
        Me.LBLsoftware.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LBLsoftware.BackColor = System.Drawing.Color.Silver
        Me.LBLsoftware.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLsoftware.Location = New System.Drawing.Point(3, 50)
        Me.LBLsoftware.Name = "LBLsoftware"
        Me.LBLsoftware.Size = New System.Drawing.Size(109, 18)
        Me.LBLsoftware.TabIndex = 62
        Me.LBLsoftware.Text = "Software"
        Me.LBLsoftware.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TXTseriennummer
        '
        Me.TXTseriennummer.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TXTseriennummer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTseriennummer.Location = New System.Drawing.Point(3, 26)
        Me.TXTseriennummer.Name = "TXTseriennummer"
        Me.TXTseriennummer.ReadOnly = True
        Me.TXTseriennummer.Size = New System.Drawing.Size(110, 20)
        Me.TXTseriennummer.TabIndex = 59
        Me.TXTseriennummer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LBLseriennummer
        '
        Me.LBLseriennummer.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LBLseriennummer.BackColor = System.Drawing.Color.Silver
        Me.LBLseriennummer.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLseriennummer.Location = New System.Drawing.Point(3, 5)
        Me.LBLseriennummer.Name = "LBLseriennummer"
        Me.LBLseriennummer.Size = New System.Drawing.Size(109, 18)
        Me.LBLseriennummer.TabIndex = 58
        Me.LBLseriennummer.Text = "Seriennummer"
        Me.LBLseriennummer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel8.Controls.Add(Me.LBLKALI)
        Me.Panel8.Controls.Add(Me.CBkali3)
        Me.Panel8.Controls.Add(Me.CBkali2)
        Me.Panel8.Controls.Add(Me.CBkali1)
        Me.Panel8.Controls.Add(Me.TXTkali)
        Me.Panel8.Controls.Add(Me.CBkali)
        Me.Panel8.Controls.Add(Me.LBLident)
        Me.Panel8.Controls.Add(Me.TXTident)
        Me.Panel8.Controls.Add(Me.LBLverbindungsstatus)
        Me.Panel8.Controls.Add(Me.TXTverbindungsstatus)
        Me.Panel8.Location = New System.Drawing.Point(7, 502)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(850, 83)
        Me.Panel8.TabIndex = 68
        '
        'CBkali3
        '
        Me.CBkali3.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CBkali3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBkali3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBkali3.Location = New System.Drawing.Point(618, 51)
        Me.CBkali3.Name = "CBkali3"
        Me.CBkali3.Size = New System.Drawing.Size(222, 23)
        Me.CBkali3.TabIndex = 72
        Me.CBkali3.Text = "Kalibrierung 3"
        Me.CBkali3.UseVisualStyleBackColor = False
        Me.CBkali3.Visible = False
        '
        'CBkali2
        '
        Me.CBkali2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CBkali2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBkali2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBkali2.Location = New System.Drawing.Point(618, 27)
        Me.CBkali2.Name = "CBkali2"
        Me.CBkali2.Size = New System.Drawing.Size(222, 23)
        Me.CBkali2.TabIndex = 71
        Me.CBkali2.Text = "Kalibrierung 2"
        Me.CBkali2.UseVisualStyleBackColor = False
        Me.CBkali2.Visible = False
        '
        'CBkali1
        '
        Me.CBkali1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CBkali1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBkali1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBkali1.Location = New System.Drawing.Point(618, 3)
        Me.CBkali1.Name = "CBkali1"
        Me.CBkali1.Size = New System.Drawing.Size(222, 23)
        Me.CBkali1.TabIndex = 70
        Me.CBkali1.Text = "Kalibrierung 1"
        Me.CBkali1.UseVisualStyleBackColor = False
        Me.CBkali1.Visible = False
        '
        'TXTkali
        '
        Me.TXTkali.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TXTkali.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTkali.Location = New System.Drawing.Point(455, 56)
        Me.TXTkali.Name = "TXTkali"
        Me.TXTkali.ReadOnly = True
        Me.TXTkali.Size = New System.Drawing.Size(158, 20)
        Me.TXTkali.TabIndex = 69
        Me.TXTkali.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TXTkali.Visible = False
        '
        'CBkali
        '
        Me.CBkali.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CBkali.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBkali.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBkali.Location = New System.Drawing.Point(455, 22)
        Me.CBkali.Name = "CBkali"
        Me.CBkali.Size = New System.Drawing.Size(157, 34)
        Me.CBkali.TabIndex = 68
        Me.CBkali.Text = "umschalten"
        Me.CBkali.UseVisualStyleBackColor = False
        Me.CBkali.Visible = False
        '
        'LBLident
        '
        Me.LBLident.BackColor = System.Drawing.Color.Silver
        Me.LBLident.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLident.Location = New System.Drawing.Point(6, 3)
        Me.LBLident.Name = "LBLident"
        Me.LBLident.Size = New System.Drawing.Size(203, 18)
        Me.LBLident.TabIndex = 67
        Me.LBLident.Text = "Erkanntes Produkt"
        Me.LBLident.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LBLident.Visible = False
        '
        'TXTident
        '
        Me.TXTident.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TXTident.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTident.Location = New System.Drawing.Point(6, 24)
        Me.TXTident.Multiline = True
        Me.TXTident.Name = "TXTident"
        Me.TXTident.ReadOnly = True
        Me.TXTident.Size = New System.Drawing.Size(204, 52)
        Me.TXTident.TabIndex = 66
        Me.TXTident.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TXTident.Visible = False
        '
        'LBLverbindungsstatus
        '
        Me.LBLverbindungsstatus.BackColor = System.Drawing.Color.Silver
        Me.LBLverbindungsstatus.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLverbindungsstatus.Location = New System.Drawing.Point(213, 3)
        Me.LBLverbindungsstatus.Name = "LBLverbindungsstatus"
        Me.LBLverbindungsstatus.Size = New System.Drawing.Size(238, 18)
        Me.LBLverbindungsstatus.TabIndex = 65
        Me.LBLverbindungsstatus.Text = "Verbindungsstatus"
        Me.LBLverbindungsstatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TXTverbindungsstatus
        '
        Me.TXTverbindungsstatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TXTverbindungsstatus.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTverbindungsstatus.Location = New System.Drawing.Point(213, 24)
        Me.TXTverbindungsstatus.Multiline = True
        Me.TXTverbindungsstatus.Name = "TXTverbindungsstatus"
        Me.TXTverbindungsstatus.ReadOnly = True
        Me.TXTverbindungsstatus.Size = New System.Drawing.Size(239, 52)
        Me.TXTverbindungsstatus.TabIndex = 26
        Me.TXTverbindungsstatus.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 5000
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel9.Controls.Add(Me.Panel10)
        Me.Panel9.Controls.Add(Me.TAB1)
        Me.Panel9.Location = New System.Drawing.Point(7, 251)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(850, 167)
        Me.Panel9.TabIndex = 69
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.CBkorr3)
        Me.Panel10.Controls.Add(Me.CBkorr2)
        Me.Panel10.Controls.Add(Me.CBkorr1)
        Me.Panel10.Controls.Add(Me.Para3)
        Me.Panel10.Controls.Add(Me.Einheit3)
        Me.Panel10.Controls.Add(Me.KMW3)
        Me.Panel10.Controls.Add(Me.MBE3)
        Me.Panel10.Controls.Add(Me.MBA3)
        Me.Panel10.Controls.Add(Me.KRU3)
        Me.Panel10.Controls.Add(Me.Para2)
        Me.Panel10.Controls.Add(Me.Einheit2)
        Me.Panel10.Controls.Add(Me.KMW2)
        Me.Panel10.Controls.Add(Me.MBE2)
        Me.Panel10.Controls.Add(Me.MBA2)
        Me.Panel10.Controls.Add(Me.KRU2)
        Me.Panel10.Controls.Add(Me.Para1)
        Me.Panel10.Controls.Add(Me.Einheit1)
        Me.Panel10.Controls.Add(Me.KMW1)
        Me.Panel10.Controls.Add(Me.MBE1)
        Me.Panel10.Controls.Add(Me.MBA1)
        Me.Panel10.Controls.Add(Me.KRU1)
        Me.Panel10.Controls.Add(Me.LBLber3)
        Me.Panel10.Controls.Add(Me.LBLber2)
        Me.Panel10.Controls.Add(Me.LBLparam)
        Me.Panel10.Controls.Add(Me.LBLeinheit)
        Me.Panel10.Controls.Add(Me.LBLmw)
        Me.Panel10.Controls.Add(Me.LBLende)
        Me.Panel10.Controls.Add(Me.LBLanfang)
        Me.Panel10.Controls.Add(Me.LBLRAMSunits)
        Me.Panel10.Controls.Add(Me.LBLber1)
        Me.Panel10.Location = New System.Drawing.Point(-1, -1)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(848, 165)
        Me.Panel10.TabIndex = 164
        '
        'CBkorr3
        '
        Me.CBkorr3.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CBkorr3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBkorr3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBkorr3.Location = New System.Drawing.Point(677, 141)
        Me.CBkorr3.Name = "CBkorr3"
        Me.CBkorr3.Size = New System.Drawing.Size(132, 23)
        Me.CBkorr3.TabIndex = 175
        Me.CBkorr3.Text = "korrigieren"
        Me.CBkorr3.UseVisualStyleBackColor = False
        '
        'CBkorr2
        '
        Me.CBkorr2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CBkorr2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBkorr2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBkorr2.Location = New System.Drawing.Point(448, 141)
        Me.CBkorr2.Name = "CBkorr2"
        Me.CBkorr2.Size = New System.Drawing.Size(132, 23)
        Me.CBkorr2.TabIndex = 174
        Me.CBkorr2.Text = "korrigieren"
        Me.CBkorr2.UseVisualStyleBackColor = False
        '
        'CBkorr1
        '
        Me.CBkorr1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CBkorr1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBkorr1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBkorr1.Location = New System.Drawing.Point(222, 141)
        Me.CBkorr1.Name = "CBkorr1"
        Me.CBkorr1.Size = New System.Drawing.Size(132, 23)
        Me.CBkorr1.TabIndex = 173
        Me.CBkorr1.Text = "korrigieren"
        Me.CBkorr1.UseVisualStyleBackColor = False
        '
        'Para3
        '
        Me.Para3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Para3.Location = New System.Drawing.Point(678, 121)
        Me.Para3.Name = "Para3"
        Me.Para3.ReadOnly = True
        Me.Para3.Size = New System.Drawing.Size(130, 20)
        Me.Para3.TabIndex = 172
        Me.Para3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Einheit3
        '
        Me.Einheit3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Einheit3.Location = New System.Drawing.Point(678, 101)
        Me.Einheit3.Name = "Einheit3"
        Me.Einheit3.ReadOnly = True
        Me.Einheit3.Size = New System.Drawing.Size(130, 20)
        Me.Einheit3.TabIndex = 171
        Me.Einheit3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'KMW3
        '
        Me.KMW3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.KMW3.Location = New System.Drawing.Point(678, 81)
        Me.KMW3.Name = "KMW3"
        Me.KMW3.ReadOnly = True
        Me.KMW3.Size = New System.Drawing.Size(130, 20)
        Me.KMW3.TabIndex = 170
        Me.KMW3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'MBE3
        '
        Me.MBE3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.MBE3.Location = New System.Drawing.Point(678, 61)
        Me.MBE3.Name = "MBE3"
        Me.MBE3.ReadOnly = True
        Me.MBE3.Size = New System.Drawing.Size(130, 20)
        Me.MBE3.TabIndex = 169
        Me.MBE3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'MBA3
        '
        Me.MBA3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.MBA3.Location = New System.Drawing.Point(678, 41)
        Me.MBA3.Name = "MBA3"
        Me.MBA3.ReadOnly = True
        Me.MBA3.Size = New System.Drawing.Size(130, 20)
        Me.MBA3.TabIndex = 168
        Me.MBA3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'KRU3
        '
        Me.KRU3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.KRU3.Location = New System.Drawing.Point(678, 21)
        Me.KRU3.Name = "KRU3"
        Me.KRU3.ReadOnly = True
        Me.KRU3.Size = New System.Drawing.Size(130, 20)
        Me.KRU3.TabIndex = 167
        Me.KRU3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Para2
        '
        Me.Para2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Para2.Location = New System.Drawing.Point(449, 121)
        Me.Para2.Name = "Para2"
        Me.Para2.ReadOnly = True
        Me.Para2.Size = New System.Drawing.Size(130, 20)
        Me.Para2.TabIndex = 166
        Me.Para2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Einheit2
        '
        Me.Einheit2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Einheit2.Location = New System.Drawing.Point(449, 101)
        Me.Einheit2.Name = "Einheit2"
        Me.Einheit2.ReadOnly = True
        Me.Einheit2.Size = New System.Drawing.Size(130, 20)
        Me.Einheit2.TabIndex = 165
        Me.Einheit2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'KMW2
        '
        Me.KMW2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.KMW2.Location = New System.Drawing.Point(449, 81)
        Me.KMW2.Name = "KMW2"
        Me.KMW2.ReadOnly = True
        Me.KMW2.Size = New System.Drawing.Size(130, 20)
        Me.KMW2.TabIndex = 164
        Me.KMW2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'MBE2
        '
        Me.MBE2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.MBE2.Location = New System.Drawing.Point(449, 61)
        Me.MBE2.Name = "MBE2"
        Me.MBE2.ReadOnly = True
        Me.MBE2.Size = New System.Drawing.Size(130, 20)
        Me.MBE2.TabIndex = 163
        Me.MBE2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'MBA2
        '
        Me.MBA2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.MBA2.Location = New System.Drawing.Point(449, 41)
        Me.MBA2.Name = "MBA2"
        Me.MBA2.ReadOnly = True
        Me.MBA2.Size = New System.Drawing.Size(130, 20)
        Me.MBA2.TabIndex = 162
        Me.MBA2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'KRU2
        '
        Me.KRU2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.KRU2.Location = New System.Drawing.Point(449, 21)
        Me.KRU2.Name = "KRU2"
        Me.KRU2.ReadOnly = True
        Me.KRU2.Size = New System.Drawing.Size(130, 20)
        Me.KRU2.TabIndex = 161
        Me.KRU2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Para1
        '
        Me.Para1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Para1.Location = New System.Drawing.Point(223, 121)
        Me.Para1.Name = "Para1"
        Me.Para1.ReadOnly = True
        Me.Para1.Size = New System.Drawing.Size(130, 20)
        Me.Para1.TabIndex = 160
        Me.Para1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Einheit1
        '
        Me.Einheit1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Einheit1.Location = New System.Drawing.Point(223, 101)
        Me.Einheit1.Name = "Einheit1"
        Me.Einheit1.ReadOnly = True
        Me.Einheit1.Size = New System.Drawing.Size(130, 20)
        Me.Einheit1.TabIndex = 159
        Me.Einheit1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'KMW1
        '
        Me.KMW1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.KMW1.Location = New System.Drawing.Point(223, 81)
        Me.KMW1.Name = "KMW1"
        Me.KMW1.ReadOnly = True
        Me.KMW1.Size = New System.Drawing.Size(130, 20)
        Me.KMW1.TabIndex = 158
        Me.KMW1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'MBE1
        '
        Me.MBE1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.MBE1.Location = New System.Drawing.Point(223, 61)
        Me.MBE1.Name = "MBE1"
        Me.MBE1.ReadOnly = True
        Me.MBE1.Size = New System.Drawing.Size(130, 20)
        Me.MBE1.TabIndex = 157
        Me.MBE1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'MBA1
        '
        Me.MBA1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.MBA1.Location = New System.Drawing.Point(223, 41)
        Me.MBA1.Name = "MBA1"
        Me.MBA1.ReadOnly = True
        Me.MBA1.Size = New System.Drawing.Size(130, 20)
        Me.MBA1.TabIndex = 156
        Me.MBA1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'KRU1
        '
        Me.KRU1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.KRU1.Location = New System.Drawing.Point(223, 21)
        Me.KRU1.Name = "KRU1"
        Me.KRU1.ReadOnly = True
        Me.KRU1.Size = New System.Drawing.Size(130, 20)
        Me.KRU1.TabIndex = 155
        Me.KRU1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LBLber3
        '
        Me.LBLber3.BackColor = System.Drawing.Color.Silver
        Me.LBLber3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBLber3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLber3.Location = New System.Drawing.Point(678, 3)
        Me.LBLber3.Name = "LBLber3"
        Me.LBLber3.Size = New System.Drawing.Size(129, 17)
        Me.LBLber3.TabIndex = 154
        Me.LBLber3.Text = "Berechneter Wert 3"
        Me.LBLber3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBLber2
        '
        Me.LBLber2.BackColor = System.Drawing.Color.Silver
        Me.LBLber2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBLber2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLber2.Location = New System.Drawing.Point(449, 3)
        Me.LBLber2.Name = "LBLber2"
        Me.LBLber2.Size = New System.Drawing.Size(129, 17)
        Me.LBLber2.TabIndex = 153
        Me.LBLber2.Text = "Berechneter Wert 2"
        Me.LBLber2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBLparam
        '
        Me.LBLparam.BackColor = System.Drawing.Color.Silver
        Me.LBLparam.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBLparam.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLparam.Location = New System.Drawing.Point(31, 123)
        Me.LBLparam.Name = "LBLparam"
        Me.LBLparam.Size = New System.Drawing.Size(145, 16)
        Me.LBLparam.TabIndex = 152
        Me.LBLparam.Text = "Parameter"
        Me.LBLparam.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBLeinheit
        '
        Me.LBLeinheit.BackColor = System.Drawing.Color.Silver
        Me.LBLeinheit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBLeinheit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLeinheit.Location = New System.Drawing.Point(31, 103)
        Me.LBLeinheit.Name = "LBLeinheit"
        Me.LBLeinheit.Size = New System.Drawing.Size(145, 16)
        Me.LBLeinheit.TabIndex = 151
        Me.LBLeinheit.Text = "Einheit"
        Me.LBLeinheit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBLmw
        '
        Me.LBLmw.BackColor = System.Drawing.Color.Silver
        Me.LBLmw.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBLmw.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLmw.Location = New System.Drawing.Point(31, 83)
        Me.LBLmw.Name = "LBLmw"
        Me.LBLmw.Size = New System.Drawing.Size(145, 16)
        Me.LBLmw.TabIndex = 150
        Me.LBLmw.Text = "kalibrierter Messwert"
        Me.LBLmw.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBLende
        '
        Me.LBLende.BackColor = System.Drawing.Color.Silver
        Me.LBLende.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBLende.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLende.Location = New System.Drawing.Point(31, 63)
        Me.LBLende.Name = "LBLende"
        Me.LBLende.Size = New System.Drawing.Size(145, 16)
        Me.LBLende.TabIndex = 149
        Me.LBLende.Text = "Messbereichsende"
        Me.LBLende.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBLanfang
        '
        Me.LBLanfang.BackColor = System.Drawing.Color.Silver
        Me.LBLanfang.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBLanfang.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLanfang.Location = New System.Drawing.Point(31, 43)
        Me.LBLanfang.Name = "LBLanfang"
        Me.LBLanfang.Size = New System.Drawing.Size(145, 16)
        Me.LBLanfang.TabIndex = 148
        Me.LBLanfang.Text = "Messbereichsanfang"
        Me.LBLanfang.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBLRAMSunits
        '
        Me.LBLRAMSunits.BackColor = System.Drawing.Color.Silver
        Me.LBLRAMSunits.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBLRAMSunits.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLRAMSunits.Location = New System.Drawing.Point(31, 23)
        Me.LBLRAMSunits.Name = "LBLRAMSunits"
        Me.LBLRAMSunits.Size = New System.Drawing.Size(145, 16)
        Me.LBLRAMSunits.TabIndex = 147
        Me.LBLRAMSunits.Text = "kalibrierte RAMS-Units"
        Me.LBLRAMSunits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBLber1
        '
        Me.LBLber1.BackColor = System.Drawing.Color.Silver
        Me.LBLber1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBLber1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLber1.Location = New System.Drawing.Point(223, 3)
        Me.LBLber1.Name = "LBLber1"
        Me.LBLber1.Size = New System.Drawing.Size(129, 17)
        Me.LBLber1.TabIndex = 146
        Me.LBLber1.Text = "Berechneter Wert 1"
        Me.LBLber1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TAB1
        '
        Me.TAB1.AllowUserToAddRows = False
        Me.TAB1.AllowUserToDeleteRows = False
        Me.TAB1.AllowUserToResizeColumns = False
        Me.TAB1.AllowUserToResizeRows = False
        Me.TAB1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.TAB1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.TAB1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.TAB1.ColumnHeadersVisible = False
        Me.TAB1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Produkt, Me.Nummer, Me.NR, Me.TNR, Me.RR, Me.TRR, Me.GR, Me.TGR, Me.BR, Me.TBR, Me.NK, Me.TNK, Me.RK, Me.TRK, Me.GK, Me.TGK, Me.BK, Me.TBK, Me.exmA, Me.TexmA})
        Me.TAB1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TAB1.Location = New System.Drawing.Point(0, 0)
        Me.TAB1.Name = "TAB1"
        Me.TAB1.ReadOnly = True
        Me.TAB1.RowHeadersVisible = False
        Me.TAB1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.TAB1.Size = New System.Drawing.Size(849, 163)
        Me.TAB1.TabIndex = 161
        '
        'Produkt
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Produkt.DefaultCellStyle = DataGridViewCellStyle9
        Me.Produkt.HeaderText = ""
        Me.Produkt.Name = "Produkt"
        Me.Produkt.ReadOnly = True
        Me.Produkt.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Produkt.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Produkt.Width = 30
        '
        'Nummer
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nummer.DefaultCellStyle = DataGridViewCellStyle10
        Me.Nummer.HeaderText = ""
        Me.Nummer.Name = "Nummer"
        Me.Nummer.ReadOnly = True
        Me.Nummer.Width = 95
        '
        'NR
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NR.DefaultCellStyle = DataGridViewCellStyle12
        Me.NR.HeaderText = ""
        Me.NR.Name = "NR"
        Me.NR.ReadOnly = True
        Me.NR.Width = 40
        '
        'TNR
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TNR.DefaultCellStyle = DataGridViewCellStyle18
        Me.TNR.HeaderText = ""
        Me.TNR.Name = "TNR"
        Me.TNR.ReadOnly = True
        Me.TNR.Width = 40
        '
        'RR
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RR.DefaultCellStyle = DataGridViewCellStyle1
        Me.RR.HeaderText = ""
        Me.RR.Name = "RR"
        Me.RR.ReadOnly = True
        Me.RR.Width = 40
        '
        'TRR
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TRR.DefaultCellStyle = DataGridViewCellStyle2
        Me.TRR.HeaderText = ""
        Me.TRR.Name = "TRR"
        Me.TRR.ReadOnly = True
        Me.TRR.Width = 40
        '
        'GR
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GR.DefaultCellStyle = DataGridViewCellStyle5
        Me.GR.HeaderText = ""
        Me.GR.Name = "GR"
        Me.GR.ReadOnly = True
        Me.GR.Width = 40
        '
        'TGR
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TGR.DefaultCellStyle = DataGridViewCellStyle6
        Me.TGR.HeaderText = ""
        Me.TGR.Name = "TGR"
        Me.TGR.ReadOnly = True
        Me.TGR.Width = 40
        '
        'BR
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BR.DefaultCellStyle = DataGridViewCellStyle7
        Me.BR.HeaderText = ""
        Me.BR.Name = "BR"
        Me.BR.ReadOnly = True
        Me.BR.Width = 40
        '
        'TBR
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBR.DefaultCellStyle = DataGridViewCellStyle8
        Me.TBR.HeaderText = ""
        Me.TBR.Name = "TBR"
        Me.TBR.ReadOnly = True
        Me.TBR.Width = 40
        '
        'NK
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NK.DefaultCellStyle = DataGridViewCellStyle11
        Me.NK.HeaderText = ""
        Me.NK.Name = "NK"
        Me.NK.ReadOnly = True
        Me.NK.Width = 40
        '
        'TNK
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TNK.DefaultCellStyle = DataGridViewCellStyle13
        Me.TNK.HeaderText = ""
        Me.TNK.Name = "TNK"
        Me.TNK.ReadOnly = True
        Me.TNK.Width = 40
        '
        'RK
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RK.DefaultCellStyle = DataGridViewCellStyle14
        Me.RK.HeaderText = ""
        Me.RK.Name = "RK"
        Me.RK.ReadOnly = True
        Me.RK.Width = 40
        '
        'TRK
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TRK.DefaultCellStyle = DataGridViewCellStyle15
        Me.TRK.HeaderText = ""
        Me.TRK.Name = "TRK"
        Me.TRK.ReadOnly = True
        Me.TRK.Width = 40
        '
        'GK
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GK.DefaultCellStyle = DataGridViewCellStyle16
        Me.GK.HeaderText = ""
        Me.GK.Name = "GK"
        Me.GK.ReadOnly = True
        Me.GK.Width = 40
        '
        'TGK
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TGK.DefaultCellStyle = DataGridViewCellStyle17
        Me.TGK.HeaderText = ""
        Me.TGK.Name = "TGK"
        Me.TGK.ReadOnly = True
        Me.TGK.Width = 40
        '
        'BK
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BK.DefaultCellStyle = DataGridViewCellStyle3
        Me.BK.HeaderText = ""
        Me.BK.Name = "BK"
        Me.BK.ReadOnly = True
        Me.BK.Width = 40
        '
        'TBK
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBK.DefaultCellStyle = DataGridViewCellStyle4
        Me.TBK.HeaderText = ""
        Me.TBK.Name = "TBK"
        Me.TBK.ReadOnly = True
        Me.TBK.Width = 40
        '
        'exmA
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.exmA.DefaultCellStyle = DataGridViewCellStyle19
        Me.exmA.HeaderText = ""
        Me.exmA.Name = "exmA"
        Me.exmA.ReadOnly = True
        Me.exmA.Width = 40
        '
        'TexmA
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TexmA.DefaultCellStyle = DataGridViewCellStyle20
        Me.TexmA.HeaderText = ""
        Me.TexmA.Name = "TexmA"
        Me.TexmA.ReadOnly = True
        Me.TexmA.Width = 40
        '
        'CMenu1
        '
        Me.CMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CMneuesProdukt, Me.CMaendern, Me.CMloeschen, Me.CMZeileloeschen, Me.CMuebernehmen, Me.CMalleuebernehmen, Me.CMSPmanuell, Me.CMschaltverhalten})
        Me.CMenu1.Name = "CMenu1"
        Me.CMenu1.Size = New System.Drawing.Size(245, 180)
        Me.CMenu1.Text = "Aufgabe"
        '
        'CMneuesProdukt
        '
        Me.CMneuesProdukt.Name = "CMneuesProdukt"
        Me.CMneuesProdukt.Size = New System.Drawing.Size(244, 22)
        Me.CMneuesProdukt.Text = "Produktnamen eingeben"
        '
        'CMaendern
        '
        Me.CMaendern.Name = "CMaendern"
        Me.CMaendern.Size = New System.Drawing.Size(244, 22)
        Me.CMaendern.Text = "Eintrag ändern"
        '
        'CMloeschen
        '
        Me.CMloeschen.Name = "CMloeschen"
        Me.CMloeschen.Size = New System.Drawing.Size(244, 22)
        Me.CMloeschen.Text = "Eintrag löschen"
        '
        'CMZeileloeschen
        '
        Me.CMZeileloeschen.Name = "CMZeileloeschen"
        Me.CMZeileloeschen.Size = New System.Drawing.Size(244, 22)
        Me.CMZeileloeschen.Text = "komplette Zeile löschen"
        '
        'CMuebernehmen
        '
        Me.CMuebernehmen.Name = "CMuebernehmen"
        Me.CMuebernehmen.Size = New System.Drawing.Size(244, 22)
        Me.CMuebernehmen.Text = "Einzelnen Messwert übernehmen"
        '
        'CMalleuebernehmen
        '
        Me.CMalleuebernehmen.Name = "CMalleuebernehmen"
        Me.CMalleuebernehmen.Size = New System.Drawing.Size(244, 22)
        Me.CMalleuebernehmen.Text = "Alle Messwert übernehmen"
        '
        'CMSPmanuell
        '
        Me.CMSPmanuell.Name = "CMSPmanuell"
        Me.CMSPmanuell.Size = New System.Drawing.Size(244, 22)
        Me.CMSPmanuell.Text = "Sollwert manuell eingeben"
        '
        'CMschaltverhalten
        '
        Me.CMschaltverhalten.Name = "CMschaltverhalten"
        Me.CMschaltverhalten.Size = New System.Drawing.Size(244, 22)
        Me.CMschaltverhalten.Text = "Bedingung eingeben oder ändern"
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.LSTbedingung)
        Me.Panel11.Location = New System.Drawing.Point(661, 47)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(286, 199)
        Me.Panel11.TabIndex = 70
        Me.Panel11.Visible = False
        '
        'LSTbedingung
        '
        Me.LSTbedingung.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LSTbedingung.FormattingEnabled = True
        Me.LSTbedingung.Items.AddRange(New Object() {"ina  (inaktiv)", "<SP (Messwert kleiner als Sollwert)", ">SP (Messwert größer als Sollwert)", "i+-5 (Messwert innerhalb +-5 vom Sollwert)", "i+-9 (Messwert innerhalb +-9 vom Sollwert)", "i+-17 (Messwert innerhalb +-17 vom Sollwert)", "i+-33 (Messwert innerhalb +-33 vom Sollwert)", "i+-49 (Messwert innerhalb +-49 vom Sollwert)", "i+-65 (Messwert innerhalb +-65 vom Sollwert)", "a+-4 (Messwert außerhalb +-4 vom Sollwert)", "a+-8 (Messwert außerhalb +-8 vom Sollwert)", "a+-16 (Messwert außerhalb +-16 vom Sollwert)", "a+-32 (Messwert außerhalb +-32 vom Sollwert)", "a+-48 (Messwert außerhalb +-48 vom Sollwert)", "a+-64 (Messwert außerhalb +-64 vom Sollwert)"})
        Me.LSTbedingung.Location = New System.Drawing.Point(0, 0)
        Me.LSTbedingung.Name = "LSTbedingung"
        Me.LSTbedingung.Size = New System.Drawing.Size(286, 199)
        Me.LSTbedingung.TabIndex = 176
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.LSTmA)
        Me.Panel12.Location = New System.Drawing.Point(789, 208)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(138, 212)
        Me.Panel12.TabIndex = 71
        Me.Panel12.Visible = False
        '
        'LSTmA
        '
        Me.LSTmA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LSTmA.FormattingEnabled = True
        Me.LSTmA.Items.AddRange(New Object() {"AUS", "auf NIR-Refl.", "auf Rot-Refl.", "auf Grün-Refl.", "auf Blau-Refl.", "auf NIR-Konz.", "auf Rot-Konz.", "auf Grün-Konz.", "auf Blau-Konz.", "auf ext. mA", "auf Temperatur", "auf rel. Feuchte", "auf Fremdlicht", "auf ber. Wert 1", "auf ber. Wert 2", "auf ber. Wert 3"})
        Me.LSTmA.Location = New System.Drawing.Point(0, 0)
        Me.LSTmA.Name = "LSTmA"
        Me.LSTmA.Size = New System.Drawing.Size(138, 212)
        Me.LSTmA.TabIndex = 177
        '
        'Timer1
        '
        Me.Timer1.Interval = 5000
        '
        'LBLKALI
        '
        Me.LBLKALI.BackColor = System.Drawing.Color.Silver
        Me.LBLKALI.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLKALI.Location = New System.Drawing.Point(456, 3)
        Me.LBLKALI.Name = "LBLKALI"
        Me.LBLKALI.Size = New System.Drawing.Size(155, 18)
        Me.LBLKALI.TabIndex = 73
        Me.LBLKALI.Text = "RAMS-Typ"
        Me.LBLKALI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RAMSBASIC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(995, 645)
        Me.Controls.Add(Me.Panel12)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "RAMSBASIC"
        Me.Opacity = 0
        Me.TransparencyKey = System.Drawing.Color.White
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        CType(Me.TAB1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMenu1.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class

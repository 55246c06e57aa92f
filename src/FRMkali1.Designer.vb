Partial Class FRMkali1
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRMkali1))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Psub = New System.Windows.Forms.Panel()
        Me.TXTminus = New System.Windows.Forms.TextBox()
        Me.LBLminus = New System.Windows.Forms.Label()
        Me.Paddsub = New System.Windows.Forms.Panel()
        Me.RBsub = New System.Windows.Forms.RadioButton()
        Me.RBadd = New System.Windows.Forms.RadioButton()
        Me.LBLkorr = New System.Windows.Forms.Label()
        Me.Pfaktor = New System.Windows.Forms.Panel()
        Me.TXTfaktor = New System.Windows.Forms.TextBox()
        Me.LBLfaktor = New System.Windows.Forms.Label()
        Me.Plinpara = New System.Windows.Forms.Panel()
        Me.CBlinpara = New System.Windows.Forms.ComboBox()
        Me.LBLlinpara = New System.Windows.Forms.Label()
        Me.Pwie = New System.Windows.Forms.Panel()
        Me.RBlin = New System.Windows.Forms.RadioButton()
        Me.RBgk = New System.Windows.Forms.RadioButton()
        Me.LBLwie = New System.Windows.Forms.Label()
        Me.CBok = New System.Windows.Forms.Button()
        Me.Pb = New System.Windows.Forms.Panel()
        Me.STP0 = New System.Windows.Forms.TextBox()
        Me.STP16 = New System.Windows.Forms.TextBox()
        Me.STP15 = New System.Windows.Forms.TextBox()
        Me.STP14 = New System.Windows.Forms.TextBox()
        Me.STP13 = New System.Windows.Forms.TextBox()
        Me.STP12 = New System.Windows.Forms.TextBox()
        Me.STP11 = New System.Windows.Forms.TextBox()
        Me.STP10 = New System.Windows.Forms.TextBox()
        Me.STP9 = New System.Windows.Forms.TextBox()
        Me.STP8 = New System.Windows.Forms.TextBox()
        Me.STP7 = New System.Windows.Forms.TextBox()
        Me.STP6 = New System.Windows.Forms.TextBox()
        Me.STP5 = New System.Windows.Forms.TextBox()
        Me.STP4 = New System.Windows.Forms.TextBox()
        Me.STP3 = New System.Windows.Forms.TextBox()
        Me.STP2 = New System.Windows.Forms.TextBox()
        Me.STP1 = New System.Windows.Forms.TextBox()
        Me.K16 = New System.Windows.Forms.TextBox()
        Me.K15 = New System.Windows.Forms.TextBox()
        Me.K14 = New System.Windows.Forms.TextBox()
        Me.K13 = New System.Windows.Forms.TextBox()
        Me.K12 = New System.Windows.Forms.TextBox()
        Me.K11 = New System.Windows.Forms.TextBox()
        Me.K10 = New System.Windows.Forms.TextBox()
        Me.K9 = New System.Windows.Forms.TextBox()
        Me.K8 = New System.Windows.Forms.TextBox()
        Me.K7 = New System.Windows.Forms.TextBox()
        Me.K6 = New System.Windows.Forms.TextBox()
        Me.K5 = New System.Windows.Forms.TextBox()
        Me.K4 = New System.Windows.Forms.TextBox()
        Me.K3 = New System.Windows.Forms.TextBox()
        Me.K2 = New System.Windows.Forms.TextBox()
        Me.K1 = New System.Windows.Forms.TextBox()
        Me.ST0 = New System.Windows.Forms.TextBox()
        Me.L0 = New System.Windows.Forms.Label()
        Me.ST16 = New System.Windows.Forms.TextBox()
        Me.ST15 = New System.Windows.Forms.TextBox()
        Me.ST14 = New System.Windows.Forms.TextBox()
        Me.ST13 = New System.Windows.Forms.TextBox()
        Me.ST12 = New System.Windows.Forms.TextBox()
        Me.ST11 = New System.Windows.Forms.TextBox()
        Me.ST10 = New System.Windows.Forms.TextBox()
        Me.ST9 = New System.Windows.Forms.TextBox()
        Me.ST8 = New System.Windows.Forms.TextBox()
        Me.ST7 = New System.Windows.Forms.TextBox()
        Me.ST6 = New System.Windows.Forms.TextBox()
        Me.ST5 = New System.Windows.Forms.TextBox()
        Me.ST4 = New System.Windows.Forms.TextBox()
        Me.ST3 = New System.Windows.Forms.TextBox()
        Me.ST2 = New System.Windows.Forms.TextBox()
        Me.ST1 = New System.Windows.Forms.TextBox()
        Me.L16 = New System.Windows.Forms.Label()
        Me.L15 = New System.Windows.Forms.Label()
        Me.L14 = New System.Windows.Forms.Label()
        Me.L13 = New System.Windows.Forms.Label()
        Me.L12 = New System.Windows.Forms.Label()
        Me.L11 = New System.Windows.Forms.Label()
        Me.L10 = New System.Windows.Forms.Label()
        Me.L9 = New System.Windows.Forms.Label()
        Me.L8 = New System.Windows.Forms.Label()
        Me.L7 = New System.Windows.Forms.Label()
        Me.L6 = New System.Windows.Forms.Label()
        Me.L5 = New System.Windows.Forms.Label()
        Me.L4 = New System.Windows.Forms.Label()
        Me.L3 = New System.Windows.Forms.Label()
        Me.L2 = New System.Windows.Forms.Label()
        Me.L1 = New System.Windows.Forms.Label()
        Me.CBschreiben = New System.Windows.Forms.Button()
        Me.Pfestwert = New System.Windows.Forms.Panel()
        Me.TXTfestwert = New System.Windows.Forms.TextBox()
        Me.CBuebernahmeparameter = New System.Windows.Forms.ComboBox()
        Me.LBLfestwert = New System.Windows.Forms.Label()
        Me.Pgrenzwert = New System.Windows.Forms.Panel()
        Me.LBLvonparameter = New System.Windows.Forms.Label()
        Me.TXTgrenzwert = New System.Windows.Forms.TextBox()
        Me.CBvonparameter = New System.Windows.Forms.ComboBox()
        Me.LBGrenzwert = New System.Windows.Forms.Label()
        Me.Pbei = New System.Windows.Forms.Panel()
        Me.LBLdesgrenzwertes = New System.Windows.Forms.Label()
        Me.RBunterschreiten = New System.Windows.Forms.RadioButton()
        Me.RBueberschreiten = New System.Windows.Forms.RadioButton()
        Me.LBLbei = New System.Windows.Forms.Label()
        Me.Puebernahme = New System.Windows.Forms.Panel()
        Me.RBparameter = New System.Windows.Forms.RadioButton()
        Me.RBFestwert = New System.Windows.Forms.RadioButton()
        Me.LBLuebernahme = New System.Windows.Forms.Label()
        Me.Pkurve = New System.Windows.Forms.Panel()
        Me.TXTkurve = New System.Windows.Forms.TextBox()
        Me.LBLkurve = New System.Windows.Forms.Label()
        Me.Pnachbehandlung = New System.Windows.Forms.Panel()
        Me.RBnachnein = New System.Windows.Forms.RadioButton()
        Me.RBnachja = New System.Windows.Forms.RadioButton()
        Me.LBLnachbehandlung = New System.Windows.Forms.Label()
        Me.LBLbw = New System.Windows.Forms.Label()
        Me.TXTunit = New System.Windows.Forms.TextBox()
        Me.TXTEnde = New System.Windows.Forms.TextBox()
        Me.TXTAnfang = New System.Windows.Forms.TextBox()
        Me.CBparameter = New System.Windows.Forms.ComboBox()
        Me.LBLparameter = New System.Windows.Forms.Label()
        Me.LBLunit = New System.Windows.Forms.Label()
        Me.LBLende = New System.Windows.Forms.Label()
        Me.LBLAnfang = New System.Windows.Forms.Label()
        Me.CBback = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.Psub.SuspendLayout()
        Me.Paddsub.SuspendLayout()
        Me.Pfaktor.SuspendLayout()
        Me.Plinpara.SuspendLayout()
        Me.Pwie.SuspendLayout()
        Me.Pb.SuspendLayout()
        Me.Pfestwert.SuspendLayout()
        Me.Pgrenzwert.SuspendLayout()
        Me.Pbei.SuspendLayout()
        Me.Puebernahme.SuspendLayout()
        Me.Pkurve.SuspendLayout()
        Me.Pnachbehandlung.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Psub)
        Me.Panel1.Controls.Add(Me.Paddsub)
        Me.Panel1.Controls.Add(Me.Pfaktor)
        Me.Panel1.Controls.Add(Me.Plinpara)
        Me.Panel1.Controls.Add(Me.Pwie)
        Me.Panel1.Controls.Add(Me.CBok)
        Me.Panel1.Controls.Add(Me.Pb)
        Me.Panel1.Controls.Add(Me.CBschreiben)
        Me.Panel1.Controls.Add(Me.Pfestwert)
        Me.Panel1.Controls.Add(Me.Pgrenzwert)
        Me.Panel1.Controls.Add(Me.Pbei)
        Me.Panel1.Controls.Add(Me.Puebernahme)
        Me.Panel1.Controls.Add(Me.Pkurve)
        Me.Panel1.Controls.Add(Me.Pnachbehandlung)
        Me.Panel1.Controls.Add(Me.LBLbw)
        Me.Panel1.Controls.Add(Me.TXTunit)
        Me.Panel1.Controls.Add(Me.TXTEnde)
        Me.Panel1.Controls.Add(Me.TXTAnfang)
        Me.Panel1.Controls.Add(Me.CBparameter)
        Me.Panel1.Controls.Add(Me.LBLparameter)
        Me.Panel1.Controls.Add(Me.LBLunit)
        Me.Panel1.Controls.Add(Me.LBLende)
        Me.Panel1.Controls.Add(Me.LBLAnfang)
        Me.Panel1.Location = New System.Drawing.Point(39, 33)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(623, 526)
        Me.Panel1.TabIndex = 0
        '
        'Psub
        '
        Me.Psub.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Psub.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Psub.Controls.Add(Me.TXTminus)
        Me.Psub.Controls.Add(Me.LBLminus)
        Me.Psub.Location = New System.Drawing.Point(292, 319)
        Me.Psub.Name = "Psub"
        Me.Psub.Size = New System.Drawing.Size(105, 90)
        Me.Psub.TabIndex = 135
        Me.Psub.Visible = False
        '
        'TXTminus
        '
        Me.TXTminus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TXTminus.Location = New System.Drawing.Point(29, 39)
        Me.TXTminus.Name = "TXTminus"
        Me.TXTminus.Size = New System.Drawing.Size(44, 20)
        Me.TXTminus.TabIndex = 128
        Me.TXTminus.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LBLminus
        '
        Me.LBLminus.BackColor = System.Drawing.Color.Silver
        Me.LBLminus.Location = New System.Drawing.Point(1, 1)
        Me.LBLminus.Name = "LBLminus"
        Me.LBLminus.Size = New System.Drawing.Size(101, 18)
        Me.LBLminus.TabIndex = 119
        Me.LBLminus.Text = "Paramerter minus"
        Me.LBLminus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Paddsub
        '
        Me.Paddsub.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Paddsub.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Paddsub.Controls.Add(Me.RBsub)
        Me.Paddsub.Controls.Add(Me.RBadd)
        Me.Paddsub.Controls.Add(Me.LBLkorr)
        Me.Paddsub.Location = New System.Drawing.Point(506, 319)
        Me.Paddsub.Name = "Paddsub"
        Me.Paddsub.Size = New System.Drawing.Size(105, 90)
        Me.Paddsub.TabIndex = 134
        Me.Paddsub.Visible = False
        '
        'RBsub
        '
        Me.RBsub.AutoSize = True
        Me.RBsub.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RBsub.Location = New System.Drawing.Point(5, 54)
        Me.RBsub.Name = "RBsub"
        Me.RBsub.Size = New System.Drawing.Size(83, 17)
        Me.RBsub.TabIndex = 118
        Me.RBsub.TabStop = True
        Me.RBsub.Text = "subtrahieren"
        Me.RBsub.UseVisualStyleBackColor = True
        '
        'RBadd
        '
        Me.RBadd.AutoSize = True
        Me.RBadd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RBadd.Location = New System.Drawing.Point(5, 27)
        Me.RBadd.Name = "RBadd"
        Me.RBadd.Size = New System.Drawing.Size(66, 17)
        Me.RBadd.TabIndex = 117
        Me.RBadd.TabStop = True
        Me.RBadd.Text = "addieren"
        Me.RBadd.UseVisualStyleBackColor = True
        '
        'LBLkorr
        '
        Me.LBLkorr.BackColor = System.Drawing.Color.Silver
        Me.LBLkorr.Location = New System.Drawing.Point(1, 1)
        Me.LBLkorr.Name = "LBLkorr"
        Me.LBLkorr.Size = New System.Drawing.Size(101, 18)
        Me.LBLkorr.TabIndex = 116
        Me.LBLkorr.Text = "Korrekturwert"
        Me.LBLkorr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Pfaktor
        '
        Me.Pfaktor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Pfaktor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pfaktor.Controls.Add(Me.TXTfaktor)
        Me.Pfaktor.Controls.Add(Me.LBLfaktor)
        Me.Pfaktor.Location = New System.Drawing.Point(399, 319)
        Me.Pfaktor.Name = "Pfaktor"
        Me.Pfaktor.Size = New System.Drawing.Size(105, 90)
        Me.Pfaktor.TabIndex = 133
        Me.Pfaktor.Visible = False
        '
        'TXTfaktor
        '
        Me.TXTfaktor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TXTfaktor.Location = New System.Drawing.Point(29, 39)
        Me.TXTfaktor.Name = "TXTfaktor"
        Me.TXTfaktor.Size = New System.Drawing.Size(44, 20)
        Me.TXTfaktor.TabIndex = 128
        Me.TXTfaktor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LBLfaktor
        '
        Me.LBLfaktor.BackColor = System.Drawing.Color.Silver
        Me.LBLfaktor.Location = New System.Drawing.Point(1, 1)
        Me.LBLfaktor.Name = "LBLfaktor"
        Me.LBLfaktor.Size = New System.Drawing.Size(101, 18)
        Me.LBLfaktor.TabIndex = 119
        Me.LBLfaktor.Text = "Faktor"
        Me.LBLfaktor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Plinpara
        '
        Me.Plinpara.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Plinpara.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Plinpara.Controls.Add(Me.CBlinpara)
        Me.Plinpara.Controls.Add(Me.LBLlinpara)
        Me.Plinpara.Location = New System.Drawing.Point(185, 319)
        Me.Plinpara.Name = "Plinpara"
        Me.Plinpara.Size = New System.Drawing.Size(105, 90)
        Me.Plinpara.TabIndex = 132
        Me.Plinpara.Visible = False
        '
        'CBlinpara
        '
        Me.CBlinpara.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBlinpara.FormattingEnabled = True
        Me.CBlinpara.Location = New System.Drawing.Point(0, 38)
        Me.CBlinpara.Name = "CBlinpara"
        Me.CBlinpara.Size = New System.Drawing.Size(102, 21)
        Me.CBlinpara.TabIndex = 126
        '
        'LBLlinpara
        '
        Me.LBLlinpara.BackColor = System.Drawing.Color.Silver
        Me.LBLlinpara.Location = New System.Drawing.Point(1, 1)
        Me.LBLlinpara.Name = "LBLlinpara"
        Me.LBLlinpara.Size = New System.Drawing.Size(101, 18)
        Me.LBLlinpara.TabIndex = 125
        Me.LBLlinpara.Text = "Parameter"
        Me.LBLlinpara.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Pwie
        '
        Me.Pwie.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Pwie.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pwie.Controls.Add(Me.RBlin)
        Me.Pwie.Controls.Add(Me.RBgk)
        Me.Pwie.Controls.Add(Me.LBLwie)
        Me.Pwie.Location = New System.Drawing.Point(399, 141)
        Me.Pwie.Name = "Pwie"
        Me.Pwie.Size = New System.Drawing.Size(105, 72)
        Me.Pwie.TabIndex = 131
        Me.Pwie.Visible = False
        '
        'RBlin
        '
        Me.RBlin.AutoSize = True
        Me.RBlin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RBlin.Location = New System.Drawing.Point(5, 44)
        Me.RBlin.Name = "RBlin"
        Me.RBlin.Size = New System.Drawing.Size(71, 17)
        Me.RBlin.TabIndex = 118
        Me.RBlin.TabStop = True
        Me.RBlin.Text = "lin. Komp."
        Me.RBlin.UseVisualStyleBackColor = True
        '
        'RBgk
        '
        Me.RBgk.AutoSize = True
        Me.RBgk.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RBgk.Location = New System.Drawing.Point(5, 21)
        Me.RBgk.Name = "RBgk"
        Me.RBgk.Size = New System.Drawing.Size(64, 17)
        Me.RBgk.TabIndex = 117
        Me.RBgk.TabStop = True
        Me.RBgk.Text = "Grenzw."
        Me.RBgk.UseVisualStyleBackColor = True
        '
        'LBLwie
        '
        Me.LBLwie.BackColor = System.Drawing.Color.Silver
        Me.LBLwie.Location = New System.Drawing.Point(1, 1)
        Me.LBLwie.Name = "LBLwie"
        Me.LBLwie.Size = New System.Drawing.Size(101, 18)
        Me.LBLwie.TabIndex = 116
        Me.LBLwie.Text = "wie"
        Me.LBLwie.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CBok
        '
        Me.CBok.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CBok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBok.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBok.Location = New System.Drawing.Point(9, 484)
        Me.CBok.Name = "CBok"
        Me.CBok.Size = New System.Drawing.Size(159, 35)
        Me.CBok.TabIndex = 130
        Me.CBok.Text = "ok"
        Me.CBok.UseVisualStyleBackColor = False
        Me.CBok.Visible = False
        '
        'Pb
        '
        Me.Pb.Controls.Add(Me.STP0)
        Me.Pb.Controls.Add(Me.STP16)
        Me.Pb.Controls.Add(Me.STP15)
        Me.Pb.Controls.Add(Me.STP14)
        Me.Pb.Controls.Add(Me.STP13)
        Me.Pb.Controls.Add(Me.STP12)
        Me.Pb.Controls.Add(Me.STP11)
        Me.Pb.Controls.Add(Me.STP10)
        Me.Pb.Controls.Add(Me.STP9)
        Me.Pb.Controls.Add(Me.STP8)
        Me.Pb.Controls.Add(Me.STP7)
        Me.Pb.Controls.Add(Me.STP6)
        Me.Pb.Controls.Add(Me.STP5)
        Me.Pb.Controls.Add(Me.STP4)
        Me.Pb.Controls.Add(Me.STP3)
        Me.Pb.Controls.Add(Me.STP2)
        Me.Pb.Controls.Add(Me.STP1)
        Me.Pb.Controls.Add(Me.K16)
        Me.Pb.Controls.Add(Me.K15)
        Me.Pb.Controls.Add(Me.K14)
        Me.Pb.Controls.Add(Me.K13)
        Me.Pb.Controls.Add(Me.K12)
        Me.Pb.Controls.Add(Me.K11)
        Me.Pb.Controls.Add(Me.K10)
        Me.Pb.Controls.Add(Me.K9)
        Me.Pb.Controls.Add(Me.K8)
        Me.Pb.Controls.Add(Me.K7)
        Me.Pb.Controls.Add(Me.K6)
        Me.Pb.Controls.Add(Me.K5)
        Me.Pb.Controls.Add(Me.K4)
        Me.Pb.Controls.Add(Me.K3)
        Me.Pb.Controls.Add(Me.K2)
        Me.Pb.Controls.Add(Me.K1)
        Me.Pb.Controls.Add(Me.ST0)
        Me.Pb.Controls.Add(Me.L0)
        Me.Pb.Controls.Add(Me.ST16)
        Me.Pb.Controls.Add(Me.ST15)
        Me.Pb.Controls.Add(Me.ST14)
        Me.Pb.Controls.Add(Me.ST13)
        Me.Pb.Controls.Add(Me.ST12)
        Me.Pb.Controls.Add(Me.ST11)
        Me.Pb.Controls.Add(Me.ST10)
        Me.Pb.Controls.Add(Me.ST9)
        Me.Pb.Controls.Add(Me.ST8)
        Me.Pb.Controls.Add(Me.ST7)
        Me.Pb.Controls.Add(Me.ST6)
        Me.Pb.Controls.Add(Me.ST5)
        Me.Pb.Controls.Add(Me.ST4)
        Me.Pb.Controls.Add(Me.ST3)
        Me.Pb.Controls.Add(Me.ST2)
        Me.Pb.Controls.Add(Me.ST1)
        Me.Pb.Controls.Add(Me.L16)
        Me.Pb.Controls.Add(Me.L15)
        Me.Pb.Controls.Add(Me.L14)
        Me.Pb.Controls.Add(Me.L13)
        Me.Pb.Controls.Add(Me.L12)
        Me.Pb.Controls.Add(Me.L11)
        Me.Pb.Controls.Add(Me.L10)
        Me.Pb.Controls.Add(Me.L9)
        Me.Pb.Controls.Add(Me.L8)
        Me.Pb.Controls.Add(Me.L7)
        Me.Pb.Controls.Add(Me.L6)
        Me.Pb.Controls.Add(Me.L5)
        Me.Pb.Controls.Add(Me.L4)
        Me.Pb.Controls.Add(Me.L3)
        Me.Pb.Controls.Add(Me.L2)
        Me.Pb.Controls.Add(Me.L1)
        Me.Pb.Location = New System.Drawing.Point(9, 140)
        Me.Pb.Name = "Pb"
        Me.Pb.Size = New System.Drawing.Size(163, 343)
        Me.Pb.TabIndex = 129
        Me.Pb.Visible = False
        '
        'STP0
        '
        Me.STP0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.STP0.Location = New System.Drawing.Point(23, 1)
        Me.STP0.Name = "STP0"
        Me.STP0.Size = New System.Drawing.Size(44, 20)
        Me.STP0.TabIndex = 211
        '
        'STP16
        '
        Me.STP16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.STP16.Location = New System.Drawing.Point(23, 321)
        Me.STP16.Name = "STP16"
        Me.STP16.Size = New System.Drawing.Size(44, 20)
        Me.STP16.TabIndex = 210
        '
        'STP15
        '
        Me.STP15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.STP15.Location = New System.Drawing.Point(23, 301)
        Me.STP15.Name = "STP15"
        Me.STP15.Size = New System.Drawing.Size(44, 20)
        Me.STP15.TabIndex = 209
        '
        'STP14
        '
        Me.STP14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.STP14.Location = New System.Drawing.Point(23, 281)
        Me.STP14.Name = "STP14"
        Me.STP14.Size = New System.Drawing.Size(44, 20)
        Me.STP14.TabIndex = 208
        '
        'STP13
        '
        Me.STP13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.STP13.Location = New System.Drawing.Point(23, 261)
        Me.STP13.Name = "STP13"
        Me.STP13.Size = New System.Drawing.Size(44, 20)
        Me.STP13.TabIndex = 207
        '
        'STP12
        '
        Me.STP12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.STP12.Location = New System.Drawing.Point(23, 241)
        Me.STP12.Name = "STP12"
        Me.STP12.Size = New System.Drawing.Size(44, 20)
        Me.STP12.TabIndex = 206
        '
        'STP11
        '
        Me.STP11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.STP11.Location = New System.Drawing.Point(23, 221)
        Me.STP11.Name = "STP11"
        Me.STP11.Size = New System.Drawing.Size(44, 20)
        Me.STP11.TabIndex = 205
        '
        'STP10
        '
        Me.STP10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.STP10.Location = New System.Drawing.Point(23, 201)
        Me.STP10.Name = "STP10"
        Me.STP10.Size = New System.Drawing.Size(44, 20)
        Me.STP10.TabIndex = 204
        '
        'STP9
        '
        Me.STP9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.STP9.Location = New System.Drawing.Point(23, 181)
        Me.STP9.Name = "STP9"
        Me.STP9.Size = New System.Drawing.Size(44, 20)
        Me.STP9.TabIndex = 203
        '
        'STP8
        '
        Me.STP8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.STP8.Location = New System.Drawing.Point(23, 161)
        Me.STP8.Name = "STP8"
        Me.STP8.Size = New System.Drawing.Size(44, 20)
        Me.STP8.TabIndex = 202
        '
        'STP7
        '
        Me.STP7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.STP7.Location = New System.Drawing.Point(23, 141)
        Me.STP7.Name = "STP7"
        Me.STP7.Size = New System.Drawing.Size(44, 20)
        Me.STP7.TabIndex = 201
        '
        'STP6
        '
        Me.STP6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.STP6.Location = New System.Drawing.Point(23, 121)
        Me.STP6.Name = "STP6"
        Me.STP6.Size = New System.Drawing.Size(44, 20)
        Me.STP6.TabIndex = 200
        '
        'STP5
        '
        Me.STP5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.STP5.Location = New System.Drawing.Point(23, 101)
        Me.STP5.Name = "STP5"
        Me.STP5.Size = New System.Drawing.Size(44, 20)
        Me.STP5.TabIndex = 199
        '
        'STP4
        '
        Me.STP4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.STP4.Location = New System.Drawing.Point(23, 81)
        Me.STP4.Name = "STP4"
        Me.STP4.Size = New System.Drawing.Size(44, 20)
        Me.STP4.TabIndex = 198
        '
        'STP3
        '
        Me.STP3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.STP3.Location = New System.Drawing.Point(23, 61)
        Me.STP3.Name = "STP3"
        Me.STP3.Size = New System.Drawing.Size(44, 20)
        Me.STP3.TabIndex = 197
        '
        'STP2
        '
        Me.STP2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.STP2.Location = New System.Drawing.Point(23, 41)
        Me.STP2.Name = "STP2"
        Me.STP2.Size = New System.Drawing.Size(44, 20)
        Me.STP2.TabIndex = 196
        '
        'STP1
        '
        Me.STP1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.STP1.Location = New System.Drawing.Point(23, 21)
        Me.STP1.Name = "STP1"
        Me.STP1.Size = New System.Drawing.Size(44, 20)
        Me.STP1.TabIndex = 195
        '
        'K16
        '
        Me.K16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.K16.Location = New System.Drawing.Point(115, 321)
        Me.K16.Name = "K16"
        Me.K16.Size = New System.Drawing.Size(44, 20)
        Me.K16.TabIndex = 194
        Me.K16.Visible = False
        '
        'K15
        '
        Me.K15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.K15.Location = New System.Drawing.Point(115, 301)
        Me.K15.Name = "K15"
        Me.K15.Size = New System.Drawing.Size(44, 20)
        Me.K15.TabIndex = 193
        Me.K15.Visible = False
        '
        'K14
        '
        Me.K14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.K14.Location = New System.Drawing.Point(115, 281)
        Me.K14.Name = "K14"
        Me.K14.Size = New System.Drawing.Size(44, 20)
        Me.K14.TabIndex = 192
        Me.K14.Visible = False
        '
        'K13
        '
        Me.K13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.K13.Location = New System.Drawing.Point(115, 261)
        Me.K13.Name = "K13"
        Me.K13.Size = New System.Drawing.Size(44, 20)
        Me.K13.TabIndex = 191
        Me.K13.Visible = False
        '
        'K12
        '
        Me.K12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.K12.Location = New System.Drawing.Point(115, 241)
        Me.K12.Name = "K12"
        Me.K12.Size = New System.Drawing.Size(44, 20)
        Me.K12.TabIndex = 190
        Me.K12.Visible = False
        '
        'K11
        '
        Me.K11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.K11.Location = New System.Drawing.Point(115, 221)
        Me.K11.Name = "K11"
        Me.K11.Size = New System.Drawing.Size(44, 20)
        Me.K11.TabIndex = 189
        Me.K11.Visible = False
        '
        'K10
        '
        Me.K10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.K10.Location = New System.Drawing.Point(115, 201)
        Me.K10.Name = "K10"
        Me.K10.Size = New System.Drawing.Size(44, 20)
        Me.K10.TabIndex = 188
        Me.K10.Visible = False
        '
        'K9
        '
        Me.K9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.K9.Location = New System.Drawing.Point(115, 181)
        Me.K9.Name = "K9"
        Me.K9.Size = New System.Drawing.Size(44, 20)
        Me.K9.TabIndex = 187
        Me.K9.Visible = False
        '
        'K8
        '
        Me.K8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.K8.Location = New System.Drawing.Point(115, 161)
        Me.K8.Name = "K8"
        Me.K8.Size = New System.Drawing.Size(44, 20)
        Me.K8.TabIndex = 186
        Me.K8.Visible = False
        '
        'K7
        '
        Me.K7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.K7.Location = New System.Drawing.Point(115, 141)
        Me.K7.Name = "K7"
        Me.K7.Size = New System.Drawing.Size(44, 20)
        Me.K7.TabIndex = 185
        Me.K7.Visible = False
        '
        'K6
        '
        Me.K6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.K6.Location = New System.Drawing.Point(115, 121)
        Me.K6.Name = "K6"
        Me.K6.Size = New System.Drawing.Size(44, 20)
        Me.K6.TabIndex = 184
        Me.K6.Visible = False
        '
        'K5
        '
        Me.K5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.K5.Location = New System.Drawing.Point(115, 101)
        Me.K5.Name = "K5"
        Me.K5.Size = New System.Drawing.Size(44, 20)
        Me.K5.TabIndex = 183
        Me.K5.Visible = False
        '
        'K4
        '
        Me.K4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.K4.Location = New System.Drawing.Point(115, 81)
        Me.K4.Name = "K4"
        Me.K4.Size = New System.Drawing.Size(44, 20)
        Me.K4.TabIndex = 182
        Me.K4.Visible = False
        '
        'K3
        '
        Me.K3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.K3.Location = New System.Drawing.Point(115, 61)
        Me.K3.Name = "K3"
        Me.K3.Size = New System.Drawing.Size(44, 20)
        Me.K3.TabIndex = 181
        Me.K3.Visible = False
        '
        'K2
        '
        Me.K2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.K2.Location = New System.Drawing.Point(115, 41)
        Me.K2.Name = "K2"
        Me.K2.Size = New System.Drawing.Size(44, 20)
        Me.K2.TabIndex = 180
        Me.K2.Visible = False
        '
        'K1
        '
        Me.K1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.K1.Location = New System.Drawing.Point(115, 21)
        Me.K1.Name = "K1"
        Me.K1.Size = New System.Drawing.Size(44, 20)
        Me.K1.TabIndex = 179
        Me.K1.Visible = False
        '
        'ST0
        '
        Me.ST0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ST0.Location = New System.Drawing.Point(69, 1)
        Me.ST0.Name = "ST0"
        Me.ST0.Size = New System.Drawing.Size(44, 20)
        Me.ST0.TabIndex = 178
        Me.ST0.Visible = False
        '
        'L0
        '
        Me.L0.BackColor = System.Drawing.Color.Silver
        Me.L0.Location = New System.Drawing.Point(2, 1)
        Me.L0.Name = "L0"
        Me.L0.Size = New System.Drawing.Size(19, 18)
        Me.L0.TabIndex = 177
        Me.L0.Text = "  0"
        Me.L0.Visible = False
        '
        'ST16
        '
        Me.ST16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ST16.Location = New System.Drawing.Point(69, 321)
        Me.ST16.Name = "ST16"
        Me.ST16.Size = New System.Drawing.Size(44, 20)
        Me.ST16.TabIndex = 176
        Me.ST16.Visible = False
        '
        'ST15
        '
        Me.ST15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ST15.Location = New System.Drawing.Point(69, 301)
        Me.ST15.Name = "ST15"
        Me.ST15.Size = New System.Drawing.Size(44, 20)
        Me.ST15.TabIndex = 175
        Me.ST15.Visible = False
        '
        'ST14
        '
        Me.ST14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ST14.Location = New System.Drawing.Point(69, 281)
        Me.ST14.Name = "ST14"
        Me.ST14.Size = New System.Drawing.Size(44, 20)
        Me.ST14.TabIndex = 174
        Me.ST14.Visible = False
        '
        'ST13
        '
        Me.ST13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ST13.Location = New System.Drawing.Point(69, 261)
        Me.ST13.Name = "ST13"
        Me.ST13.Size = New System.Drawing.Size(44, 20)
        Me.ST13.TabIndex = 173
        Me.ST13.Visible = False
        '
        'ST12
        '
        Me.ST12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ST12.Location = New System.Drawing.Point(69, 241)
        Me.ST12.Name = "ST12"
        Me.ST12.Size = New System.Drawing.Size(44, 20)
        Me.ST12.TabIndex = 172
        Me.ST12.Visible = False
        '
        'ST11
        '
        Me.ST11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ST11.Location = New System.Drawing.Point(69, 221)
        Me.ST11.Name = "ST11"
        Me.ST11.Size = New System.Drawing.Size(44, 20)
        Me.ST11.TabIndex = 171
        Me.ST11.Visible = False
        '
        'ST10
        '
        Me.ST10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ST10.Location = New System.Drawing.Point(69, 201)
        Me.ST10.Name = "ST10"
        Me.ST10.Size = New System.Drawing.Size(44, 20)
        Me.ST10.TabIndex = 170
        Me.ST10.Visible = False
        '
        'ST9
        '
        Me.ST9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ST9.Location = New System.Drawing.Point(69, 181)
        Me.ST9.Name = "ST9"
        Me.ST9.Size = New System.Drawing.Size(44, 20)
        Me.ST9.TabIndex = 169
        Me.ST9.Visible = False
        '
        'ST8
        '
        Me.ST8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ST8.Location = New System.Drawing.Point(69, 161)
        Me.ST8.Name = "ST8"
        Me.ST8.Size = New System.Drawing.Size(44, 20)
        Me.ST8.TabIndex = 168
        Me.ST8.Visible = False
        '
        'ST7
        '
        Me.ST7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ST7.Location = New System.Drawing.Point(69, 141)
        Me.ST7.Name = "ST7"
        Me.ST7.Size = New System.Drawing.Size(44, 20)
        Me.ST7.TabIndex = 167
        Me.ST7.Visible = False
        '
        'ST6
        '
        Me.ST6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ST6.Location = New System.Drawing.Point(69, 121)
        Me.ST6.Name = "ST6"
        Me.ST6.Size = New System.Drawing.Size(44, 20)
        Me.ST6.TabIndex = 166
        Me.ST6.Visible = False
        '
        'ST5
        '
        Me.ST5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ST5.Location = New System.Drawing.Point(69, 101)
        Me.ST5.Name = "ST5"
        Me.ST5.Size = New System.Drawing.Size(44, 20)
        Me.ST5.TabIndex = 165
        Me.ST5.Visible = False
        '
        'ST4
        '
        Me.ST4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ST4.Location = New System.Drawing.Point(69, 81)
        Me.ST4.Name = "ST4"
        Me.ST4.Size = New System.Drawing.Size(44, 20)
        Me.ST4.TabIndex = 164
        Me.ST4.Visible = False
        '
        'ST3
        '
        Me.ST3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ST3.Location = New System.Drawing.Point(69, 61)
        Me.ST3.Name = "ST3"
        Me.ST3.Size = New System.Drawing.Size(44, 20)
        Me.ST3.TabIndex = 163
        Me.ST3.Visible = False
        '
        'ST2
        '
        Me.ST2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ST2.Location = New System.Drawing.Point(69, 41)
        Me.ST2.Name = "ST2"
        Me.ST2.Size = New System.Drawing.Size(44, 20)
        Me.ST2.TabIndex = 162
        Me.ST2.Visible = False
        '
        'ST1
        '
        Me.ST1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ST1.Location = New System.Drawing.Point(69, 21)
        Me.ST1.Name = "ST1"
        Me.ST1.Size = New System.Drawing.Size(44, 20)
        Me.ST1.TabIndex = 161
        Me.ST1.Visible = False
        '
        'L16
        '
        Me.L16.BackColor = System.Drawing.Color.Silver
        Me.L16.Location = New System.Drawing.Point(2, 321)
        Me.L16.Name = "L16"
        Me.L16.Size = New System.Drawing.Size(19, 18)
        Me.L16.TabIndex = 160
        Me.L16.Text = "16"
        Me.L16.Visible = False
        '
        'L15
        '
        Me.L15.BackColor = System.Drawing.Color.Silver
        Me.L15.Location = New System.Drawing.Point(2, 301)
        Me.L15.Name = "L15"
        Me.L15.Size = New System.Drawing.Size(19, 18)
        Me.L15.TabIndex = 159
        Me.L15.Text = "15"
        Me.L15.Visible = False
        '
        'L14
        '
        Me.L14.BackColor = System.Drawing.Color.Silver
        Me.L14.Location = New System.Drawing.Point(2, 281)
        Me.L14.Name = "L14"
        Me.L14.Size = New System.Drawing.Size(19, 18)
        Me.L14.TabIndex = 158
        Me.L14.Text = "14"
        Me.L14.Visible = False
        '
        'L13
        '
        Me.L13.BackColor = System.Drawing.Color.Silver
        Me.L13.Location = New System.Drawing.Point(2, 261)
        Me.L13.Name = "L13"
        Me.L13.Size = New System.Drawing.Size(19, 18)
        Me.L13.TabIndex = 157
        Me.L13.Text = "13"
        Me.L13.Visible = False
        '
        'L12
        '
        Me.L12.BackColor = System.Drawing.Color.Silver
        Me.L12.Location = New System.Drawing.Point(2, 241)
        Me.L12.Name = "L12"
        Me.L12.Size = New System.Drawing.Size(19, 18)
        Me.L12.TabIndex = 156
        Me.L12.Text = "12"
        Me.L12.Visible = False
        '
        'L11
        '
        Me.L11.BackColor = System.Drawing.Color.Silver
        Me.L11.Location = New System.Drawing.Point(2, 221)
        Me.L11.Name = "L11"
        Me.L11.Size = New System.Drawing.Size(19, 18)
        Me.L11.TabIndex = 155
        Me.L11.Text = "11"
        Me.L11.Visible = False
        '
        'L10
        '
        Me.L10.BackColor = System.Drawing.Color.Silver
        Me.L10.Location = New System.Drawing.Point(2, 201)
        Me.L10.Name = "L10"
        Me.L10.Size = New System.Drawing.Size(19, 18)
        Me.L10.TabIndex = 154
        Me.L10.Text = "10"
        Me.L10.Visible = False
        '
        'L9
        '
        Me.L9.BackColor = System.Drawing.Color.Silver
        Me.L9.Location = New System.Drawing.Point(2, 181)
        Me.L9.Name = "L9"
        Me.L9.Size = New System.Drawing.Size(19, 18)
        Me.L9.TabIndex = 153
        Me.L9.Text = "  9"
        Me.L9.Visible = False
        '
        'L8
        '
        Me.L8.BackColor = System.Drawing.Color.Silver
        Me.L8.Location = New System.Drawing.Point(2, 161)
        Me.L8.Name = "L8"
        Me.L8.Size = New System.Drawing.Size(19, 18)
        Me.L8.TabIndex = 152
        Me.L8.Text = "  8"
        Me.L8.Visible = False
        '
        'L7
        '
        Me.L7.BackColor = System.Drawing.Color.Silver
        Me.L7.Location = New System.Drawing.Point(2, 141)
        Me.L7.Name = "L7"
        Me.L7.Size = New System.Drawing.Size(19, 18)
        Me.L7.TabIndex = 151
        Me.L7.Text = "  7"
        Me.L7.Visible = False
        '
        'L6
        '
        Me.L6.BackColor = System.Drawing.Color.Silver
        Me.L6.Location = New System.Drawing.Point(2, 121)
        Me.L6.Name = "L6"
        Me.L6.Size = New System.Drawing.Size(19, 18)
        Me.L6.TabIndex = 150
        Me.L6.Text = "  6"
        Me.L6.Visible = False
        '
        'L5
        '
        Me.L5.BackColor = System.Drawing.Color.Silver
        Me.L5.Location = New System.Drawing.Point(2, 101)
        Me.L5.Name = "L5"
        Me.L5.Size = New System.Drawing.Size(19, 18)
        Me.L5.TabIndex = 149
        Me.L5.Text = "  5"
        Me.L5.Visible = False
        '
        'L4
        '
        Me.L4.BackColor = System.Drawing.Color.Silver
        Me.L4.Location = New System.Drawing.Point(2, 81)
        Me.L4.Name = "L4"
        Me.L4.Size = New System.Drawing.Size(19, 18)
        Me.L4.TabIndex = 148
        Me.L4.Text = "  4"
        Me.L4.Visible = False
        '
        'L3
        '
        Me.L3.BackColor = System.Drawing.Color.Silver
        Me.L3.Location = New System.Drawing.Point(2, 61)
        Me.L3.Name = "L3"
        Me.L3.Size = New System.Drawing.Size(19, 18)
        Me.L3.TabIndex = 147
        Me.L3.Text = "  3"
        Me.L3.Visible = False
        '
        'L2
        '
        Me.L2.BackColor = System.Drawing.Color.Silver
        Me.L2.Location = New System.Drawing.Point(2, 41)
        Me.L2.Name = "L2"
        Me.L2.Size = New System.Drawing.Size(19, 18)
        Me.L2.TabIndex = 146
        Me.L2.Text = "  2"
        Me.L2.Visible = False
        '
        'L1
        '
        Me.L1.BackColor = System.Drawing.Color.Silver
        Me.L1.Location = New System.Drawing.Point(2, 21)
        Me.L1.Name = "L1"
        Me.L1.Size = New System.Drawing.Size(19, 18)
        Me.L1.TabIndex = 145
        Me.L1.Text = "  1"
        Me.L1.Visible = False
        '
        'CBschreiben
        '
        Me.CBschreiben.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CBschreiben.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBschreiben.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBschreiben.Location = New System.Drawing.Point(317, 439)
        Me.CBschreiben.Name = "CBschreiben"
        Me.CBschreiben.Size = New System.Drawing.Size(158, 34)
        Me.CBschreiben.TabIndex = 128
        Me.CBschreiben.Text = "Kalibrierdaten zum RAMS schreiben"
        Me.CBschreiben.UseVisualStyleBackColor = False
        Me.CBschreiben.Visible = False
        '
        'Pfestwert
        '
        Me.Pfestwert.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Pfestwert.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pfestwert.Controls.Add(Me.TXTfestwert)
        Me.Pfestwert.Controls.Add(Me.CBuebernahmeparameter)
        Me.Pfestwert.Controls.Add(Me.LBLfestwert)
        Me.Pfestwert.Location = New System.Drawing.Point(399, 221)
        Me.Pfestwert.Name = "Pfestwert"
        Me.Pfestwert.Size = New System.Drawing.Size(105, 90)
        Me.Pfestwert.TabIndex = 127
        Me.Pfestwert.Visible = False
        '
        'TXTfestwert
        '
        Me.TXTfestwert.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TXTfestwert.Location = New System.Drawing.Point(29, 39)
        Me.TXTfestwert.Name = "TXTfestwert"
        Me.TXTfestwert.Size = New System.Drawing.Size(44, 20)
        Me.TXTfestwert.TabIndex = 127
        Me.TXTfestwert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TXTfestwert.Visible = False
        '
        'CBuebernahmeparameter
        '
        Me.CBuebernahmeparameter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBuebernahmeparameter.FormattingEnabled = True
        Me.CBuebernahmeparameter.Location = New System.Drawing.Point(1, 39)
        Me.CBuebernahmeparameter.Name = "CBuebernahmeparameter"
        Me.CBuebernahmeparameter.Size = New System.Drawing.Size(102, 21)
        Me.CBuebernahmeparameter.TabIndex = 126
        Me.CBuebernahmeparameter.Visible = False
        '
        'LBLfestwert
        '
        Me.LBLfestwert.BackColor = System.Drawing.Color.Silver
        Me.LBLfestwert.Location = New System.Drawing.Point(1, 1)
        Me.LBLfestwert.Name = "LBLfestwert"
        Me.LBLfestwert.Size = New System.Drawing.Size(101, 18)
        Me.LBLfestwert.TabIndex = 125
        Me.LBLfestwert.Text = "Festwert"
        Me.LBLfestwert.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Pgrenzwert
        '
        Me.Pgrenzwert.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Pgrenzwert.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pgrenzwert.Controls.Add(Me.LBLvonparameter)
        Me.Pgrenzwert.Controls.Add(Me.TXTgrenzwert)
        Me.Pgrenzwert.Controls.Add(Me.CBvonparameter)
        Me.Pgrenzwert.Controls.Add(Me.LBGrenzwert)
        Me.Pgrenzwert.Location = New System.Drawing.Point(185, 221)
        Me.Pgrenzwert.Name = "Pgrenzwert"
        Me.Pgrenzwert.Size = New System.Drawing.Size(105, 90)
        Me.Pgrenzwert.TabIndex = 126
        Me.Pgrenzwert.Visible = False
        '
        'LBLvonparameter
        '
        Me.LBLvonparameter.BackColor = System.Drawing.Color.Silver
        Me.LBLvonparameter.Location = New System.Drawing.Point(1, 44)
        Me.LBLvonparameter.Name = "LBLvonparameter"
        Me.LBLvonparameter.Size = New System.Drawing.Size(101, 18)
        Me.LBLvonparameter.TabIndex = 129
        Me.LBLvonparameter.Text = "von Parameter"
        Me.LBLvonparameter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TXTgrenzwert
        '
        Me.TXTgrenzwert.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TXTgrenzwert.Location = New System.Drawing.Point(29, 22)
        Me.TXTgrenzwert.Name = "TXTgrenzwert"
        Me.TXTgrenzwert.Size = New System.Drawing.Size(44, 20)
        Me.TXTgrenzwert.TabIndex = 128
        Me.TXTgrenzwert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CBvonparameter
        '
        Me.CBvonparameter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBvonparameter.FormattingEnabled = True
        Me.CBvonparameter.Location = New System.Drawing.Point(1, 65)
        Me.CBvonparameter.Name = "CBvonparameter"
        Me.CBvonparameter.Size = New System.Drawing.Size(102, 21)
        Me.CBvonparameter.TabIndex = 120
        '
        'LBGrenzwert
        '
        Me.LBGrenzwert.BackColor = System.Drawing.Color.Silver
        Me.LBGrenzwert.Location = New System.Drawing.Point(1, 1)
        Me.LBGrenzwert.Name = "LBGrenzwert"
        Me.LBGrenzwert.Size = New System.Drawing.Size(101, 18)
        Me.LBGrenzwert.TabIndex = 119
        Me.LBGrenzwert.Text = "Grenzwert"
        Me.LBGrenzwert.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Pbei
        '
        Me.Pbei.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Pbei.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pbei.Controls.Add(Me.LBLdesgrenzwertes)
        Me.Pbei.Controls.Add(Me.RBunterschreiten)
        Me.Pbei.Controls.Add(Me.RBueberschreiten)
        Me.Pbei.Controls.Add(Me.LBLbei)
        Me.Pbei.Location = New System.Drawing.Point(506, 221)
        Me.Pbei.Name = "Pbei"
        Me.Pbei.Size = New System.Drawing.Size(105, 90)
        Me.Pbei.TabIndex = 125
        Me.Pbei.Visible = False
        '
        'LBLdesgrenzwertes
        '
        Me.LBLdesgrenzwertes.BackColor = System.Drawing.Color.Silver
        Me.LBLdesgrenzwertes.Location = New System.Drawing.Point(1, 69)
        Me.LBLdesgrenzwertes.Name = "LBLdesgrenzwertes"
        Me.LBLdesgrenzwertes.Size = New System.Drawing.Size(101, 18)
        Me.LBLdesgrenzwertes.TabIndex = 119
        Me.LBLdesgrenzwertes.Text = "des Grenzwertes"
        Me.LBLdesgrenzwertes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RBunterschreiten
        '
        Me.RBunterschreiten.AutoSize = True
        Me.RBunterschreiten.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RBunterschreiten.Location = New System.Drawing.Point(5, 47)
        Me.RBunterschreiten.Name = "RBunterschreiten"
        Me.RBunterschreiten.Size = New System.Drawing.Size(94, 17)
        Me.RBunterschreiten.TabIndex = 118
        Me.RBunterschreiten.TabStop = True
        Me.RBunterschreiten.Text = "Unterschreiten"
        Me.RBunterschreiten.UseVisualStyleBackColor = True
        '
        'RBueberschreiten
        '
        Me.RBueberschreiten.AutoSize = True
        Me.RBueberschreiten.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RBueberschreiten.Location = New System.Drawing.Point(5, 22)
        Me.RBueberschreiten.Name = "RBueberschreiten"
        Me.RBueberschreiten.Size = New System.Drawing.Size(91, 17)
        Me.RBueberschreiten.TabIndex = 117
        Me.RBueberschreiten.TabStop = True
        Me.RBueberschreiten.Text = "Überschreiten"
        Me.RBueberschreiten.UseVisualStyleBackColor = True
        '
        'LBLbei
        '
        Me.LBLbei.BackColor = System.Drawing.Color.Silver
        Me.LBLbei.Location = New System.Drawing.Point(1, 1)
        Me.LBLbei.Name = "LBLbei"
        Me.LBLbei.Size = New System.Drawing.Size(101, 18)
        Me.LBLbei.TabIndex = 116
        Me.LBLbei.Text = "bei"
        Me.LBLbei.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Puebernahme
        '
        Me.Puebernahme.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Puebernahme.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Puebernahme.Controls.Add(Me.RBparameter)
        Me.Puebernahme.Controls.Add(Me.RBFestwert)
        Me.Puebernahme.Controls.Add(Me.LBLuebernahme)
        Me.Puebernahme.Location = New System.Drawing.Point(292, 221)
        Me.Puebernahme.Name = "Puebernahme"
        Me.Puebernahme.Size = New System.Drawing.Size(105, 90)
        Me.Puebernahme.TabIndex = 121
        Me.Puebernahme.Visible = False
        '
        'RBparameter
        '
        Me.RBparameter.AutoSize = True
        Me.RBparameter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RBparameter.Location = New System.Drawing.Point(5, 54)
        Me.RBparameter.Name = "RBparameter"
        Me.RBparameter.Size = New System.Drawing.Size(73, 17)
        Me.RBparameter.TabIndex = 118
        Me.RBparameter.TabStop = True
        Me.RBparameter.Text = "Parameter"
        Me.RBparameter.UseVisualStyleBackColor = True
        '
        'RBFestwert
        '
        Me.RBFestwert.AutoSize = True
        Me.RBFestwert.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RBFestwert.Location = New System.Drawing.Point(5, 27)
        Me.RBFestwert.Name = "RBFestwert"
        Me.RBFestwert.Size = New System.Drawing.Size(65, 17)
        Me.RBFestwert.TabIndex = 117
        Me.RBFestwert.TabStop = True
        Me.RBFestwert.Text = "Festwert"
        Me.RBFestwert.UseVisualStyleBackColor = True
        '
        'LBLuebernahme
        '
        Me.LBLuebernahme.BackColor = System.Drawing.Color.Silver
        Me.LBLuebernahme.Location = New System.Drawing.Point(1, 1)
        Me.LBLuebernahme.Name = "LBLuebernahme"
        Me.LBLuebernahme.Size = New System.Drawing.Size(101, 18)
        Me.LBLuebernahme.TabIndex = 116
        Me.LBLuebernahme.Text = "Übernahme aus"
        Me.LBLuebernahme.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Pkurve
        '
        Me.Pkurve.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Pkurve.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pkurve.Controls.Add(Me.TXTkurve)
        Me.Pkurve.Controls.Add(Me.LBLkurve)
        Me.Pkurve.Location = New System.Drawing.Point(185, 141)
        Me.Pkurve.Name = "Pkurve"
        Me.Pkurve.Size = New System.Drawing.Size(105, 72)
        Me.Pkurve.TabIndex = 120
        Me.Pkurve.Visible = False
        '
        'TXTkurve
        '
        Me.TXTkurve.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TXTkurve.Location = New System.Drawing.Point(16, 32)
        Me.TXTkurve.Name = "TXTkurve"
        Me.TXTkurve.Size = New System.Drawing.Size(71, 20)
        Me.TXTkurve.TabIndex = 117
        Me.TXTkurve.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LBLkurve
        '
        Me.LBLkurve.BackColor = System.Drawing.Color.Silver
        Me.LBLkurve.Location = New System.Drawing.Point(1, 1)
        Me.LBLkurve.Name = "LBLkurve"
        Me.LBLkurve.Size = New System.Drawing.Size(101, 18)
        Me.LBLkurve.TabIndex = 116
        Me.LBLkurve.Text = "Kurvenverlauf"
        Me.LBLkurve.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Pnachbehandlung
        '
        Me.Pnachbehandlung.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Pnachbehandlung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnachbehandlung.Controls.Add(Me.RBnachnein)
        Me.Pnachbehandlung.Controls.Add(Me.RBnachja)
        Me.Pnachbehandlung.Controls.Add(Me.LBLnachbehandlung)
        Me.Pnachbehandlung.Location = New System.Drawing.Point(292, 141)
        Me.Pnachbehandlung.Name = "Pnachbehandlung"
        Me.Pnachbehandlung.Size = New System.Drawing.Size(105, 72)
        Me.Pnachbehandlung.TabIndex = 116
        Me.Pnachbehandlung.Visible = False
        '
        'RBnachnein
        '
        Me.RBnachnein.AutoSize = True
        Me.RBnachnein.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RBnachnein.Location = New System.Drawing.Point(5, 44)
        Me.RBnachnein.Name = "RBnachnein"
        Me.RBnachnein.Size = New System.Drawing.Size(47, 17)
        Me.RBnachnein.TabIndex = 118
        Me.RBnachnein.TabStop = True
        Me.RBnachnein.Text = "Nein"
        Me.RBnachnein.UseVisualStyleBackColor = True
        '
        'RBnachja
        '
        Me.RBnachja.AutoSize = True
        Me.RBnachja.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RBnachja.Location = New System.Drawing.Point(5, 21)
        Me.RBnachja.Name = "RBnachja"
        Me.RBnachja.Size = New System.Drawing.Size(36, 17)
        Me.RBnachja.TabIndex = 117
        Me.RBnachja.TabStop = True
        Me.RBnachja.Text = "Ja"
        Me.RBnachja.UseVisualStyleBackColor = True
        '
        'LBLnachbehandlung
        '
        Me.LBLnachbehandlung.BackColor = System.Drawing.Color.Silver
        Me.LBLnachbehandlung.Location = New System.Drawing.Point(1, 1)
        Me.LBLnachbehandlung.Name = "LBLnachbehandlung"
        Me.LBLnachbehandlung.Size = New System.Drawing.Size(101, 18)
        Me.LBLnachbehandlung.TabIndex = 116
        Me.LBLnachbehandlung.Text = "Nachbehandlung"
        Me.LBLnachbehandlung.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBLbw
        '
        Me.LBLbw.BackColor = System.Drawing.Color.Silver
        Me.LBLbw.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLbw.Location = New System.Drawing.Point(48, 11)
        Me.LBLbw.Name = "LBLbw"
        Me.LBLbw.Size = New System.Drawing.Size(285, 18)
        Me.LBLbw.TabIndex = 114
        Me.LBLbw.Text = "Berechneter Wert 1"
        Me.LBLbw.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TXTunit
        '
        Me.TXTunit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TXTunit.Location = New System.Drawing.Point(54, 103)
        Me.TXTunit.Name = "TXTunit"
        Me.TXTunit.Size = New System.Drawing.Size(133, 20)
        Me.TXTunit.TabIndex = 79
        Me.TXTunit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TXTunit.Visible = False
        '
        'TXTEnde
        '
        Me.TXTEnde.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TXTEnde.Location = New System.Drawing.Point(193, 59)
        Me.TXTEnde.Name = "TXTEnde"
        Me.TXTEnde.Size = New System.Drawing.Size(133, 20)
        Me.TXTEnde.TabIndex = 78
        Me.TXTEnde.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TXTEnde.Visible = False
        '
        'TXTAnfang
        '
        Me.TXTAnfang.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TXTAnfang.Location = New System.Drawing.Point(54, 59)
        Me.TXTAnfang.Name = "TXTAnfang"
        Me.TXTAnfang.Size = New System.Drawing.Size(133, 20)
        Me.TXTAnfang.TabIndex = 77
        Me.TXTAnfang.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CBparameter
        '
        Me.CBparameter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBparameter.FormattingEnabled = True
        Me.CBparameter.Location = New System.Drawing.Point(193, 103)
        Me.CBparameter.Name = "CBparameter"
        Me.CBparameter.Size = New System.Drawing.Size(133, 21)
        Me.CBparameter.TabIndex = 7
        Me.CBparameter.Visible = False
        '
        'LBLparameter
        '
        Me.LBLparameter.BackColor = System.Drawing.Color.Silver
        Me.LBLparameter.Location = New System.Drawing.Point(193, 84)
        Me.LBLparameter.Name = "LBLparameter"
        Me.LBLparameter.Size = New System.Drawing.Size(133, 18)
        Me.LBLparameter.TabIndex = 5
        Me.LBLparameter.Text = "Parameter"
        Me.LBLparameter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LBLparameter.Visible = False
        '
        'LBLunit
        '
        Me.LBLunit.BackColor = System.Drawing.Color.Silver
        Me.LBLunit.Location = New System.Drawing.Point(54, 84)
        Me.LBLunit.Name = "LBLunit"
        Me.LBLunit.Size = New System.Drawing.Size(133, 18)
        Me.LBLunit.TabIndex = 4
        Me.LBLunit.Text = "Einheit"
        Me.LBLunit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LBLunit.Visible = False
        '
        'LBLende
        '
        Me.LBLende.BackColor = System.Drawing.Color.Silver
        Me.LBLende.Location = New System.Drawing.Point(193, 40)
        Me.LBLende.Name = "LBLende"
        Me.LBLende.Size = New System.Drawing.Size(133, 18)
        Me.LBLende.TabIndex = 3
        Me.LBLende.Text = "Messbereichsende"
        Me.LBLende.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LBLende.Visible = False
        '
        'LBLAnfang
        '
        Me.LBLAnfang.BackColor = System.Drawing.Color.Silver
        Me.LBLAnfang.Location = New System.Drawing.Point(54, 40)
        Me.LBLAnfang.Name = "LBLAnfang"
        Me.LBLAnfang.Size = New System.Drawing.Size(133, 18)
        Me.LBLAnfang.TabIndex = 2
        Me.LBLAnfang.Text = "Messbereichsanfang"
        Me.LBLAnfang.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CBback
        '
        Me.CBback.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CBback.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBback.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBback.Location = New System.Drawing.Point(48, 565)
        Me.CBback.Name = "CBback"
        Me.CBback.Size = New System.Drawing.Size(159, 35)
        Me.CBback.TabIndex = 129
        Me.CBback.Text = "zurück"
        Me.CBback.UseVisualStyleBackColor = False
        '
        'FRMkali1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1028, 636)
        Me.Controls.Add(Me.CBback)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FRMkali1"
        Me.Text = "RAMS-Kalibrierung berechneter Wert 1"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Psub.ResumeLayout(False)
        Me.Psub.PerformLayout()
        Me.Paddsub.ResumeLayout(False)
        Me.Paddsub.PerformLayout()
        Me.Pfaktor.ResumeLayout(False)
        Me.Pfaktor.PerformLayout()
        Me.Plinpara.ResumeLayout(False)
        Me.Pwie.ResumeLayout(False)
        Me.Pwie.PerformLayout()
        Me.Pb.ResumeLayout(False)
        Me.Pb.PerformLayout()
        Me.Pfestwert.ResumeLayout(False)
        Me.Pfestwert.PerformLayout()
        Me.Pgrenzwert.ResumeLayout(False)
        Me.Pgrenzwert.PerformLayout()
        Me.Pbei.ResumeLayout(False)
        Me.Pbei.PerformLayout()
        Me.Puebernahme.ResumeLayout(False)
        Me.Puebernahme.PerformLayout()
        Me.Pkurve.ResumeLayout(False)
        Me.Pkurve.PerformLayout()
        Me.Pnachbehandlung.ResumeLayout(False)
        Me.Pnachbehandlung.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class

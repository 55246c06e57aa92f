<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRMkom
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
    Friend WithEvents CBok As System.Windows.Forms.Button
    Friend WithEvents TXTkom As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRMkom))
        Me.CBok = New System.Windows.Forms.Button
        Me.TXTkom = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'CBok
        '
        Me.CBok.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CBok.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Int32), CType(CType(128, Byte), Int32), CType(CType(255, Byte), Int32))
        Me.CBok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBok.Location = New System.Drawing.Point(282, 289)
        Me.CBok.Name = "CBok"
        Me.CBok.Size = New System.Drawing.Size(160, 25)
        Me.CBok.TabIndex = 2
        Me.CBok.Text = "OK"
        Me.CBok.UseVisualStyleBackColor = False
        '
        'TXTkom
        '
        Me.TXTkom.Location = New System.Drawing.Point(14, 13)
        Me.TXTkom.Multiline = True
        Me.TXTkom.Name = "TXTkom"
        Me.TXTkom.Size = New System.Drawing.Size(474, 252)
        Me.TXTkom.TabIndex = 3
        '
        'FRMkom
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Int32), CType(CType(255, Byte), Int32), CType(CType(192, Byte), Int32))
        Me.ClientSize = New System.Drawing.Size(505, 337)
        Me.Controls.Add(Me.CBok)
        Me.Controls.Add(Me.TXTkom)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FRMkom"
        Me.Text = "Form1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

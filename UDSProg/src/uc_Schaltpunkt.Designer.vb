<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uc_Schaltpunkt
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.gp_Rahmen = New System.Windows.Forms.GroupBox
        Me.lbl_mm2 = New System.Windows.Forms.Label
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lbl_MaßeinheitBeiHysterese = New System.Windows.Forms.Label
        Me.lbl_mmBeiPosition = New System.Windows.Forms.Label
        Me.tb_Hysterese = New System.Windows.Forms.TrackBar
        Me.tb_Position = New System.Windows.Forms.TrackBar
        Me.cb_Analogausgang_invertiert = New System.Windows.Forms.CheckBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.rb_NO = New System.Windows.Forms.RadioButton
        Me.rb_NC = New System.Windows.Forms.RadioButton
        Me.nud_Hysterese = New mod_Haupt.NUD
        Me.nud_Position = New mod_Haupt.NUD
        Me.lbl_Position = New System.Windows.Forms.Label
        Me.lbl_Hysterese = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lbl_Beschriftung_links = New System.Windows.Forms.Label
        Me.lbl_Beschriftung_rechts = New System.Windows.Forms.Label
        Me.pb_graphische_Darstellung = New System.Windows.Forms.PictureBox
        Me.lbl_mm1 = New System.Windows.Forms.Label
        Me.gp_Rahmen.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.tb_Hysterese, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tb_Position, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.nud_Hysterese, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_Position, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.pb_graphische_Darstellung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gp_Rahmen
        '
        Me.gp_Rahmen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gp_Rahmen.Controls.Add(Me.lbl_mm2)
        Me.gp_Rahmen.Controls.Add(Me.TableLayoutPanel1)
        Me.gp_Rahmen.Controls.Add(Me.lbl_mm1)
        Me.gp_Rahmen.Location = New System.Drawing.Point(0, 0)
        Me.gp_Rahmen.Name = "gp_Rahmen"
        Me.gp_Rahmen.Size = New System.Drawing.Size(584, 99)
        Me.gp_Rahmen.TabIndex = 43
        Me.gp_Rahmen.TabStop = False
        Me.gp_Rahmen.Text = "_Schaltpunkt 1/2_"
        '
        'lbl_mm2
        '
        Me.lbl_mm2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_mm2.AutoSize = True
        Me.lbl_mm2.Location = New System.Drawing.Point(662, -160)
        Me.lbl_mm2.Name = "lbl_mm2"
        Me.lbl_mm2.Size = New System.Drawing.Size(23, 13)
        Me.lbl_mm2.TabIndex = 42
        Me.lbl_mm2.Text = "mm"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 8)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(578, 90)
        Me.TableLayoutPanel1.TabIndex = 44
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.lbl_MaßeinheitBeiHysterese)
        Me.Panel1.Controls.Add(Me.lbl_mmBeiPosition)
        Me.Panel1.Controls.Add(Me.tb_Hysterese)
        Me.Panel1.Controls.Add(Me.tb_Position)
        Me.Panel1.Controls.Add(Me.cb_Analogausgang_invertiert)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.nud_Hysterese)
        Me.Panel1.Controls.Add(Me.nud_Position)
        Me.Panel1.Controls.Add(Me.lbl_Position)
        Me.Panel1.Controls.Add(Me.lbl_Hysterese)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(283, 83)
        Me.Panel1.TabIndex = 0
        '
        'lbl_MaßeinheitBeiHysterese
        '
        Me.lbl_MaßeinheitBeiHysterese.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_MaßeinheitBeiHysterese.AutoSize = True
        Me.lbl_MaßeinheitBeiHysterese.Location = New System.Drawing.Point(256, 63)
        Me.lbl_MaßeinheitBeiHysterese.Name = "lbl_MaßeinheitBeiHysterese"
        Me.lbl_MaßeinheitBeiHysterese.Size = New System.Drawing.Size(23, 13)
        Me.lbl_MaßeinheitBeiHysterese.TabIndex = 55
        Me.lbl_MaßeinheitBeiHysterese.Text = "mm"
        '
        'lbl_mmBeiPosition
        '
        Me.lbl_mmBeiPosition.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_mmBeiPosition.AutoSize = True
        Me.lbl_mmBeiPosition.Location = New System.Drawing.Point(256, 37)
        Me.lbl_mmBeiPosition.Name = "lbl_mmBeiPosition"
        Me.lbl_mmBeiPosition.Size = New System.Drawing.Size(23, 13)
        Me.lbl_mmBeiPosition.TabIndex = 54
        Me.lbl_mmBeiPosition.Text = "mm"
        '
        'tb_Hysterese
        '
        Me.tb_Hysterese.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb_Hysterese.AutoSize = False
        Me.tb_Hysterese.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.tb_Hysterese.Location = New System.Drawing.Point(61, 59)
        Me.tb_Hysterese.Maximum = 255
        Me.tb_Hysterese.Name = "tb_Hysterese"
        Me.tb_Hysterese.Size = New System.Drawing.Size(141, 22)
        Me.tb_Hysterese.TabIndex = 53
        Me.tb_Hysterese.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'tb_Position
        '
        Me.tb_Position.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb_Position.AutoSize = False
        Me.tb_Position.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.tb_Position.Location = New System.Drawing.Point(61, 32)
        Me.tb_Position.Maximum = 10000
        Me.tb_Position.Name = "tb_Position"
        Me.tb_Position.Size = New System.Drawing.Size(141, 22)
        Me.tb_Position.TabIndex = 52
        Me.tb_Position.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'cb_Analogausgang_invertiert
        '
        Me.cb_Analogausgang_invertiert.AutoSize = True
        Me.cb_Analogausgang_invertiert.Location = New System.Drawing.Point(3, 8)
        Me.cb_Analogausgang_invertiert.Name = "cb_Analogausgang_invertiert"
        Me.cb_Analogausgang_invertiert.Size = New System.Drawing.Size(155, 17)
        Me.cb_Analogausgang_invertiert.TabIndex = 50
        Me.cb_Analogausgang_invertiert.Text = "_Analogausgang invertiert_"
        Me.cb_Analogausgang_invertiert.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.rb_NO)
        Me.Panel3.Controls.Add(Me.rb_NC)
        Me.Panel3.Location = New System.Drawing.Point(6, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(114, 16)
        Me.Panel3.TabIndex = 51
        '
        'rb_NO
        '
        Me.rb_NO.AutoSize = True
        Me.rb_NO.Location = New System.Drawing.Point(0, 0)
        Me.rb_NO.Name = "rb_NO"
        Me.rb_NO.Size = New System.Drawing.Size(53, 17)
        Me.rb_NO.TabIndex = 1
        Me.rb_NO.TabStop = True
        Me.rb_NO.Text = "_NO_"
        Me.rb_NO.UseVisualStyleBackColor = True
        '
        'rb_NC
        '
        Me.rb_NC.AutoSize = True
        Me.rb_NC.Location = New System.Drawing.Point(59, 0)
        Me.rb_NC.Name = "rb_NC"
        Me.rb_NC.Size = New System.Drawing.Size(52, 17)
        Me.rb_NC.TabIndex = 2
        Me.rb_NC.TabStop = True
        Me.rb_NC.Text = "_NC_"
        Me.rb_NC.UseVisualStyleBackColor = True
        '
        'nud_Hysterese
        '
        Me.nud_Hysterese.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nud_Hysterese.Location = New System.Drawing.Point(203, 60)
        Me.nud_Hysterese.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nud_Hysterese.Name = "nud_Hysterese"
        Me.nud_Hysterese.Size = New System.Drawing.Size(50, 20)
        Me.nud_Hysterese.TabIndex = 48
        '
        'nud_Position
        '
        Me.nud_Position.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nud_Position.Location = New System.Drawing.Point(203, 33)
        Me.nud_Position.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nud_Position.Name = "nud_Position"
        Me.nud_Position.Size = New System.Drawing.Size(50, 20)
        Me.nud_Position.TabIndex = 47
        '
        'lbl_Position
        '
        Me.lbl_Position.AutoSize = True
        Me.lbl_Position.Location = New System.Drawing.Point(3, 37)
        Me.lbl_Position.Name = "lbl_Position"
        Me.lbl_Position.Size = New System.Drawing.Size(56, 13)
        Me.lbl_Position.TabIndex = 35
        Me.lbl_Position.Text = "_Position_"
        '
        'lbl_Hysterese
        '
        Me.lbl_Hysterese.AutoSize = True
        Me.lbl_Hysterese.Location = New System.Drawing.Point(3, 62)
        Me.lbl_Hysterese.Name = "lbl_Hysterese"
        Me.lbl_Hysterese.Size = New System.Drawing.Size(66, 13)
        Me.lbl_Hysterese.TabIndex = 37
        Me.lbl_Hysterese.Text = "_Hysterese_"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.lbl_Beschriftung_links)
        Me.Panel2.Controls.Add(Me.lbl_Beschriftung_rechts)
        Me.Panel2.Controls.Add(Me.pb_graphische_Darstellung)
        Me.Panel2.Location = New System.Drawing.Point(292, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(283, 83)
        Me.Panel2.TabIndex = 1
        '
        'lbl_Beschriftung_links
        '
        Me.lbl_Beschriftung_links.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Beschriftung_links.AutoSize = True
        Me.lbl_Beschriftung_links.Location = New System.Drawing.Point(36, 69)
        Me.lbl_Beschriftung_links.Name = "lbl_Beschriftung_links"
        Me.lbl_Beschriftung_links.Size = New System.Drawing.Size(13, 13)
        Me.lbl_Beschriftung_links.TabIndex = 43
        Me.lbl_Beschriftung_links.Text = "0"
        Me.lbl_Beschriftung_links.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Beschriftung_rechts
        '
        Me.lbl_Beschriftung_rechts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Beschriftung_rechts.AutoSize = True
        Me.lbl_Beschriftung_rechts.Location = New System.Drawing.Point(121, 69)
        Me.lbl_Beschriftung_rechts.Name = "lbl_Beschriftung_rechts"
        Me.lbl_Beschriftung_rechts.Size = New System.Drawing.Size(31, 13)
        Me.lbl_Beschriftung_rechts.TabIndex = 44
        Me.lbl_Beschriftung_rechts.Text = "1000"
        Me.lbl_Beschriftung_rechts.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pb_graphische_Darstellung
        '
        Me.pb_graphische_Darstellung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pb_graphische_Darstellung.Location = New System.Drawing.Point(0, 0)
        Me.pb_graphische_Darstellung.Name = "pb_graphische_Darstellung"
        Me.pb_graphische_Darstellung.Size = New System.Drawing.Size(283, 68)
        Me.pb_graphische_Darstellung.TabIndex = 49
        Me.pb_graphische_Darstellung.TabStop = False
        '
        'lbl_mm1
        '
        Me.lbl_mm1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_mm1.AutoSize = True
        Me.lbl_mm1.Location = New System.Drawing.Point(318, -160)
        Me.lbl_mm1.Name = "lbl_mm1"
        Me.lbl_mm1.Size = New System.Drawing.Size(23, 13)
        Me.lbl_mm1.TabIndex = 41
        Me.lbl_mm1.Text = "mm"
        '
        'uc_Schaltpunkt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.gp_Rahmen)
        Me.Name = "uc_Schaltpunkt"
        Me.Size = New System.Drawing.Size(584, 99)
        Me.gp_Rahmen.ResumeLayout(False)
        Me.gp_Rahmen.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.tb_Hysterese, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tb_Position, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.nud_Hysterese, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_Position, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.pb_graphische_Darstellung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gp_Rahmen As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_mm2 As System.Windows.Forms.Label
    Friend WithEvents lbl_mm1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Position As System.Windows.Forms.Label
    Friend WithEvents lbl_Hysterese As System.Windows.Forms.Label
    Friend WithEvents rb_NC As System.Windows.Forms.RadioButton
    Friend WithEvents rb_NO As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_Beschriftung_links As System.Windows.Forms.Label
    Friend WithEvents lbl_Beschriftung_rechts As System.Windows.Forms.Label
    Friend WithEvents nud_Position As mod_Haupt.NUD
    Friend WithEvents nud_Hysterese As mod_Haupt.NUD
    Friend WithEvents pb_graphische_Darstellung As System.Windows.Forms.PictureBox
    Friend WithEvents cb_Analogausgang_invertiert As System.Windows.Forms.CheckBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents tb_Position As System.Windows.Forms.TrackBar
    Friend WithEvents tb_Hysterese As System.Windows.Forms.TrackBar
    Friend WithEvents lbl_MaßeinheitBeiHysterese As System.Windows.Forms.Label
    Friend WithEvents lbl_mmBeiPosition As System.Windows.Forms.Label

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_SensoradressierungÄndern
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.rbAdresse = New System.Windows.Forms.RadioButton()
        Me.rbBroadcast = New System.Windows.Forms.RadioButton()
        Me.tstAdresseAlsZeichen = New System.Windows.Forms.TextBox()
        Me.nudAdresseAlsASCCode = New System.Windows.Forms.NumericUpDown()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.nudAdresseAlsASCCode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(8, 119)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Abbrechen"
        '
        'rbAdresse
        '
        Me.rbAdresse.AutoSize = True
        Me.rbAdresse.Location = New System.Drawing.Point(12, 35)
        Me.rbAdresse.Name = "rbAdresse"
        Me.rbAdresse.Size = New System.Drawing.Size(75, 17)
        Me.rbAdresse.TabIndex = 1
        Me.rbAdresse.TabStop = True
        Me.rbAdresse.Text = "_Adresse_"
        Me.rbAdresse.UseVisualStyleBackColor = True
        '
        'rbBroadcast
        '
        Me.rbBroadcast.AutoSize = True
        Me.rbBroadcast.Location = New System.Drawing.Point(12, 12)
        Me.rbBroadcast.Name = "rbBroadcast"
        Me.rbBroadcast.Size = New System.Drawing.Size(101, 17)
        Me.rbBroadcast.TabIndex = 2
        Me.rbBroadcast.TabStop = True
        Me.rbBroadcast.Text = "_# (Broadcast)_"
        Me.rbBroadcast.UseVisualStyleBackColor = True
        '
        'tstAdresseAlsZeichen
        '
        Me.tstAdresseAlsZeichen.Enabled = False
        Me.tstAdresseAlsZeichen.Location = New System.Drawing.Point(12, 84)
        Me.tstAdresseAlsZeichen.Name = "tstAdresseAlsZeichen"
        Me.tstAdresseAlsZeichen.Size = New System.Drawing.Size(100, 20)
        Me.tstAdresseAlsZeichen.TabIndex = 3
        '
        'nudAdresseAlsASCCode
        '
        Me.nudAdresseAlsASCCode.Enabled = False
        Me.nudAdresseAlsASCCode.Location = New System.Drawing.Point(12, 58)
        Me.nudAdresseAlsASCCode.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudAdresseAlsASCCode.Name = "nudAdresseAlsASCCode"
        Me.nudAdresseAlsASCCode.Size = New System.Drawing.Size(99, 20)
        Me.nudAdresseAlsASCCode.TabIndex = 5
        Me.nudAdresseAlsASCCode.Value = New Decimal(New Integer() {97, 0, 0, 0})
        '
        'frm_SensoradressierungÄndern
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(166, 160)
        Me.Controls.Add(Me.nudAdresseAlsASCCode)
        Me.Controls.Add(Me.tstAdresseAlsZeichen)
        Me.Controls.Add(Me.rbBroadcast)
        Me.Controls.Add(Me.rbAdresse)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_SensoradressierungÄndern"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "_Adressierung_"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.nudAdresseAlsASCCode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents rbAdresse As System.Windows.Forms.RadioButton
    Friend WithEvents rbBroadcast As System.Windows.Forms.RadioButton
    Friend WithEvents tstAdresseAlsZeichen As System.Windows.Forms.TextBox
    Friend WithEvents nudAdresseAlsASCCode As System.Windows.Forms.NumericUpDown

End Class

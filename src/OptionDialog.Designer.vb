<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionDialog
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

    'NOTE: the following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OptionDialog))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.cmbSpeedType = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.chkAutoPulseSet = New System.Windows.Forms.CheckBox
        Me.cmbDefaultSpeedPulseBase = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.numAlertBackwardSecond = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnOpenFolder = New System.Windows.Forms.Button
        Me.txtSaveDataDir = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TableLayoutPanel1.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        CType(Me.numAlertBackwardSecond, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(180, 307)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 27)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 5
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 6
        Me.Cancel_Button.Text = "キャンセル"
        '
        'pnlMain
        '
        Me.pnlMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMain.Controls.Add(Me.btnOpenFolder)
        Me.pnlMain.Controls.Add(Me.txtSaveDataDir)
        Me.pnlMain.Controls.Add(Me.Label3)
        Me.pnlMain.Controls.Add(Me.cmbSpeedType)
        Me.pnlMain.Controls.Add(Me.Label10)
        Me.pnlMain.Controls.Add(Me.Label9)
        Me.pnlMain.Controls.Add(Me.chkAutoPulseSet)
        Me.pnlMain.Controls.Add(Me.cmbDefaultSpeedPulseBase)
        Me.pnlMain.Controls.Add(Me.Label8)
        Me.pnlMain.Controls.Add(Me.numAlertBackwardSecond)
        Me.pnlMain.Controls.Add(Me.Label5)
        Me.pnlMain.Controls.Add(Me.Label7)
        Me.pnlMain.Controls.Add(Me.Label6)
        Me.pnlMain.Controls.Add(Me.Label4)
        Me.pnlMain.Location = New System.Drawing.Point(6, 8)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(325, 288)
        Me.pnlMain.TabIndex = 1
        '
        'cmbSpeedType
        '
        Me.cmbSpeedType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSpeedType.FormattingEnabled = True
        Me.cmbSpeedType.Items.AddRange(New Object() {"パルス速度", "ＧＰＳ速度"})
        Me.cmbSpeedType.Location = New System.Drawing.Point(123, 105)
        Me.cmbSpeedType.Name = "cmbSpeedType"
        Me.cmbSpeedType.Size = New System.Drawing.Size(92, 20)
        Me.cmbSpeedType.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(22, 109)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(103, 12)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "デフォルト表示速度："
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(5, 84)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 12)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "表示速度："
        '
        'chkAutoPulseSet
        '
        Me.chkAutoPulseSet.AutoSize = True
        Me.chkAutoPulseSet.Location = New System.Drawing.Point(36, 200)
        Me.chkAutoPulseSet.Name = "chkAutoPulseSet"
        Me.chkAutoPulseSet.Size = New System.Drawing.Size(211, 16)
        Me.chkAutoPulseSet.TabIndex = 4
        Me.chkAutoPulseSet.Text = "パルスをＧＰＳスピードから自動検出する"
        Me.chkAutoPulseSet.UseVisualStyleBackColor = True
        '
        'cmbDefaultSpeedPulseBase
        '
        Me.cmbDefaultSpeedPulseBase.FormattingEnabled = True
        Me.cmbDefaultSpeedPulseBase.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbDefaultSpeedPulseBase.Items.AddRange(New Object() {"2", "4", "6", "8", "10", "16", "20", "25", "32", "40"})
        Me.cmbDefaultSpeedPulseBase.Location = New System.Drawing.Point(103, 174)
        Me.cmbDefaultSpeedPulseBase.MaxLength = 3
        Me.cmbDefaultSpeedPulseBase.Name = "cmbDefaultSpeedPulseBase"
        Me.cmbDefaultSpeedPulseBase.Size = New System.Drawing.Size(44, 20)
        Me.cmbDefaultSpeedPulseBase.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(158, 42)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(89, 12)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "秒前より再生する"
        '
        'numAlertBackwardSecond
        '
        Me.numAlertBackwardSecond.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.numAlertBackwardSecond.Location = New System.Drawing.Point(123, 36)
        Me.numAlertBackwardSecond.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.numAlertBackwardSecond.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numAlertBackwardSecond.Name = "numAlertBackwardSecond"
        Me.numAlertBackwardSecond.Size = New System.Drawing.Size(32, 23)
        Me.numAlertBackwardSecond.TabIndex = 1
        Me.numAlertBackwardSecond.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numAlertBackwardSecond.Value = New Decimal(New Integer() {9, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(22, 42)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(99, 12)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "警告イベント位置の"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(5, 14)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 12)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "再生設定："
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(22, 178)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(79, 12)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "デフォルト周期："
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 154)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 12)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "パルス設定："
        '
        'btnOpenFolder
        '
        Me.btnOpenFolder.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnOpenFolder.ForeColor = System.Drawing.Color.Black
        Me.btnOpenFolder.Image = CType(resources.GetObject("btnOpenFolder.Image"), System.Drawing.Image)
        Me.btnOpenFolder.Location = New System.Drawing.Point(278, 247)
        Me.btnOpenFolder.Name = "btnOpenFolder"
        Me.btnOpenFolder.Size = New System.Drawing.Size(39, 23)
        Me.btnOpenFolder.TabIndex = 15
        Me.btnOpenFolder.UseVisualStyleBackColor = True
        '
        'txtSaveDataDir
        '
        Me.txtSaveDataDir.Location = New System.Drawing.Point(10, 249)
        Me.txtSaveDataDir.Name = "txtSaveDataDir"
        Me.txtSaveDataDir.Size = New System.Drawing.Size(266, 19)
        Me.txtSaveDataDir.TabIndex = 14
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(5, 234)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(113, 12)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "デフォルトデータ保存先"
        '
        'OptionDialog
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(338, 345)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OptionDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "オプション設定"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        CType(Me.numAlertBackwardSecond, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents numAlertBackwardSecond As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbDefaultSpeedPulseBase As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoPulseSet As System.Windows.Forms.CheckBox
    Friend WithEvents cmbSpeedType As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnOpenFolder As System.Windows.Forms.Button
    Friend WithEvents txtSaveDataDir As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EventConfigDialog
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.gbSpeedGap = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtBrakeSpeedGapL = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtBrakeSpeedGapM = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtBrakeSpeedGapS = New System.Windows.Forms.NumericUpDown()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtAccelSpeedGapL = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtAccelSpeedGapM = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtAccelSpeedGapS = New System.Windows.Forms.NumericUpDown()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtSpeedGapScoreWeight = New System.Windows.Forms.NumericUpDown()
        Me.lblSpeedGapScoreWeight = New System.Windows.Forms.Label()
        Me.gbGSensor = New System.Windows.Forms.GroupBox()
        Me.lblGSensorGapScoreWeight = New System.Windows.Forms.Label()
        Me.chkGSensorSameValues = New System.Windows.Forms.CheckBox()
        Me.grpGSensorZ = New System.Windows.Forms.GroupBox()
        Me.txtGSensorZGapL = New System.Windows.Forms.NumericUpDown()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtGSensorZGapM = New System.Windows.Forms.NumericUpDown()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtGSensorZGapS = New System.Windows.Forms.NumericUpDown()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.grpGSensorY = New System.Windows.Forms.GroupBox()
        Me.txtGSensorYGapL = New System.Windows.Forms.NumericUpDown()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtGSensorYGapM = New System.Windows.Forms.NumericUpDown()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtGSensorYGapS = New System.Windows.Forms.NumericUpDown()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtGSensorXGapL = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtGSensorXGapM = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtGSensorXGapS = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtGSensorGapScoreWeight = New System.Windows.Forms.NumericUpDown()
        Me.gbSpeedOver = New System.Windows.Forms.GroupBox()
        Me.lblSpeedOrverScoreWeight = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.txtSpeedOrverLevelL = New System.Windows.Forms.NumericUpDown()
        Me.txtSpeedOrverLevelM = New System.Windows.Forms.NumericUpDown()
        Me.txtSpeedOrverLevelS = New System.Windows.Forms.NumericUpDown()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtSpeedOrverScoreWeight = New System.Windows.Forms.NumericUpDown()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtSpeedOverJudgeCount = New System.Windows.Forms.NumericUpDown()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtLimitSpeed = New System.Windows.Forms.NumericUpDown()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.gbScore = New System.Windows.Forms.GroupBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtScoreSettingL = New System.Windows.Forms.NumericUpDown()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtScoreSettingM = New System.Windows.Forms.NumericUpDown()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtScoreSettingS = New System.Windows.Forms.NumericUpDown()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.gbSpeedGap.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.txtBrakeSpeedGapL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBrakeSpeedGapM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBrakeSpeedGapS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.txtAccelSpeedGapL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccelSpeedGapM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccelSpeedGapS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSpeedGapScoreWeight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbGSensor.SuspendLayout()
        Me.grpGSensorZ.SuspendLayout()
        CType(Me.txtGSensorZGapL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGSensorZGapM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGSensorZGapS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpGSensorY.SuspendLayout()
        CType(Me.txtGSensorYGapL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGSensorYGapM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGSensorYGapS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.txtGSensorXGapL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGSensorXGapM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGSensorXGapS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGSensorGapScoreWeight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbSpeedOver.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.txtSpeedOrverLevelL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSpeedOrverLevelM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSpeedOrverLevelS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSpeedOrverScoreWeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSpeedOverJudgeCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLimitSpeed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbScore.SuspendLayout()
        CType(Me.txtScoreSettingL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtScoreSettingM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtScoreSettingS, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(558, 633)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(195, 34)
        Me.TableLayoutPanel1.TabIndex = 4
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(4, 4)
        Me.OK_Button.Margin = New System.Windows.Forms.Padding(4)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(89, 26)
        Me.OK_Button.TabIndex = 3
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(101, 4)
        Me.Cancel_Button.Margin = New System.Windows.Forms.Padding(4)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(89, 26)
        Me.Cancel_Button.TabIndex = 4
        Me.Cancel_Button.Text = "キャンセル"
        '
        'gbSpeedGap
        '
        Me.gbSpeedGap.Controls.Add(Me.GroupBox5)
        Me.gbSpeedGap.Controls.Add(Me.GroupBox4)
        Me.gbSpeedGap.Controls.Add(Me.txtSpeedGapScoreWeight)
        Me.gbSpeedGap.Controls.Add(Me.lblSpeedGapScoreWeight)
        Me.gbSpeedGap.Location = New System.Drawing.Point(12, 12)
        Me.gbSpeedGap.Name = "gbSpeedGap"
        Me.gbSpeedGap.Size = New System.Drawing.Size(736, 153)
        Me.gbSpeedGap.TabIndex = 0
        Me.gbSpeedGap.TabStop = False
        Me.gbSpeedGap.Text = "急加減速判定"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Controls.Add(Me.txtBrakeSpeedGapL)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.txtBrakeSpeedGapM)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.txtBrakeSpeedGapS)
        Me.GroupBox5.Controls.Add(Me.Label32)
        Me.GroupBox5.Controls.Add(Me.Label42)
        Me.GroupBox5.Controls.Add(Me.Label45)
        Me.GroupBox5.Location = New System.Drawing.Point(11, 87)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(540, 60)
        Me.GroupBox5.TabIndex = 14
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "急減速"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(493, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 15)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "km/h"
        '
        'txtBrakeSpeedGapL
        '
        Me.txtBrakeSpeedGapL.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBrakeSpeedGapL.Location = New System.Drawing.Point(452, 31)
        Me.txtBrakeSpeedGapL.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txtBrakeSpeedGapL.Name = "txtBrakeSpeedGapL"
        Me.txtBrakeSpeedGapL.Size = New System.Drawing.Size(40, 23)
        Me.txtBrakeSpeedGapL.TabIndex = 23
        Me.txtBrakeSpeedGapL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtBrakeSpeedGapL.Value = New Decimal(New Integer() {7, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(307, 36)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 15)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "km/h"
        '
        'txtBrakeSpeedGapM
        '
        Me.txtBrakeSpeedGapM.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBrakeSpeedGapM.Location = New System.Drawing.Point(266, 31)
        Me.txtBrakeSpeedGapM.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txtBrakeSpeedGapM.Name = "txtBrakeSpeedGapM"
        Me.txtBrakeSpeedGapM.Size = New System.Drawing.Size(40, 23)
        Me.txtBrakeSpeedGapM.TabIndex = 21
        Me.txtBrakeSpeedGapM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtBrakeSpeedGapM.Value = New Decimal(New Integer() {7, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(125, 36)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 15)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "km/h"
        '
        'txtBrakeSpeedGapS
        '
        Me.txtBrakeSpeedGapS.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBrakeSpeedGapS.Location = New System.Drawing.Point(84, 31)
        Me.txtBrakeSpeedGapS.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txtBrakeSpeedGapS.Name = "txtBrakeSpeedGapS"
        Me.txtBrakeSpeedGapS.Size = New System.Drawing.Size(40, 23)
        Me.txtBrakeSpeedGapS.TabIndex = 19
        Me.txtBrakeSpeedGapS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtBrakeSpeedGapS.Value = New Decimal(New Integer() {7, 0, 0, 0})
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(384, 36)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(67, 15)
        Me.Label32.TabIndex = 18
        Me.Label32.Text = "危険度大"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(198, 34)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(67, 15)
        Me.Label42.TabIndex = 15
        Me.Label42.Text = "危険度中"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(16, 34)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(67, 15)
        Me.Label45.TabIndex = 12
        Me.Label45.Text = "危険度小"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.txtAccelSpeedGapL)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.txtAccelSpeedGapM)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.txtAccelSpeedGapS)
        Me.GroupBox4.Controls.Add(Me.Label43)
        Me.GroupBox4.Controls.Add(Me.Label44)
        Me.GroupBox4.Controls.Add(Me.Label46)
        Me.GroupBox4.Location = New System.Drawing.Point(11, 21)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(540, 60)
        Me.GroupBox4.TabIndex = 13
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "急加速"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(493, 36)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 15)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "km/h"
        '
        'txtAccelSpeedGapL
        '
        Me.txtAccelSpeedGapL.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtAccelSpeedGapL.Location = New System.Drawing.Point(452, 31)
        Me.txtAccelSpeedGapL.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txtAccelSpeedGapL.Name = "txtAccelSpeedGapL"
        Me.txtAccelSpeedGapL.Size = New System.Drawing.Size(40, 23)
        Me.txtAccelSpeedGapL.TabIndex = 23
        Me.txtAccelSpeedGapL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAccelSpeedGapL.Value = New Decimal(New Integer() {7, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(307, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 15)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "km/h"
        '
        'txtAccelSpeedGapM
        '
        Me.txtAccelSpeedGapM.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtAccelSpeedGapM.Location = New System.Drawing.Point(266, 31)
        Me.txtAccelSpeedGapM.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txtAccelSpeedGapM.Name = "txtAccelSpeedGapM"
        Me.txtAccelSpeedGapM.Size = New System.Drawing.Size(40, 23)
        Me.txtAccelSpeedGapM.TabIndex = 21
        Me.txtAccelSpeedGapM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAccelSpeedGapM.Value = New Decimal(New Integer() {7, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(125, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 15)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "km/h"
        '
        'txtAccelSpeedGapS
        '
        Me.txtAccelSpeedGapS.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtAccelSpeedGapS.Location = New System.Drawing.Point(84, 31)
        Me.txtAccelSpeedGapS.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txtAccelSpeedGapS.Name = "txtAccelSpeedGapS"
        Me.txtAccelSpeedGapS.Size = New System.Drawing.Size(40, 23)
        Me.txtAccelSpeedGapS.TabIndex = 19
        Me.txtAccelSpeedGapS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAccelSpeedGapS.Value = New Decimal(New Integer() {7, 0, 0, 0})
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(384, 36)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(67, 15)
        Me.Label43.TabIndex = 18
        Me.Label43.Text = "危険度大"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(198, 34)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(67, 15)
        Me.Label44.TabIndex = 15
        Me.Label44.Text = "危険度中"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(16, 34)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(67, 15)
        Me.Label46.TabIndex = 12
        Me.Label46.Text = "危険度小"
        '
        'txtSpeedGapScoreWeight
        '
        Me.txtSpeedGapScoreWeight.DecimalPlaces = 2
        Me.txtSpeedGapScoreWeight.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.txtSpeedGapScoreWeight.Location = New System.Drawing.Point(679, 55)
        Me.txtSpeedGapScoreWeight.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtSpeedGapScoreWeight.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txtSpeedGapScoreWeight.Name = "txtSpeedGapScoreWeight"
        Me.txtSpeedGapScoreWeight.Size = New System.Drawing.Size(52, 22)
        Me.txtSpeedGapScoreWeight.TabIndex = 3
        Me.txtSpeedGapScoreWeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSpeedGapScoreWeight.Value = New Decimal(New Integer() {1, 0, 0, 65536})
        '
        'lblSpeedGapScoreWeight
        '
        Me.lblSpeedGapScoreWeight.AutoSize = True
        Me.lblSpeedGapScoreWeight.Location = New System.Drawing.Point(560, 57)
        Me.lblSpeedGapScoreWeight.Name = "lblSpeedGapScoreWeight"
        Me.lblSpeedGapScoreWeight.Size = New System.Drawing.Size(113, 15)
        Me.lblSpeedGapScoreWeight.TabIndex = 12
        Me.lblSpeedGapScoreWeight.Text = "スコアリングウェイト"
        '
        'gbGSensor
        '
        Me.gbGSensor.Controls.Add(Me.lblGSensorGapScoreWeight)
        Me.gbGSensor.Controls.Add(Me.chkGSensorSameValues)
        Me.gbGSensor.Controls.Add(Me.grpGSensorZ)
        Me.gbGSensor.Controls.Add(Me.grpGSensorY)
        Me.gbGSensor.Controls.Add(Me.GroupBox3)
        Me.gbGSensor.Controls.Add(Me.txtGSensorGapScoreWeight)
        Me.gbGSensor.Location = New System.Drawing.Point(12, 170)
        Me.gbGSensor.Name = "gbGSensor"
        Me.gbGSensor.Size = New System.Drawing.Size(736, 263)
        Me.gbGSensor.TabIndex = 1
        Me.gbGSensor.TabStop = False
        Me.gbGSensor.Text = "Ｇセンサー判定"
        '
        'lblGSensorGapScoreWeight
        '
        Me.lblGSensorGapScoreWeight.AutoSize = True
        Me.lblGSensorGapScoreWeight.Location = New System.Drawing.Point(560, 55)
        Me.lblGSensorGapScoreWeight.Name = "lblGSensorGapScoreWeight"
        Me.lblGSensorGapScoreWeight.Size = New System.Drawing.Size(113, 15)
        Me.lblGSensorGapScoreWeight.TabIndex = 14
        Me.lblGSensorGapScoreWeight.Text = "スコアリングウェイト"
        '
        'chkGSensorSameValues
        '
        Me.chkGSensorSameValues.AutoSize = True
        Me.chkGSensorSameValues.Location = New System.Drawing.Point(11, 94)
        Me.chkGSensorSameValues.Name = "chkGSensorSameValues"
        Me.chkGSensorSameValues.Size = New System.Drawing.Size(148, 16)
        Me.chkGSensorSameValues.TabIndex = 13
        Me.chkGSensorSameValues.Text = "X軸と同じ閾値を適用する"
        Me.chkGSensorSameValues.UseVisualStyleBackColor = True
        '
        'grpGSensorZ
        '
        Me.grpGSensorZ.Controls.Add(Me.txtGSensorZGapL)
        Me.grpGSensorZ.Controls.Add(Me.Label21)
        Me.grpGSensorZ.Controls.Add(Me.txtGSensorZGapM)
        Me.grpGSensorZ.Controls.Add(Me.Label22)
        Me.grpGSensorZ.Controls.Add(Me.txtGSensorZGapS)
        Me.grpGSensorZ.Controls.Add(Me.Label23)
        Me.grpGSensorZ.Controls.Add(Me.Label24)
        Me.grpGSensorZ.Controls.Add(Me.Label25)
        Me.grpGSensorZ.Controls.Add(Me.Label26)
        Me.grpGSensorZ.Location = New System.Drawing.Point(11, 186)
        Me.grpGSensorZ.Name = "grpGSensorZ"
        Me.grpGSensorZ.Size = New System.Drawing.Size(540, 67)
        Me.grpGSensorZ.TabIndex = 4
        Me.grpGSensorZ.TabStop = False
        Me.grpGSensorZ.Text = "Z軸"
        '
        'txtGSensorZGapL
        '
        Me.txtGSensorZGapL.DecimalPlaces = 2
        Me.txtGSensorZGapL.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.txtGSensorZGapL.Location = New System.Drawing.Point(452, 32)
        Me.txtGSensorZGapL.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtGSensorZGapL.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txtGSensorZGapL.Name = "txtGSensorZGapL"
        Me.txtGSensorZGapL.Size = New System.Drawing.Size(51, 22)
        Me.txtGSensorZGapL.TabIndex = 2
        Me.txtGSensorZGapL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtGSensorZGapL.Value = New Decimal(New Integer() {1, 0, 0, 65536})
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(502, 35)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(17, 15)
        Me.Label21.TabIndex = 24
        Me.Label21.Text = "G"
        '
        'txtGSensorZGapM
        '
        Me.txtGSensorZGapM.DecimalPlaces = 2
        Me.txtGSensorZGapM.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.txtGSensorZGapM.Location = New System.Drawing.Point(266, 32)
        Me.txtGSensorZGapM.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtGSensorZGapM.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txtGSensorZGapM.Name = "txtGSensorZGapM"
        Me.txtGSensorZGapM.Size = New System.Drawing.Size(51, 22)
        Me.txtGSensorZGapM.TabIndex = 1
        Me.txtGSensorZGapM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtGSensorZGapM.Value = New Decimal(New Integer() {1, 0, 0, 65536})
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(316, 35)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(17, 15)
        Me.Label22.TabIndex = 22
        Me.Label22.Text = "G"
        '
        'txtGSensorZGapS
        '
        Me.txtGSensorZGapS.DecimalPlaces = 2
        Me.txtGSensorZGapS.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.txtGSensorZGapS.Location = New System.Drawing.Point(89, 32)
        Me.txtGSensorZGapS.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtGSensorZGapS.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txtGSensorZGapS.Name = "txtGSensorZGapS"
        Me.txtGSensorZGapS.Size = New System.Drawing.Size(51, 22)
        Me.txtGSensorZGapS.TabIndex = 0
        Me.txtGSensorZGapS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtGSensorZGapS.Value = New Decimal(New Integer() {1, 0, 0, 65536})
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(384, 36)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(67, 15)
        Me.Label23.TabIndex = 18
        Me.Label23.Text = "危険度大"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(198, 34)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(67, 15)
        Me.Label24.TabIndex = 15
        Me.Label24.Text = "危険度中"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(139, 35)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(17, 15)
        Me.Label25.TabIndex = 14
        Me.Label25.Text = "G"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(16, 34)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(67, 15)
        Me.Label26.TabIndex = 12
        Me.Label26.Text = "危険度小"
        '
        'grpGSensorY
        '
        Me.grpGSensorY.Controls.Add(Me.txtGSensorYGapL)
        Me.grpGSensorY.Controls.Add(Me.Label15)
        Me.grpGSensorY.Controls.Add(Me.txtGSensorYGapM)
        Me.grpGSensorY.Controls.Add(Me.Label16)
        Me.grpGSensorY.Controls.Add(Me.txtGSensorYGapS)
        Me.grpGSensorY.Controls.Add(Me.Label17)
        Me.grpGSensorY.Controls.Add(Me.Label18)
        Me.grpGSensorY.Controls.Add(Me.Label19)
        Me.grpGSensorY.Controls.Add(Me.Label20)
        Me.grpGSensorY.Location = New System.Drawing.Point(11, 113)
        Me.grpGSensorY.Name = "grpGSensorY"
        Me.grpGSensorY.Size = New System.Drawing.Size(540, 67)
        Me.grpGSensorY.TabIndex = 3
        Me.grpGSensorY.TabStop = False
        Me.grpGSensorY.Text = "Y軸"
        '
        'txtGSensorYGapL
        '
        Me.txtGSensorYGapL.DecimalPlaces = 2
        Me.txtGSensorYGapL.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.txtGSensorYGapL.Location = New System.Drawing.Point(452, 32)
        Me.txtGSensorYGapL.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtGSensorYGapL.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txtGSensorYGapL.Name = "txtGSensorYGapL"
        Me.txtGSensorYGapL.Size = New System.Drawing.Size(51, 22)
        Me.txtGSensorYGapL.TabIndex = 2
        Me.txtGSensorYGapL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtGSensorYGapL.Value = New Decimal(New Integer() {1, 0, 0, 65536})
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(502, 35)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(17, 15)
        Me.Label15.TabIndex = 24
        Me.Label15.Text = "G"
        '
        'txtGSensorYGapM
        '
        Me.txtGSensorYGapM.DecimalPlaces = 2
        Me.txtGSensorYGapM.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.txtGSensorYGapM.Location = New System.Drawing.Point(266, 32)
        Me.txtGSensorYGapM.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtGSensorYGapM.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txtGSensorYGapM.Name = "txtGSensorYGapM"
        Me.txtGSensorYGapM.Size = New System.Drawing.Size(51, 22)
        Me.txtGSensorYGapM.TabIndex = 1
        Me.txtGSensorYGapM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtGSensorYGapM.Value = New Decimal(New Integer() {1, 0, 0, 65536})
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(316, 35)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(17, 15)
        Me.Label16.TabIndex = 22
        Me.Label16.Text = "G"
        '
        'txtGSensorYGapS
        '
        Me.txtGSensorYGapS.DecimalPlaces = 2
        Me.txtGSensorYGapS.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.txtGSensorYGapS.Location = New System.Drawing.Point(89, 32)
        Me.txtGSensorYGapS.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtGSensorYGapS.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txtGSensorYGapS.Name = "txtGSensorYGapS"
        Me.txtGSensorYGapS.Size = New System.Drawing.Size(51, 22)
        Me.txtGSensorYGapS.TabIndex = 0
        Me.txtGSensorYGapS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtGSensorYGapS.Value = New Decimal(New Integer() {1, 0, 0, 65536})
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(384, 36)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(67, 15)
        Me.Label17.TabIndex = 18
        Me.Label17.Text = "危険度大"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(198, 34)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(67, 15)
        Me.Label18.TabIndex = 15
        Me.Label18.Text = "危険度中"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(139, 35)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(17, 15)
        Me.Label19.TabIndex = 14
        Me.Label19.Text = "G"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(16, 34)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(67, 15)
        Me.Label20.TabIndex = 12
        Me.Label20.Text = "危険度小"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtGSensorXGapL)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.txtGSensorXGapM)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.txtGSensorXGapS)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Location = New System.Drawing.Point(11, 21)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(540, 67)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "X軸"
        '
        'txtGSensorXGapL
        '
        Me.txtGSensorXGapL.DecimalPlaces = 2
        Me.txtGSensorXGapL.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.txtGSensorXGapL.Location = New System.Drawing.Point(452, 32)
        Me.txtGSensorXGapL.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtGSensorXGapL.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txtGSensorXGapL.Name = "txtGSensorXGapL"
        Me.txtGSensorXGapL.Size = New System.Drawing.Size(51, 22)
        Me.txtGSensorXGapL.TabIndex = 25
        Me.txtGSensorXGapL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtGSensorXGapL.Value = New Decimal(New Integer() {1, 0, 0, 65536})
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(502, 35)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(17, 15)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "G"
        '
        'txtGSensorXGapM
        '
        Me.txtGSensorXGapM.DecimalPlaces = 2
        Me.txtGSensorXGapM.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.txtGSensorXGapM.Location = New System.Drawing.Point(266, 32)
        Me.txtGSensorXGapM.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtGSensorXGapM.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txtGSensorXGapM.Name = "txtGSensorXGapM"
        Me.txtGSensorXGapM.Size = New System.Drawing.Size(51, 22)
        Me.txtGSensorXGapM.TabIndex = 23
        Me.txtGSensorXGapM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtGSensorXGapM.Value = New Decimal(New Integer() {1, 0, 0, 65536})
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(316, 35)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(17, 15)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "G"
        '
        'txtGSensorXGapS
        '
        Me.txtGSensorXGapS.DecimalPlaces = 2
        Me.txtGSensorXGapS.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.txtGSensorXGapS.Location = New System.Drawing.Point(89, 32)
        Me.txtGSensorXGapS.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtGSensorXGapS.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txtGSensorXGapS.Name = "txtGSensorXGapS"
        Me.txtGSensorXGapS.Size = New System.Drawing.Size(51, 22)
        Me.txtGSensorXGapS.TabIndex = 21
        Me.txtGSensorXGapS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtGSensorXGapS.Value = New Decimal(New Integer() {1, 0, 0, 65536})
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(384, 36)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(67, 15)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "危険度大"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(198, 34)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(67, 15)
        Me.Label12.TabIndex = 15
        Me.Label12.Text = "危険度中"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(139, 35)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(17, 15)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = "G"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(16, 34)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(67, 15)
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "危険度小"
        '
        'txtGSensorGapScoreWeight
        '
        Me.txtGSensorGapScoreWeight.DecimalPlaces = 2
        Me.txtGSensorGapScoreWeight.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.txtGSensorGapScoreWeight.Location = New System.Drawing.Point(679, 53)
        Me.txtGSensorGapScoreWeight.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtGSensorGapScoreWeight.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txtGSensorGapScoreWeight.Name = "txtGSensorGapScoreWeight"
        Me.txtGSensorGapScoreWeight.Size = New System.Drawing.Size(51, 22)
        Me.txtGSensorGapScoreWeight.TabIndex = 2
        Me.txtGSensorGapScoreWeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtGSensorGapScoreWeight.Value = New Decimal(New Integer() {1, 0, 0, 65536})
        '
        'gbSpeedOver
        '
        Me.gbSpeedOver.Controls.Add(Me.lblSpeedOrverScoreWeight)
        Me.gbSpeedOver.Controls.Add(Me.GroupBox7)
        Me.gbSpeedOver.Controls.Add(Me.txtSpeedOrverScoreWeight)
        Me.gbSpeedOver.Controls.Add(Me.Label30)
        Me.gbSpeedOver.Controls.Add(Me.Label29)
        Me.gbSpeedOver.Controls.Add(Me.txtSpeedOverJudgeCount)
        Me.gbSpeedOver.Controls.Add(Me.Label27)
        Me.gbSpeedOver.Controls.Add(Me.txtLimitSpeed)
        Me.gbSpeedOver.Controls.Add(Me.Label28)
        Me.gbSpeedOver.Location = New System.Drawing.Point(12, 433)
        Me.gbSpeedOver.Name = "gbSpeedOver"
        Me.gbSpeedOver.Size = New System.Drawing.Size(736, 124)
        Me.gbSpeedOver.TabIndex = 2
        Me.gbSpeedOver.TabStop = False
        Me.gbSpeedOver.Text = "速度オーバー"
        '
        'lblSpeedOrverScoreWeight
        '
        Me.lblSpeedOrverScoreWeight.AutoSize = True
        Me.lblSpeedOrverScoreWeight.Location = New System.Drawing.Point(560, 28)
        Me.lblSpeedOrverScoreWeight.Name = "lblSpeedOrverScoreWeight"
        Me.lblSpeedOrverScoreWeight.Size = New System.Drawing.Size(113, 15)
        Me.lblSpeedOrverScoreWeight.TabIndex = 19
        Me.lblSpeedOrverScoreWeight.Text = "スコアリングウェイト"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.txtSpeedOrverLevelL)
        Me.GroupBox7.Controls.Add(Me.txtSpeedOrverLevelM)
        Me.GroupBox7.Controls.Add(Me.txtSpeedOrverLevelS)
        Me.GroupBox7.Controls.Add(Me.Label34)
        Me.GroupBox7.Controls.Add(Me.Label35)
        Me.GroupBox7.Controls.Add(Me.Label37)
        Me.GroupBox7.Location = New System.Drawing.Point(11, 52)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(540, 67)
        Me.GroupBox7.TabIndex = 18
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "危険度設定（オーバー速度×秒数）"
        '
        'txtSpeedOrverLevelL
        '
        Me.txtSpeedOrverLevelL.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSpeedOrverLevelL.Location = New System.Drawing.Point(449, 31)
        Me.txtSpeedOrverLevelL.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txtSpeedOrverLevelL.Name = "txtSpeedOrverLevelL"
        Me.txtSpeedOrverLevelL.Size = New System.Drawing.Size(47, 23)
        Me.txtSpeedOrverLevelL.TabIndex = 21
        Me.txtSpeedOrverLevelL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSpeedOrverLevelL.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'txtSpeedOrverLevelM
        '
        Me.txtSpeedOrverLevelM.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSpeedOrverLevelM.Location = New System.Drawing.Point(263, 31)
        Me.txtSpeedOrverLevelM.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txtSpeedOrverLevelM.Name = "txtSpeedOrverLevelM"
        Me.txtSpeedOrverLevelM.Size = New System.Drawing.Size(47, 23)
        Me.txtSpeedOrverLevelM.TabIndex = 20
        Me.txtSpeedOrverLevelM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSpeedOrverLevelM.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'txtSpeedOrverLevelS
        '
        Me.txtSpeedOrverLevelS.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSpeedOrverLevelS.Location = New System.Drawing.Point(89, 31)
        Me.txtSpeedOrverLevelS.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txtSpeedOrverLevelS.Name = "txtSpeedOrverLevelS"
        Me.txtSpeedOrverLevelS.Size = New System.Drawing.Size(47, 23)
        Me.txtSpeedOrverLevelS.TabIndex = 19
        Me.txtSpeedOrverLevelS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(384, 36)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(67, 15)
        Me.Label34.TabIndex = 18
        Me.Label34.Text = "危険度大"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(198, 34)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(67, 15)
        Me.Label35.TabIndex = 15
        Me.Label35.Text = "危険度中"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(16, 34)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(67, 15)
        Me.Label37.TabIndex = 12
        Me.Label37.Text = "危険度小"
        '
        'txtSpeedOrverScoreWeight
        '
        Me.txtSpeedOrverScoreWeight.DecimalPlaces = 2
        Me.txtSpeedOrverScoreWeight.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.txtSpeedOrverScoreWeight.Location = New System.Drawing.Point(679, 26)
        Me.txtSpeedOrverScoreWeight.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtSpeedOrverScoreWeight.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txtSpeedOrverScoreWeight.Name = "txtSpeedOrverScoreWeight"
        Me.txtSpeedOrverScoreWeight.Size = New System.Drawing.Size(51, 22)
        Me.txtSpeedOrverScoreWeight.TabIndex = 15
        Me.txtSpeedOrverScoreWeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSpeedOrverScoreWeight.Value = New Decimal(New Integer() {1, 0, 0, 65536})
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(314, 26)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(22, 15)
        Me.Label30.TabIndex = 11
        Me.Label30.Text = "秒"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(200, 26)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(67, 15)
        Me.Label29.TabIndex = 10
        Me.Label29.Text = "連続秒数"
        '
        'txtSpeedOverJudgeCount
        '
        Me.txtSpeedOverJudgeCount.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSpeedOverJudgeCount.Location = New System.Drawing.Point(273, 23)
        Me.txtSpeedOverJudgeCount.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txtSpeedOverJudgeCount.Name = "txtSpeedOverJudgeCount"
        Me.txtSpeedOverJudgeCount.Size = New System.Drawing.Size(40, 23)
        Me.txtSpeedOverJudgeCount.TabIndex = 9
        Me.txtSpeedOverJudgeCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSpeedOverJudgeCount.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(136, 26)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(41, 15)
        Me.Label27.TabIndex = 8
        Me.Label27.Text = "km/h"
        '
        'txtLimitSpeed
        '
        Me.txtLimitSpeed.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtLimitSpeed.Location = New System.Drawing.Point(95, 21)
        Me.txtLimitSpeed.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txtLimitSpeed.Name = "txtLimitSpeed"
        Me.txtLimitSpeed.Size = New System.Drawing.Size(40, 23)
        Me.txtLimitSpeed.TabIndex = 7
        Me.txtLimitSpeed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtLimitSpeed.Value = New Decimal(New Integer() {40, 0, 0, 0})
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(22, 26)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(67, 15)
        Me.Label28.TabIndex = 6
        Me.Label28.Text = "上限速度"
        '
        'gbScore
        '
        Me.gbScore.Controls.Add(Me.Label33)
        Me.gbScore.Controls.Add(Me.txtScoreSettingL)
        Me.gbScore.Controls.Add(Me.Label36)
        Me.gbScore.Controls.Add(Me.Label38)
        Me.gbScore.Controls.Add(Me.txtScoreSettingM)
        Me.gbScore.Controls.Add(Me.Label39)
        Me.gbScore.Controls.Add(Me.Label40)
        Me.gbScore.Controls.Add(Me.txtScoreSettingS)
        Me.gbScore.Controls.Add(Me.Label41)
        Me.gbScore.Location = New System.Drawing.Point(12, 563)
        Me.gbScore.Name = "gbScore"
        Me.gbScore.Size = New System.Drawing.Size(736, 64)
        Me.gbScore.TabIndex = 3
        Me.gbScore.TabStop = False
        Me.gbScore.Text = "減点数"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(504, 32)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(22, 15)
        Me.Label33.TabIndex = 11
        Me.Label33.Text = "点"
        '
        'txtScoreSettingL
        '
        Me.txtScoreSettingL.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtScoreSettingL.Location = New System.Drawing.Point(463, 27)
        Me.txtScoreSettingL.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txtScoreSettingL.Name = "txtScoreSettingL"
        Me.txtScoreSettingL.Size = New System.Drawing.Size(40, 23)
        Me.txtScoreSettingL.TabIndex = 10
        Me.txtScoreSettingL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtScoreSettingL.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(390, 32)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(67, 15)
        Me.Label36.TabIndex = 9
        Me.Label36.Text = "危険度大"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(318, 30)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(22, 15)
        Me.Label38.TabIndex = 8
        Me.Label38.Text = "点"
        '
        'txtScoreSettingM
        '
        Me.txtScoreSettingM.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtScoreSettingM.Location = New System.Drawing.Point(277, 25)
        Me.txtScoreSettingM.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txtScoreSettingM.Name = "txtScoreSettingM"
        Me.txtScoreSettingM.Size = New System.Drawing.Size(40, 23)
        Me.txtScoreSettingM.TabIndex = 7
        Me.txtScoreSettingM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtScoreSettingM.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(204, 30)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(67, 15)
        Me.Label39.TabIndex = 6
        Me.Label39.Text = "危険度中"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(136, 30)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(22, 15)
        Me.Label40.TabIndex = 5
        Me.Label40.Text = "点"
        '
        'txtScoreSettingS
        '
        Me.txtScoreSettingS.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtScoreSettingS.Location = New System.Drawing.Point(95, 25)
        Me.txtScoreSettingS.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txtScoreSettingS.Name = "txtScoreSettingS"
        Me.txtScoreSettingS.Size = New System.Drawing.Size(40, 23)
        Me.txtScoreSettingS.TabIndex = 4
        Me.txtScoreSettingS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtScoreSettingS.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(22, 30)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(67, 15)
        Me.Label41.TabIndex = 3
        Me.Label41.Text = "危険度小"
        '
        'EventConfigDialog
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(766, 672)
        Me.Controls.Add(Me.gbScore)
        Me.Controls.Add(Me.gbSpeedOver)
        Me.Controls.Add(Me.gbGSensor)
        Me.Controls.Add(Me.gbSpeedGap)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EventConfigDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "イベント判定閾値設定画面"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.gbSpeedGap.ResumeLayout(False)
        Me.gbSpeedGap.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.txtBrakeSpeedGapL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBrakeSpeedGapM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBrakeSpeedGapS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.txtAccelSpeedGapL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccelSpeedGapM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccelSpeedGapS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpeedGapScoreWeight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbGSensor.ResumeLayout(False)
        Me.gbGSensor.PerformLayout()
        Me.grpGSensorZ.ResumeLayout(False)
        Me.grpGSensorZ.PerformLayout()
        CType(Me.txtGSensorZGapL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGSensorZGapM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGSensorZGapS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpGSensorY.ResumeLayout(False)
        Me.grpGSensorY.PerformLayout()
        CType(Me.txtGSensorYGapL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGSensorYGapM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGSensorYGapS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.txtGSensorXGapL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGSensorXGapM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGSensorXGapS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGSensorGapScoreWeight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbSpeedOver.ResumeLayout(False)
        Me.gbSpeedOver.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.txtSpeedOrverLevelL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpeedOrverLevelM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpeedOrverLevelS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpeedOrverScoreWeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpeedOverJudgeCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLimitSpeed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbScore.ResumeLayout(False)
        Me.gbScore.PerformLayout()
        CType(Me.txtScoreSettingL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtScoreSettingM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtScoreSettingS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents OK_Button As Button
    Friend WithEvents Cancel_Button As Button
    Friend WithEvents gbSpeedGap As GroupBox
    Friend WithEvents lblSpeedGapScoreWeight As Label
    Friend WithEvents txtSpeedGapScoreWeight As NumericUpDown
    Friend WithEvents gbGSensor As GroupBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents txtGSensorXGapL As NumericUpDown
    Friend WithEvents Label11 As Label
    Friend WithEvents txtGSensorXGapM As NumericUpDown
    Friend WithEvents Label9 As Label
    Friend WithEvents txtGSensorXGapS As NumericUpDown
    Friend WithEvents Label10 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents txtGSensorGapScoreWeight As NumericUpDown
    Friend WithEvents grpGSensorZ As GroupBox
    Friend WithEvents txtGSensorZGapL As NumericUpDown
    Friend WithEvents Label21 As Label
    Friend WithEvents txtGSensorZGapM As NumericUpDown
    Friend WithEvents Label22 As Label
    Friend WithEvents txtGSensorZGapS As NumericUpDown
    Friend WithEvents Label23 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents grpGSensorY As GroupBox
    Friend WithEvents txtGSensorYGapL As NumericUpDown
    Friend WithEvents Label15 As Label
    Friend WithEvents txtGSensorYGapM As NumericUpDown
    Friend WithEvents Label16 As Label
    Friend WithEvents txtGSensorYGapS As NumericUpDown
    Friend WithEvents Label17 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents gbSpeedOver As GroupBox
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents txtSpeedOrverLevelL As NumericUpDown
    Friend WithEvents txtSpeedOrverLevelM As NumericUpDown
    Friend WithEvents txtSpeedOrverLevelS As NumericUpDown
    Friend WithEvents Label34 As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents txtSpeedOrverScoreWeight As NumericUpDown
    Friend WithEvents Label30 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents txtSpeedOverJudgeCount As NumericUpDown
    Friend WithEvents Label27 As Label
    Friend WithEvents txtLimitSpeed As NumericUpDown
    Friend WithEvents Label28 As Label
    Friend WithEvents gbScore As GroupBox
    Friend WithEvents Label33 As Label
    Friend WithEvents txtScoreSettingL As NumericUpDown
    Friend WithEvents Label36 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents txtScoreSettingM As NumericUpDown
    Friend WithEvents Label39 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents txtScoreSettingS As NumericUpDown
    Friend WithEvents Label41 As Label
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtBrakeSpeedGapL As NumericUpDown
    Friend WithEvents Label4 As Label
    Friend WithEvents txtBrakeSpeedGapM As NumericUpDown
    Friend WithEvents Label6 As Label
    Friend WithEvents txtBrakeSpeedGapS As NumericUpDown
    Friend WithEvents Label32 As Label
    Friend WithEvents Label42 As Label
    Friend WithEvents Label45 As Label
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txtAccelSpeedGapL As NumericUpDown
    Friend WithEvents Label1 As Label
    Friend WithEvents txtAccelSpeedGapM As NumericUpDown
    Friend WithEvents Label3 As Label
    Friend WithEvents txtAccelSpeedGapS As NumericUpDown
    Friend WithEvents Label43 As Label
    Friend WithEvents Label44 As Label
    Friend WithEvents Label46 As Label
    Friend WithEvents chkGSensorSameValues As CheckBox
    Friend WithEvents lblGSensorGapScoreWeight As Label
    Friend WithEvents lblSpeedOrverScoreWeight As Label
End Class

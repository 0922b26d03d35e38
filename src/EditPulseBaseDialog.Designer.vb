<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditPulseBaseDialog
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
        Me.Puls_2 = New System.Windows.Forms.RadioButton()
        Me.Puls_4 = New System.Windows.Forms.RadioButton()
        Me.Puls_8 = New System.Windows.Forms.RadioButton()
        Me.Puls_10 = New System.Windows.Forms.RadioButton()
        Me.Puls_16 = New System.Windows.Forms.RadioButton()
        Me.Puls_Original = New System.Windows.Forms.RadioButton()
        Me.txtSpeedPulsBase = New System.Windows.Forms.TextBox()
        Me.Puls_20 = New System.Windows.Forms.RadioButton()
        Me.Puls_32 = New System.Windows.Forms.RadioButton()
        Me.Puls_40 = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel1.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(19, 128)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 27)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 10
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 11
        Me.Cancel_Button.Text = "キャンセル"
        '
        'Puls_2
        '
        Me.Puls_2.AutoSize = True
        Me.Puls_2.Location = New System.Drawing.Point(22, 10)
        Me.Puls_2.Name = "Puls_2"
        Me.Puls_2.Size = New System.Drawing.Size(35, 16)
        Me.Puls_2.TabIndex = 0
        Me.Puls_2.TabStop = True
        Me.Puls_2.Text = "x2"
        Me.Puls_2.UseVisualStyleBackColor = True
        '
        'Puls_4
        '
        Me.Puls_4.AutoSize = True
        Me.Puls_4.Location = New System.Drawing.Point(95, 10)
        Me.Puls_4.Name = "Puls_4"
        Me.Puls_4.Size = New System.Drawing.Size(35, 16)
        Me.Puls_4.TabIndex = 1
        Me.Puls_4.TabStop = True
        Me.Puls_4.Text = "x4"
        Me.Puls_4.UseVisualStyleBackColor = True
        '
        'Puls_8
        '
        Me.Puls_8.AutoSize = True
        Me.Puls_8.Location = New System.Drawing.Point(22, 32)
        Me.Puls_8.Name = "Puls_8"
        Me.Puls_8.Size = New System.Drawing.Size(35, 16)
        Me.Puls_8.TabIndex = 2
        Me.Puls_8.TabStop = True
        Me.Puls_8.Text = "x8"
        Me.Puls_8.UseVisualStyleBackColor = True
        '
        'Puls_10
        '
        Me.Puls_10.AutoSize = True
        Me.Puls_10.Location = New System.Drawing.Point(95, 32)
        Me.Puls_10.Name = "Puls_10"
        Me.Puls_10.Size = New System.Drawing.Size(41, 16)
        Me.Puls_10.TabIndex = 3
        Me.Puls_10.TabStop = True
        Me.Puls_10.Text = "x10"
        Me.Puls_10.UseVisualStyleBackColor = True
        '
        'Puls_16
        '
        Me.Puls_16.AutoSize = True
        Me.Puls_16.Location = New System.Drawing.Point(22, 54)
        Me.Puls_16.Name = "Puls_16"
        Me.Puls_16.Size = New System.Drawing.Size(41, 16)
        Me.Puls_16.TabIndex = 4
        Me.Puls_16.TabStop = True
        Me.Puls_16.Text = "x16"
        Me.Puls_16.UseVisualStyleBackColor = True
        '
        'Puls_Original
        '
        Me.Puls_Original.AutoSize = True
        Me.Puls_Original.Location = New System.Drawing.Point(22, 102)
        Me.Puls_Original.Name = "Puls_Original"
        Me.Puls_Original.Size = New System.Drawing.Size(53, 16)
        Me.Puls_Original.TabIndex = 8
        Me.Puls_Original.TabStop = True
        Me.Puls_Original.Text = "指定："
        Me.Puls_Original.UseVisualStyleBackColor = True
        '
        'txtSpeedPulsBase
        '
        Me.txtSpeedPulsBase.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSpeedPulsBase.Location = New System.Drawing.Point(73, 101)
        Me.txtSpeedPulsBase.MaxLength = 3
        Me.txtSpeedPulsBase.Name = "txtSpeedPulsBase"
        Me.txtSpeedPulsBase.Size = New System.Drawing.Size(44, 19)
        Me.txtSpeedPulsBase.TabIndex = 9
        Me.txtSpeedPulsBase.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Puls_20
        '
        Me.Puls_20.AutoSize = True
        Me.Puls_20.Location = New System.Drawing.Point(95, 54)
        Me.Puls_20.Name = "Puls_20"
        Me.Puls_20.Size = New System.Drawing.Size(41, 16)
        Me.Puls_20.TabIndex = 5
        Me.Puls_20.TabStop = True
        Me.Puls_20.Text = "x20"
        Me.Puls_20.UseVisualStyleBackColor = True
        '
        'Puls_32
        '
        Me.Puls_32.AutoSize = True
        Me.Puls_32.Location = New System.Drawing.Point(22, 76)
        Me.Puls_32.Name = "Puls_32"
        Me.Puls_32.Size = New System.Drawing.Size(41, 16)
        Me.Puls_32.TabIndex = 6
        Me.Puls_32.TabStop = True
        Me.Puls_32.Text = "x32"
        Me.Puls_32.UseVisualStyleBackColor = True
        '
        'Puls_40
        '
        Me.Puls_40.AutoSize = True
        Me.Puls_40.Location = New System.Drawing.Point(95, 76)
        Me.Puls_40.Name = "Puls_40"
        Me.Puls_40.Size = New System.Drawing.Size(41, 16)
        Me.Puls_40.TabIndex = 7
        Me.Puls_40.TabStop = True
        Me.Puls_40.Text = "x40"
        Me.Puls_40.UseVisualStyleBackColor = True
        '
        'EditPulseBaseDialog
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(181, 163)
        Me.Controls.Add(Me.Puls_40)
        Me.Controls.Add(Me.Puls_32)
        Me.Controls.Add(Me.Puls_20)
        Me.Controls.Add(Me.txtSpeedPulsBase)
        Me.Controls.Add(Me.Puls_Original)
        Me.Controls.Add(Me.Puls_16)
        Me.Controls.Add(Me.Puls_10)
        Me.Controls.Add(Me.Puls_8)
        Me.Controls.Add(Me.Puls_4)
        Me.Controls.Add(Me.Puls_2)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EditPulseBaseDialog"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "パルス周期の変更"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Puls_2 As System.Windows.Forms.RadioButton
    Friend WithEvents Puls_4 As System.Windows.Forms.RadioButton
    Friend WithEvents Puls_8 As System.Windows.Forms.RadioButton
    Friend WithEvents Puls_10 As System.Windows.Forms.RadioButton
    Friend WithEvents Puls_16 As System.Windows.Forms.RadioButton
    Friend WithEvents Puls_Original As System.Windows.Forms.RadioButton
    Friend WithEvents txtSpeedPulsBase As System.Windows.Forms.TextBox
    Friend WithEvents Puls_20 As System.Windows.Forms.RadioButton
    Friend WithEvents Puls_32 As System.Windows.Forms.RadioButton
    Friend WithEvents Puls_40 As System.Windows.Forms.RadioButton

End Class

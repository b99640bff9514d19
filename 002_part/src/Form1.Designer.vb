<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 12)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(81, 25)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "整数の乗法"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(108, 12)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(94, 25)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "車と乗法"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(108, 43)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(94, 25)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "距離と時間"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(108, 74)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(94, 25)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "速さと時間"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(12, 43)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(81, 25)
        Me.Button5.TabIndex = 4
        Me.Button5.Text = "分数の乗法"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(108, 105)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(94, 25)
        Me.Button6.TabIndex = 5
        Me.Button6.Text = "等加速度運動"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(108, 136)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(94, 25)
        Me.Button7.TabIndex = 6
        Me.Button7.Text = "放物線の形"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(108, 169)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(94, 25)
        Me.Button8.TabIndex = 7
        Me.Button8.Text = "放物線の開き"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(108, 231)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(94, 25)
        Me.Button9.TabIndex = 8
        Me.Button9.Text = "分数乗法図解"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(108, 200)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(94, 25)
        Me.Button10.TabIndex = 9
        Me.Button10.Text = "放物線グラフ"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(12, 138)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(81, 25)
        Me.Button11.TabIndex = 10
        Me.Button11.Text = "分数の除法"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(12, 74)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(81, 25)
        Me.Button12.TabIndex = 11
        Me.Button12.Text = "整数の除法1"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(12, 169)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(81, 25)
        Me.Button13.TabIndex = 12
        Me.Button13.Text = "分数と整数"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(12, 105)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(81, 25)
        Me.Button14.TabIndex = 13
        Me.Button14.Text = "整数の除法2"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(12, 200)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(81, 25)
        Me.Button15.TabIndex = 14
        Me.Button15.Text = "累乗"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(108, 262)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(94, 25)
        Me.Button16.TabIndex = 15
        Me.Button16.Text = "素数"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(108, 293)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(94, 25)
        Me.Button17.TabIndex = 16
        Me.Button17.Text = "グラフ"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(12, 295)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(81, 25)
        Me.Button18.TabIndex = 17
        Me.Button18.Text = "操作説明"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(216, 330)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Name = "Form1"
        Me.Text = "乗法と除法メイン"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents Button8 As Button
    Friend WithEvents Button9 As Button
    Friend WithEvents Button10 As Button
    Friend WithEvents Button11 As Button
    Friend WithEvents Button12 As Button
    Friend WithEvents Button13 As Button
    Friend WithEvents Button14 As Button
    Friend WithEvents Button15 As Button
    Friend WithEvents Button16 As Button
    Friend WithEvents Button17 As Button
    Friend WithEvents Button18 As Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTimer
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.cbHour = New System.Windows.Forms.ComboBox
        Me.cbAction = New System.Windows.Forms.ComboBox
        Me.cbMinute = New System.Windows.Forms.ComboBox
        Me.cbMon = New System.Windows.Forms.CheckBox
        Me.cbTue = New System.Windows.Forms.CheckBox
        Me.cbSun = New System.Windows.Forms.CheckBox
        Me.cbSat = New System.Windows.Forms.CheckBox
        Me.cbFri = New System.Windows.Forms.CheckBox
        Me.cbThr = New System.Windows.Forms.CheckBox
        Me.cbWed = New System.Windows.Forms.CheckBox
        Me.btnAll = New System.Windows.Forms.Button
        Me.btnClearAll = New System.Windows.Forms.Button
        Me.btnWeekEnd = New System.Windows.Forms.Button
        Me.btnWeekday = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 76)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "曜日"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 122)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "時刻"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 165)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 12)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "アクション"
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(50, 232)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 3
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(156, 232)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'cbHour
        '
        Me.cbHour.FormattingEnabled = True
        Me.cbHour.Location = New System.Drawing.Point(72, 113)
        Me.cbHour.Name = "cbHour"
        Me.cbHour.Size = New System.Drawing.Size(48, 20)
        Me.cbHour.TabIndex = 6
        '
        'cbAction
        '
        Me.cbAction.FormattingEnabled = True
        Me.cbAction.Location = New System.Drawing.Point(70, 159)
        Me.cbAction.Name = "cbAction"
        Me.cbAction.Size = New System.Drawing.Size(128, 20)
        Me.cbAction.TabIndex = 7
        '
        'cbMinute
        '
        Me.cbMinute.FormattingEnabled = True
        Me.cbMinute.Location = New System.Drawing.Point(152, 113)
        Me.cbMinute.Name = "cbMinute"
        Me.cbMinute.Size = New System.Drawing.Size(48, 20)
        Me.cbMinute.TabIndex = 8
        '
        'cbMon
        '
        Me.cbMon.AutoSize = True
        Me.cbMon.Location = New System.Drawing.Point(70, 76)
        Me.cbMon.Name = "cbMon"
        Me.cbMon.Size = New System.Drawing.Size(36, 16)
        Me.cbMon.TabIndex = 9
        Me.cbMon.Text = "月"
        Me.cbMon.UseVisualStyleBackColor = True
        '
        'cbTue
        '
        Me.cbTue.AutoSize = True
        Me.cbTue.Location = New System.Drawing.Point(123, 76)
        Me.cbTue.Name = "cbTue"
        Me.cbTue.Size = New System.Drawing.Size(36, 16)
        Me.cbTue.TabIndex = 10
        Me.cbTue.Text = "火"
        Me.cbTue.UseVisualStyleBackColor = True
        '
        'cbSun
        '
        Me.cbSun.AutoSize = True
        Me.cbSun.Location = New System.Drawing.Point(388, 76)
        Me.cbSun.Name = "cbSun"
        Me.cbSun.Size = New System.Drawing.Size(36, 16)
        Me.cbSun.TabIndex = 11
        Me.cbSun.Text = "日"
        Me.cbSun.UseVisualStyleBackColor = True
        '
        'cbSat
        '
        Me.cbSat.AutoSize = True
        Me.cbSat.Location = New System.Drawing.Point(335, 76)
        Me.cbSat.Name = "cbSat"
        Me.cbSat.Size = New System.Drawing.Size(36, 16)
        Me.cbSat.TabIndex = 12
        Me.cbSat.Text = "土"
        Me.cbSat.UseVisualStyleBackColor = True
        '
        'cbFri
        '
        Me.cbFri.AutoSize = True
        Me.cbFri.Location = New System.Drawing.Point(282, 76)
        Me.cbFri.Name = "cbFri"
        Me.cbFri.Size = New System.Drawing.Size(36, 16)
        Me.cbFri.TabIndex = 13
        Me.cbFri.Text = "金"
        Me.cbFri.UseVisualStyleBackColor = True
        '
        'cbThr
        '
        Me.cbThr.AutoSize = True
        Me.cbThr.Location = New System.Drawing.Point(229, 76)
        Me.cbThr.Name = "cbThr"
        Me.cbThr.Size = New System.Drawing.Size(36, 16)
        Me.cbThr.TabIndex = 14
        Me.cbThr.Text = "木"
        Me.cbThr.UseVisualStyleBackColor = True
        '
        'cbWed
        '
        Me.cbWed.AutoSize = True
        Me.cbWed.Location = New System.Drawing.Point(176, 76)
        Me.cbWed.Name = "cbWed"
        Me.cbWed.Size = New System.Drawing.Size(36, 16)
        Me.cbWed.TabIndex = 15
        Me.cbWed.Text = "水"
        Me.cbWed.UseVisualStyleBackColor = True
        '
        'btnAll
        '
        Me.btnAll.Location = New System.Drawing.Point(69, 47)
        Me.btnAll.Name = "btnAll"
        Me.btnAll.Size = New System.Drawing.Size(75, 23)
        Me.btnAll.TabIndex = 16
        Me.btnAll.Text = "すべてチェック"
        Me.btnAll.UseVisualStyleBackColor = True
        '
        'btnClearAll
        '
        Me.btnClearAll.Location = New System.Drawing.Point(350, 47)
        Me.btnClearAll.Name = "btnClearAll"
        Me.btnClearAll.Size = New System.Drawing.Size(75, 23)
        Me.btnClearAll.TabIndex = 17
        Me.btnClearAll.Text = "すべてクリア"
        Me.btnClearAll.UseVisualStyleBackColor = True
        '
        'btnWeekEnd
        '
        Me.btnWeekEnd.Location = New System.Drawing.Point(250, 47)
        Me.btnWeekEnd.Name = "btnWeekEnd"
        Me.btnWeekEnd.Size = New System.Drawing.Size(94, 23)
        Me.btnWeekEnd.TabIndex = 18
        Me.btnWeekEnd.Text = "週末だけチェック"
        Me.btnWeekEnd.UseVisualStyleBackColor = True
        '
        'btnWeekday
        '
        Me.btnWeekday.Location = New System.Drawing.Point(150, 47)
        Me.btnWeekday.Name = "btnWeekday"
        Me.btnWeekday.Size = New System.Drawing.Size(94, 23)
        Me.btnWeekday.TabIndex = 19
        Me.btnWeekday.Text = "平日だけチェック"
        Me.btnWeekday.UseVisualStyleBackColor = True
        '
        'frmTimer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(462, 266)
        Me.Controls.Add(Me.btnWeekday)
        Me.Controls.Add(Me.btnWeekEnd)
        Me.Controls.Add(Me.btnClearAll)
        Me.Controls.Add(Me.btnAll)
        Me.Controls.Add(Me.cbWed)
        Me.Controls.Add(Me.cbThr)
        Me.Controls.Add(Me.cbFri)
        Me.Controls.Add(Me.cbSat)
        Me.Controls.Add(Me.cbSun)
        Me.Controls.Add(Me.cbTue)
        Me.Controls.Add(Me.cbMon)
        Me.Controls.Add(Me.cbMinute)
        Me.Controls.Add(Me.cbAction)
        Me.Controls.Add(Me.cbHour)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTimer"
        Me.Text = "タイマーの編集"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cbHour As System.Windows.Forms.ComboBox
    Friend WithEvents cbAction As System.Windows.Forms.ComboBox
    Friend WithEvents cbMinute As System.Windows.Forms.ComboBox
    Friend WithEvents cbMon As System.Windows.Forms.CheckBox
    Friend WithEvents cbTue As System.Windows.Forms.CheckBox
    Friend WithEvents cbSun As System.Windows.Forms.CheckBox
    Friend WithEvents cbSat As System.Windows.Forms.CheckBox
    Friend WithEvents cbFri As System.Windows.Forms.CheckBox
    Friend WithEvents cbThr As System.Windows.Forms.CheckBox
    Friend WithEvents cbWed As System.Windows.Forms.CheckBox
    Friend WithEvents btnAll As System.Windows.Forms.Button
    Friend WithEvents btnClearAll As System.Windows.Forms.Button
    Friend WithEvents btnWeekEnd As System.Windows.Forms.Button
    Friend WithEvents btnWeekday As System.Windows.Forms.Button
End Class

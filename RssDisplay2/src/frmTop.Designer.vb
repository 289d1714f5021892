<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTop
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.lvUrl = New System.Windows.Forms.ListView
        Me.chUrl = New System.Windows.Forms.ColumnHeader
        Me.chUrlTitle = New System.Windows.Forms.ColumnHeader
        Me.chUrlDate = New System.Windows.Forms.ColumnHeader
        Me.chUrlTime = New System.Windows.Forms.ColumnHeader
        Me.chUrlResult = New System.Windows.Forms.ColumnHeader
        Me.lvRss = New System.Windows.Forms.ListView
        Me.chRssMark = New System.Windows.Forms.ColumnHeader
        Me.chRssDate = New System.Windows.Forms.ColumnHeader
        Me.chRssSite = New System.Windows.Forms.ColumnHeader
        Me.chRssTitle = New System.Windows.Forms.ColumnHeader
        Me.lvTimer = New System.Windows.Forms.ListView
        Me.chTimerEnable = New System.Windows.Forms.ColumnHeader
        Me.chTimerDay = New System.Windows.Forms.ColumnHeader
        Me.chTimerTime = New System.Windows.Forms.ColumnHeader
        Me.chTimerAction = New System.Windows.Forms.ColumnHeader
        Me.btnUrlAdd = New System.Windows.Forms.Button
        Me.btnUrlEdit = New System.Windows.Forms.Button
        Me.btnUrlDelete = New System.Windows.Forms.Button
        Me.btnRssView = New System.Windows.Forms.Button
        Me.btnLoad = New System.Windows.Forms.Button
        Me.btnStart = New System.Windows.Forms.Button
        Me.btnStop = New System.Windows.Forms.Button
        Me.btnTimerAdd = New System.Windows.Forms.Button
        Me.btnTimerEdit = New System.Windows.Forms.Button
        Me.btnTimerDelete = New System.Windows.Forms.Button
        Me.btnVersion = New System.Windows.Forms.Button
        Me.cbAutoScroll = New System.Windows.Forms.CheckBox
        Me.AxDenkow41 = New AxDenkow4Lib.AxDenkow4
        Me.timerClock = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'lvUrl
        '
        Me.lvUrl.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chUrl, Me.chUrlTitle, Me.chUrlDate, Me.chUrlTime, Me.chUrlResult})
        Me.lvUrl.FullRowSelect = True
        Me.lvUrl.HideSelection = False
        Me.lvUrl.Location = New System.Drawing.Point(12, 12)
        Me.lvUrl.MultiSelect = False
        Me.lvUrl.Name = "lvUrl"
        Me.lvUrl.Size = New System.Drawing.Size(600, 110)
        Me.lvUrl.TabIndex = 1
        Me.lvUrl.UseCompatibleStateImageBehavior = False
        Me.lvUrl.View = System.Windows.Forms.View.Details
        '
        'chUrl
        '
        Me.chUrl.Text = "URL"
        Me.chUrl.Width = 240
        '
        'chUrlTitle
        '
        Me.chUrlTitle.Text = "タイトル"
        Me.chUrlTitle.Width = 150
        '
        'chUrlDate
        '
        Me.chUrlDate.Text = "日付"
        Me.chUrlDate.Width = 80
        '
        'chUrlTime
        '
        Me.chUrlTime.Text = "取得時刻"
        Me.chUrlTime.Width = 110
        '
        'chUrlResult
        '
        Me.chUrlResult.Text = "結果"
        Me.chUrlResult.Width = 50
        '
        'lvRss
        '
        Me.lvRss.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chRssMark, Me.chRssDate, Me.chRssSite, Me.chRssTitle})
        Me.lvRss.FullRowSelect = True
        Me.lvRss.HideSelection = False
        Me.lvRss.Location = New System.Drawing.Point(12, 134)
        Me.lvRss.MultiSelect = False
        Me.lvRss.Name = "lvRss"
        Me.lvRss.Size = New System.Drawing.Size(600, 240)
        Me.lvRss.TabIndex = 6
        Me.lvRss.UseCompatibleStateImageBehavior = False
        Me.lvRss.View = System.Windows.Forms.View.Details
        '
        'chRssMark
        '
        Me.chRssMark.Text = ""
        Me.chRssMark.Width = 24
        '
        'chRssDate
        '
        Me.chRssDate.Text = "日付"
        Me.chRssDate.Width = 80
        '
        'chRssSite
        '
        Me.chRssSite.Text = "サイト"
        Me.chRssSite.Width = 150
        '
        'chRssTitle
        '
        Me.chRssTitle.Text = "タイトル"
        Me.chRssTitle.Width = 370
        '
        'lvTimer
        '
        Me.lvTimer.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chTimerEnable, Me.chTimerDay, Me.chTimerTime, Me.chTimerAction})
        Me.lvTimer.CheckBoxes = True
        Me.lvTimer.FullRowSelect = True
        Me.lvTimer.HideSelection = False
        Me.lvTimer.Location = New System.Drawing.Point(12, 472)
        Me.lvTimer.MultiSelect = False
        Me.lvTimer.Name = "lvTimer"
        Me.lvTimer.Size = New System.Drawing.Size(600, 116)
        Me.lvTimer.TabIndex = 13
        Me.lvTimer.UseCompatibleStateImageBehavior = False
        Me.lvTimer.View = System.Windows.Forms.View.Details
        '
        'chTimerEnable
        '
        Me.chTimerEnable.Text = "有効"
        Me.chTimerEnable.Width = 40
        '
        'chTimerDay
        '
        Me.chTimerDay.Text = "曜日"
        Me.chTimerDay.Width = 110
        '
        'chTimerTime
        '
        Me.chTimerTime.Text = "時刻"
        Me.chTimerTime.Width = 60
        '
        'chTimerAction
        '
        Me.chTimerAction.Text = "アクション"
        Me.chTimerAction.Width = 100
        '
        'btnUrlAdd
        '
        Me.btnUrlAdd.Location = New System.Drawing.Point(624, 12)
        Me.btnUrlAdd.Name = "btnUrlAdd"
        Me.btnUrlAdd.Size = New System.Drawing.Size(128, 23)
        Me.btnUrlAdd.TabIndex = 2
        Me.btnUrlAdd.Text = "追加"
        Me.btnUrlAdd.UseVisualStyleBackColor = True
        '
        'btnUrlEdit
        '
        Me.btnUrlEdit.Location = New System.Drawing.Point(624, 41)
        Me.btnUrlEdit.Name = "btnUrlEdit"
        Me.btnUrlEdit.Size = New System.Drawing.Size(128, 23)
        Me.btnUrlEdit.TabIndex = 3
        Me.btnUrlEdit.Text = "編集"
        Me.btnUrlEdit.UseVisualStyleBackColor = True
        '
        'btnUrlDelete
        '
        Me.btnUrlDelete.Location = New System.Drawing.Point(624, 70)
        Me.btnUrlDelete.Name = "btnUrlDelete"
        Me.btnUrlDelete.Size = New System.Drawing.Size(128, 23)
        Me.btnUrlDelete.TabIndex = 4
        Me.btnUrlDelete.Text = "削除"
        Me.btnUrlDelete.UseVisualStyleBackColor = True
        '
        'btnRssView
        '
        Me.btnRssView.Location = New System.Drawing.Point(624, 99)
        Me.btnRssView.Name = "btnRssView"
        Me.btnRssView.Size = New System.Drawing.Size(128, 23)
        Me.btnRssView.TabIndex = 5
        Me.btnRssView.Text = "RSS調査"
        Me.btnRssView.UseVisualStyleBackColor = True
        '
        'btnLoad
        '
        Me.btnLoad.Location = New System.Drawing.Point(624, 134)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(128, 23)
        Me.btnLoad.TabIndex = 7
        Me.btnLoad.Text = "RSS読込"
        Me.btnLoad.UseVisualStyleBackColor = True
        '
        'btnStart
        '
        Me.btnStart.Location = New System.Drawing.Point(624, 380)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(128, 23)
        Me.btnStart.TabIndex = 9
        Me.btnStart.Text = "表示開始"
        Me.btnStart.UseVisualStyleBackColor = True
        '
        'btnStop
        '
        Me.btnStop.Location = New System.Drawing.Point(624, 409)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(128, 23)
        Me.btnStop.TabIndex = 10
        Me.btnStop.Text = "表示停止"
        Me.btnStop.UseVisualStyleBackColor = True
        '
        'btnTimerAdd
        '
        Me.btnTimerAdd.Location = New System.Drawing.Point(624, 472)
        Me.btnTimerAdd.Name = "btnTimerAdd"
        Me.btnTimerAdd.Size = New System.Drawing.Size(128, 23)
        Me.btnTimerAdd.TabIndex = 14
        Me.btnTimerAdd.Text = "追加"
        Me.btnTimerAdd.UseVisualStyleBackColor = True
        '
        'btnTimerEdit
        '
        Me.btnTimerEdit.Location = New System.Drawing.Point(624, 501)
        Me.btnTimerEdit.Name = "btnTimerEdit"
        Me.btnTimerEdit.Size = New System.Drawing.Size(128, 23)
        Me.btnTimerEdit.TabIndex = 15
        Me.btnTimerEdit.Text = "編集"
        Me.btnTimerEdit.UseVisualStyleBackColor = True
        '
        'btnTimerDelete
        '
        Me.btnTimerDelete.Location = New System.Drawing.Point(624, 530)
        Me.btnTimerDelete.Name = "btnTimerDelete"
        Me.btnTimerDelete.Size = New System.Drawing.Size(128, 23)
        Me.btnTimerDelete.TabIndex = 16
        Me.btnTimerDelete.Text = "削除"
        Me.btnTimerDelete.UseVisualStyleBackColor = True
        '
        'btnVersion
        '
        Me.btnVersion.Location = New System.Drawing.Point(624, 565)
        Me.btnVersion.Name = "btnVersion"
        Me.btnVersion.Size = New System.Drawing.Size(128, 23)
        Me.btnVersion.TabIndex = 17
        Me.btnVersion.Text = "バージョン情報"
        Me.btnVersion.UseVisualStyleBackColor = True
        '
        'cbAutoScroll
        '
        Me.cbAutoScroll.AutoSize = True
        Me.cbAutoScroll.Location = New System.Drawing.Point(624, 440)
        Me.cbAutoScroll.Name = "cbAutoScroll"
        Me.cbAutoScroll.Size = New System.Drawing.Size(96, 16)
        Me.cbAutoScroll.TabIndex = 11
        Me.cbAutoScroll.Text = "自動スクロール"
        Me.cbAutoScroll.UseVisualStyleBackColor = True
        '
        'AxDenkow41
        '
        Me.AxDenkow41.Location = New System.Drawing.Point(12, 380)
        Me.AxDenkow41.Name = "AxDenkow41"
        Me.AxDenkow41.Size = New System.Drawing.Size(600, 80)
        Me.AxDenkow41.TabIndex = 8
        '
        'timerClock
        '
        Me.timerClock.Enabled = True
        Me.timerClock.Interval = 1000
        '
        'frmTop
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(764, 600)
        Me.Controls.Add(Me.btnVersion)
        Me.Controls.Add(Me.btnTimerDelete)
        Me.Controls.Add(Me.btnTimerEdit)
        Me.Controls.Add(Me.btnTimerAdd)
        Me.Controls.Add(Me.btnStop)
        Me.Controls.Add(Me.btnStart)
        Me.Controls.Add(Me.btnLoad)
        Me.Controls.Add(Me.btnRssView)
        Me.Controls.Add(Me.btnUrlDelete)
        Me.Controls.Add(Me.btnUrlEdit)
        Me.Controls.Add(Me.btnUrlAdd)
        Me.Controls.Add(Me.cbAutoScroll)
        Me.Controls.Add(Me.AxDenkow41)
        Me.Controls.Add(Me.lvTimer)
        Me.Controls.Add(Me.lvRss)
        Me.Controls.Add(Me.lvUrl)
        Me.Name = "frmTop"
        Me.Text = "frmTop"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lvUrl As System.Windows.Forms.ListView
    Friend WithEvents chUrl As System.Windows.Forms.ColumnHeader
    Friend WithEvents chUrlTitle As System.Windows.Forms.ColumnHeader
    Friend WithEvents chUrlDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents chUrlTime As System.Windows.Forms.ColumnHeader
    Friend WithEvents chUrlResult As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvRss As System.Windows.Forms.ListView
    Friend WithEvents chRssMark As System.Windows.Forms.ColumnHeader
    Friend WithEvents chRssDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents chRssSite As System.Windows.Forms.ColumnHeader
    Friend WithEvents chRssTitle As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvTimer As System.Windows.Forms.ListView
    Friend WithEvents chTimerEnable As System.Windows.Forms.ColumnHeader
    Friend WithEvents chTimerDay As System.Windows.Forms.ColumnHeader
    Friend WithEvents chTimerTime As System.Windows.Forms.ColumnHeader
    Friend WithEvents chTimerAction As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnUrlAdd As System.Windows.Forms.Button
    Friend WithEvents btnUrlEdit As System.Windows.Forms.Button
    Friend WithEvents btnUrlDelete As System.Windows.Forms.Button
    Friend WithEvents btnRssView As System.Windows.Forms.Button
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents btnStop As System.Windows.Forms.Button
    Friend WithEvents btnTimerAdd As System.Windows.Forms.Button
    Friend WithEvents btnTimerEdit As System.Windows.Forms.Button
    Friend WithEvents btnTimerDelete As System.Windows.Forms.Button
    Friend WithEvents btnVersion As System.Windows.Forms.Button
    Friend WithEvents cbAutoScroll As System.Windows.Forms.CheckBox
    Friend WithEvents AxDenkow41 As AxDenkow4Lib.AxDenkow4
    Friend WithEvents timerClock As System.Windows.Forms.Timer
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRssView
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRssView))
        Me.btnClose = New System.Windows.Forms.Button
        Me.tabRssView = New System.Windows.Forms.TabControl
        Me.tbXmlTree = New System.Windows.Forms.TabPage
        Me.treeXml = New System.Windows.Forms.TreeView
        Me.Label1 = New System.Windows.Forms.Label
        Me.tbRssTree = New System.Windows.Forms.TabPage
        Me.treeRss = New System.Windows.Forms.TreeView
        Me.tbRssText = New System.Windows.Forms.TabPage
        Me.txtRss = New System.Windows.Forms.TextBox
        Me.tabRssView.SuspendLayout()
        Me.tbXmlTree.SuspendLayout()
        Me.tbRssTree.SuspendLayout()
        Me.tbRssText.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(249, 391)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(134, 26)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "閉じる"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'tabRssView
        '
        Me.tabRssView.Controls.Add(Me.tbXmlTree)
        Me.tabRssView.Controls.Add(Me.tbRssTree)
        Me.tabRssView.Controls.Add(Me.tbRssText)
        Me.tabRssView.Location = New System.Drawing.Point(12, 12)
        Me.tabRssView.Name = "tabRssView"
        Me.tabRssView.SelectedIndex = 0
        Me.tabRssView.Size = New System.Drawing.Size(601, 373)
        Me.tabRssView.TabIndex = 1
        '
        'tbXmlTree
        '
        Me.tbXmlTree.Controls.Add(Me.treeXml)
        Me.tbXmlTree.Controls.Add(Me.Label1)
        Me.tbXmlTree.Location = New System.Drawing.Point(4, 21)
        Me.tbXmlTree.Name = "tbXmlTree"
        Me.tbXmlTree.Padding = New System.Windows.Forms.Padding(3)
        Me.tbXmlTree.Size = New System.Drawing.Size(593, 348)
        Me.tbXmlTree.TabIndex = 0
        Me.tbXmlTree.Text = "XMLツリー"
        Me.tbXmlTree.UseVisualStyleBackColor = True
        '
        'treeXml
        '
        Me.treeXml.Location = New System.Drawing.Point(5, 19)
        Me.treeXml.Name = "treeXml"
        Me.treeXml.Size = New System.Drawing.Size(587, 328)
        Me.treeXml.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "読み込まれたXMLの構造"
        '
        'tbRssTree
        '
        Me.tbRssTree.Controls.Add(Me.treeRss)
        Me.tbRssTree.Location = New System.Drawing.Point(4, 21)
        Me.tbRssTree.Name = "tbRssTree"
        Me.tbRssTree.Padding = New System.Windows.Forms.Padding(3)
        Me.tbRssTree.Size = New System.Drawing.Size(593, 348)
        Me.tbRssTree.TabIndex = 1
        Me.tbRssTree.Text = "RSS解釈結果"
        Me.tbRssTree.UseVisualStyleBackColor = True
        '
        'treeRss
        '
        Me.treeRss.Dock = System.Windows.Forms.DockStyle.Fill
        Me.treeRss.Location = New System.Drawing.Point(3, 3)
        Me.treeRss.Name = "treeRss"
        Me.treeRss.Size = New System.Drawing.Size(587, 342)
        Me.treeRss.TabIndex = 0
        '
        'tbRssText
        '
        Me.tbRssText.Controls.Add(Me.txtRss)
        Me.tbRssText.Location = New System.Drawing.Point(4, 21)
        Me.tbRssText.Name = "tbRssText"
        Me.tbRssText.Size = New System.Drawing.Size(593, 348)
        Me.tbRssText.TabIndex = 2
        Me.tbRssText.Text = "RSSテキスト表現"
        Me.tbRssText.UseVisualStyleBackColor = True
        '
        'txtRss
        '
        Me.txtRss.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtRss.HideSelection = False
        Me.txtRss.Location = New System.Drawing.Point(0, 0)
        Me.txtRss.Multiline = True
        Me.txtRss.Name = "txtRss"
        Me.txtRss.ReadOnly = True
        Me.txtRss.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtRss.Size = New System.Drawing.Size(593, 348)
        Me.txtRss.TabIndex = 0
        '
        'frmRssView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(625, 420)
        Me.Controls.Add(Me.tabRssView)
        Me.Controls.Add(Me.btnClose)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmRssView"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "dlgRssView"
        Me.tabRssView.ResumeLayout(False)
        Me.tbXmlTree.ResumeLayout(False)
        Me.tbXmlTree.PerformLayout()
        Me.tbRssTree.ResumeLayout(False)
        Me.tbRssText.ResumeLayout(False)
        Me.tbRssText.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents tabRssView As System.Windows.Forms.TabControl
    Friend WithEvents tbXmlTree As System.Windows.Forms.TabPage
    Friend WithEvents tbRssTree As System.Windows.Forms.TabPage
    Friend WithEvents tbRssText As System.Windows.Forms.TabPage
    Friend WithEvents treeXml As System.Windows.Forms.TreeView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents treeRss As System.Windows.Forms.TreeView
    Friend WithEvents txtRss As System.Windows.Forms.TextBox
End Class

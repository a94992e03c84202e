<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VerForm
    Inherits DevExpress.XtraEditors.XtraForm

    'Form は dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VerForm))
        Me.CloseSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.VersionLabelControl = New DevExpress.XtraEditors.LabelControl()
        Me.IconLicenseLabelControl = New DevExpress.XtraEditors.LabelControl()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'CloseSimpleButton
        '
        Me.CloseSimpleButton.Appearance.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseSimpleButton.Appearance.Options.UseFont = True
        Me.CloseSimpleButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CloseSimpleButton.Location = New System.Drawing.Point(543, 104)
        Me.CloseSimpleButton.Name = "CloseSimpleButton"
        Me.CloseSimpleButton.Size = New System.Drawing.Size(75, 23)
        Me.CloseSimpleButton.TabIndex = 0
        Me.CloseSimpleButton.Text = "OK"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(12, 12)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(166, 18)
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = "IxvaTix"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelControl2.Location = New System.Drawing.Point(196, 12)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(54, 18)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "Version："
        '
        'VersionLabelControl
        '
        Me.VersionLabelControl.Appearance.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.VersionLabelControl.Location = New System.Drawing.Point(256, 12)
        Me.VersionLabelControl.Name = "VersionLabelControl"
        Me.VersionLabelControl.Size = New System.Drawing.Size(30, 18)
        Me.VersionLabelControl.TabIndex = 2
        Me.VersionLabelControl.Text = "X.x.x"
        '
        'IconLicenseLabelControl
        '
        Me.IconLicenseLabelControl.AllowHtmlString = True
        Me.IconLicenseLabelControl.Appearance.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.IconLicenseLabelControl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.IconLicenseLabelControl.Location = New System.Drawing.Point(33, 62)
        Me.IconLicenseLabelControl.Name = "IconLicenseLabelControl"
        Me.IconLicenseLabelControl.Size = New System.Drawing.Size(80, 17)
        Me.IconLicenseLabelControl.TabIndex = 2
        Me.IconLicenseLabelControl.Text = "Some icons by"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("メイリオ", 8.25!)
        Me.LinkLabel1.Location = New System.Drawing.Point(119, 62)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(122, 17)
        Me.LinkLabel1.TabIndex = 3
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Taro Yamada."
        '
        'LabelControl4
        '
        Me.LabelControl4.AllowHtmlString = True
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelControl4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelControl4.Location = New System.Drawing.Point(247, 62)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(96, 17)
        Me.LabelControl4.TabIndex = 2
        Me.LabelControl4.Text = "Licensed under a "
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Font = New System.Drawing.Font("メイリオ", 8.25!)
        Me.LinkLabel2.Location = New System.Drawing.Point(349, 62)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(241, 17)
        Me.LinkLabel2.TabIndex = 3
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Creative Commons Attribution 3.0 License."
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Font = New System.Drawing.Font("メイリオ", 8.25!)
        Me.LinkLabel3.Location = New System.Drawing.Point(320, 13)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(247, 17)
        Me.LinkLabel3.TabIndex = 4
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "© 2014-2015 Telroro. All rights reserved."
        '
        'VerForm
        '
        Me.AcceptButton = Me.CloseSimpleButton
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.CloseSimpleButton
        Me.ClientSize = New System.Drawing.Size(630, 139)
        Me.Controls.Add(Me.LinkLabel3)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.VersionLabelControl)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.IconLicenseLabelControl)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.CloseSimpleButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "VerForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "IxvaTix のバージョン情報"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CloseSimpleButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents VersionLabelControl As DevExpress.XtraEditors.LabelControl
    Friend WithEvents IconLicenseLabelControl As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
End Class

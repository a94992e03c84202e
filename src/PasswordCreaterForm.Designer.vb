<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PasswordCreaterForm
    Inherits DevExpress.XtraEditors.XtraForm

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PasswordCreaterForm))
        Me.CreateSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.CancelSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.WordCountSpinEdit = New DevExpress.XtraEditors.SpinEdit()
        Me.MarkTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.MarkCheckEdit = New DevExpress.XtraEditors.CheckEdit()
        Me.NumberCheckEdit = New DevExpress.XtraEditors.CheckEdit()
        Me.AlphbetLowerCheckEdit = New DevExpress.XtraEditors.CheckEdit()
        Me.AlphbetUpperCheckEdit = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.PasswordTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.OkSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.WordCountSpinEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MarkTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MarkCheckEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberCheckEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AlphbetLowerCheckEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AlphbetUpperCheckEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.PasswordTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CreateSimpleButton
        '
        Me.CreateSimpleButton.Appearance.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreateSimpleButton.Appearance.Options.UseFont = True
        Me.CreateSimpleButton.Location = New System.Drawing.Point(301, 125)
        Me.CreateSimpleButton.Name = "CreateSimpleButton"
        Me.CreateSimpleButton.Size = New System.Drawing.Size(95, 24)
        Me.CreateSimpleButton.TabIndex = 7
        Me.CreateSimpleButton.Text = "生成"
        '
        'CancelSimpleButton
        '
        Me.CancelSimpleButton.Appearance.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelSimpleButton.Appearance.Options.UseFont = True
        Me.CancelSimpleButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelSimpleButton.Location = New System.Drawing.Point(335, 305)
        Me.CancelSimpleButton.Name = "CancelSimpleButton"
        Me.CancelSimpleButton.Size = New System.Drawing.Size(95, 31)
        Me.CancelSimpleButton.TabIndex = 2
        Me.CancelSimpleButton.Text = "キャンセル"
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.WordCountSpinEdit)
        Me.GroupControl1.Controls.Add(Me.MarkTextEdit)
        Me.GroupControl1.Controls.Add(Me.MarkCheckEdit)
        Me.GroupControl1.Controls.Add(Me.CreateSimpleButton)
        Me.GroupControl1.Controls.Add(Me.NumberCheckEdit)
        Me.GroupControl1.Controls.Add(Me.AlphbetLowerCheckEdit)
        Me.GroupControl1.Controls.Add(Me.AlphbetUpperCheckEdit)
        Me.GroupControl1.Location = New System.Drawing.Point(12, 12)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(418, 167)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "パスワード構成"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(231, 45)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(86, 18)
        Me.LabelControl1.TabIndex = 5
        Me.LabelControl1.Text = "文字数(1～100)"
        '
        'WordCountSpinEdit
        '
        Me.WordCountSpinEdit.EditValue = New Decimal(New Integer() {8, 0, 0, 0})
        Me.WordCountSpinEdit.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.WordCountSpinEdit.Location = New System.Drawing.Point(323, 42)
        Me.WordCountSpinEdit.Name = "WordCountSpinEdit"
        Me.WordCountSpinEdit.Properties.Appearance.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WordCountSpinEdit.Properties.Appearance.Options.UseFont = True
        Me.WordCountSpinEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.WordCountSpinEdit.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.WordCountSpinEdit.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.WordCountSpinEdit.Properties.NullText = "1"
        Me.WordCountSpinEdit.Size = New System.Drawing.Size(73, 24)
        Me.WordCountSpinEdit.TabIndex = 6
        '
        'MarkTextEdit
        '
        Me.MarkTextEdit.EditValue = "#$-=@_"
        Me.MarkTextEdit.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.MarkTextEdit.Location = New System.Drawing.Point(74, 125)
        Me.MarkTextEdit.Name = "MarkTextEdit"
        Me.MarkTextEdit.Properties.Appearance.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MarkTextEdit.Properties.Appearance.Options.UseFont = True
        Me.MarkTextEdit.Properties.MaxLength = 30
        Me.MarkTextEdit.Size = New System.Drawing.Size(201, 24)
        Me.MarkTextEdit.TabIndex = 4
        '
        'MarkCheckEdit
        '
        Me.MarkCheckEdit.Location = New System.Drawing.Point(16, 127)
        Me.MarkCheckEdit.Name = "MarkCheckEdit"
        Me.MarkCheckEdit.Properties.Appearance.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MarkCheckEdit.Properties.Appearance.Options.UseFont = True
        Me.MarkCheckEdit.Properties.Caption = "記号"
        Me.MarkCheckEdit.Size = New System.Drawing.Size(52, 23)
        Me.MarkCheckEdit.TabIndex = 3
        '
        'NumberCheckEdit
        '
        Me.NumberCheckEdit.EditValue = True
        Me.NumberCheckEdit.Location = New System.Drawing.Point(16, 99)
        Me.NumberCheckEdit.Name = "NumberCheckEdit"
        Me.NumberCheckEdit.Properties.Appearance.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumberCheckEdit.Properties.Appearance.Options.UseFont = True
        Me.NumberCheckEdit.Properties.Caption = "数字"
        Me.NumberCheckEdit.Size = New System.Drawing.Size(118, 23)
        Me.NumberCheckEdit.TabIndex = 2
        '
        'AlphbetLowerCheckEdit
        '
        Me.AlphbetLowerCheckEdit.Location = New System.Drawing.Point(16, 71)
        Me.AlphbetLowerCheckEdit.Name = "AlphbetLowerCheckEdit"
        Me.AlphbetLowerCheckEdit.Properties.Appearance.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlphbetLowerCheckEdit.Properties.Appearance.Options.UseFont = True
        Me.AlphbetLowerCheckEdit.Properties.Caption = "英字（小文字）"
        Me.AlphbetLowerCheckEdit.Size = New System.Drawing.Size(118, 23)
        Me.AlphbetLowerCheckEdit.TabIndex = 1
        '
        'AlphbetUpperCheckEdit
        '
        Me.AlphbetUpperCheckEdit.EditValue = True
        Me.AlphbetUpperCheckEdit.Location = New System.Drawing.Point(16, 43)
        Me.AlphbetUpperCheckEdit.Name = "AlphbetUpperCheckEdit"
        Me.AlphbetUpperCheckEdit.Properties.Appearance.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlphbetUpperCheckEdit.Properties.Appearance.Options.UseFont = True
        Me.AlphbetUpperCheckEdit.Properties.Caption = "英字（大文字）"
        Me.AlphbetUpperCheckEdit.Size = New System.Drawing.Size(118, 23)
        Me.AlphbetUpperCheckEdit.TabIndex = 0
        '
        'GroupControl2
        '
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.Controls.Add(Me.PasswordTextEdit)
        Me.GroupControl2.Location = New System.Drawing.Point(12, 185)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(418, 114)
        Me.GroupControl2.TabIndex = 3
        Me.GroupControl2.Text = "パスワード"
        '
        'PasswordTextEdit
        '
        Me.PasswordTextEdit.EditValue = ""
        Me.PasswordTextEdit.Location = New System.Drawing.Point(18, 55)
        Me.PasswordTextEdit.Name = "PasswordTextEdit"
        Me.PasswordTextEdit.Properties.Appearance.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasswordTextEdit.Properties.Appearance.Options.UseFont = True
        Me.PasswordTextEdit.Properties.Appearance.Options.UseTextOptions = True
        Me.PasswordTextEdit.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.PasswordTextEdit.Properties.ReadOnly = True
        Me.PasswordTextEdit.Size = New System.Drawing.Size(378, 24)
        Me.PasswordTextEdit.TabIndex = 0
        Me.PasswordTextEdit.TabStop = False
        '
        'OkSimpleButton
        '
        Me.OkSimpleButton.Appearance.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OkSimpleButton.Appearance.Options.UseFont = True
        Me.OkSimpleButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.OkSimpleButton.Location = New System.Drawing.Point(234, 305)
        Me.OkSimpleButton.Name = "OkSimpleButton"
        Me.OkSimpleButton.Size = New System.Drawing.Size(95, 31)
        Me.OkSimpleButton.TabIndex = 1
        Me.OkSimpleButton.Text = "OK"
        '
        'PasswordCreaterForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.CancelSimpleButton
        Me.ClientSize = New System.Drawing.Size(442, 343)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.OkSimpleButton)
        Me.Controls.Add(Me.CancelSimpleButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PasswordCreaterForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "パスワード生成"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.WordCountSpinEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MarkTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MarkCheckEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberCheckEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AlphbetLowerCheckEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AlphbetUpperCheckEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.PasswordTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CreateSimpleButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CancelSimpleButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents MarkTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents MarkCheckEdit As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents NumberCheckEdit As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents AlphbetLowerCheckEdit As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents AlphbetUpperCheckEdit As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PasswordTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents OkSimpleButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents WordCountSpinEdit As DevExpress.XtraEditors.SpinEdit

End Class

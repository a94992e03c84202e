<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CategoryForm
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CategoryForm))
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.CategoryImageComboBoxEdit = New DevExpress.XtraEditors.ImageComboBoxEdit()
        Me.CategoryImageCollection = New DevExpress.Utils.ImageCollection(Me.components)
        Me.CategoryNameTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.OkSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.CancelSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.CategoryImageComboBoxEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoryImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoryNameTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(24, 20)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(48, 18)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "アイコン"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Location = New System.Drawing.Point(12, 51)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(60, 18)
        Me.LabelControl2.TabIndex = 0
        Me.LabelControl2.Text = "カテゴリ名"
        '
        'CategoryImageComboBoxEdit
        '
        Me.CategoryImageComboBoxEdit.Location = New System.Drawing.Point(78, 18)
        Me.CategoryImageComboBoxEdit.Name = "CategoryImageComboBoxEdit"
        Me.CategoryImageComboBoxEdit.Properties.Appearance.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryImageComboBoxEdit.Properties.Appearance.Options.UseFont = True
        Me.CategoryImageComboBoxEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CategoryImageComboBoxEdit.Properties.LargeImages = Me.CategoryImageCollection
        Me.CategoryImageComboBoxEdit.Properties.SmallImages = Me.CategoryImageCollection
        Me.CategoryImageComboBoxEdit.Size = New System.Drawing.Size(38, 24)
        Me.CategoryImageComboBoxEdit.TabIndex = 3
        '
        'CategoryImageCollection
        '
        Me.CategoryImageCollection.ImageStream = CType(resources.GetObject("CategoryImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'CategoryNameTextEdit
        '
        Me.CategoryNameTextEdit.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.CategoryNameTextEdit.Location = New System.Drawing.Point(78, 48)
        Me.CategoryNameTextEdit.Name = "CategoryNameTextEdit"
        Me.CategoryNameTextEdit.Properties.Appearance.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryNameTextEdit.Properties.Appearance.Options.UseFont = True
        Me.CategoryNameTextEdit.Properties.MaxLength = 300
        Me.CategoryNameTextEdit.Size = New System.Drawing.Size(303, 24)
        Me.CategoryNameTextEdit.TabIndex = 0
        '
        'OkSimpleButton
        '
        Me.OkSimpleButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OkSimpleButton.Appearance.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OkSimpleButton.Appearance.Options.UseFont = True
        Me.OkSimpleButton.Location = New System.Drawing.Point(181, 85)
        Me.OkSimpleButton.Name = "OkSimpleButton"
        Me.OkSimpleButton.Size = New System.Drawing.Size(97, 32)
        Me.OkSimpleButton.TabIndex = 1
        Me.OkSimpleButton.Text = "OK"
        '
        'CancelSimpleButton
        '
        Me.CancelSimpleButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelSimpleButton.Appearance.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelSimpleButton.Appearance.Options.UseFont = True
        Me.CancelSimpleButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelSimpleButton.Location = New System.Drawing.Point(284, 85)
        Me.CancelSimpleButton.Name = "CancelSimpleButton"
        Me.CancelSimpleButton.Size = New System.Drawing.Size(97, 32)
        Me.CancelSimpleButton.TabIndex = 2
        Me.CancelSimpleButton.Text = "キャンセル"
        '
        'CategoryForm
        '
        Me.AcceptButton = Me.OkSimpleButton
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.CancelSimpleButton
        Me.ClientSize = New System.Drawing.Size(393, 129)
        Me.Controls.Add(Me.OkSimpleButton)
        Me.Controls.Add(Me.CancelSimpleButton)
        Me.Controls.Add(Me.CategoryNameTextEdit)
        Me.Controls.Add(Me.CategoryImageComboBoxEdit)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CategoryForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "カテゴリの設定"
        CType(Me.CategoryImageComboBoxEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategoryImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategoryNameTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CategoryImageComboBoxEdit As DevExpress.XtraEditors.ImageComboBoxEdit
    Friend WithEvents CategoryNameTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents OkSimpleButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CancelSimpleButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CategoryImageCollection As DevExpress.Utils.ImageCollection
End Class

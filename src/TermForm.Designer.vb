<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TermForm
    Inherits DevExpress.XtraEditors.XtraForm

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TermForm))
        Me.ItemListImageListBoxControl = New DevExpress.XtraEditors.ImageListBoxControl()
        Me.ItemImageCollection = New DevExpress.Utils.ImageCollection(Me.components)
        Me.OkSimpleButton = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.ItemListImageListBoxControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ItemImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ItemListImageListBoxControl
        '
        Me.ItemListImageListBoxControl.Appearance.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ItemListImageListBoxControl.Appearance.Options.UseFont = True
        Me.ItemListImageListBoxControl.ImageList = Me.ItemImageCollection
        Me.ItemListImageListBoxControl.Location = New System.Drawing.Point(11, 36)
        Me.ItemListImageListBoxControl.Name = "ItemListImageListBoxControl"
        Me.ItemListImageListBoxControl.Size = New System.Drawing.Size(459, 222)
        Me.ItemListImageListBoxControl.TabIndex = 1
        '
        'ItemImageCollection
        '
        Me.ItemImageCollection.ImageStream = CType(resources.GetObject("ItemImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'OkSimpleButton
        '
        Me.OkSimpleButton.Appearance.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OkSimpleButton.Appearance.Options.UseFont = True
        Me.OkSimpleButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.OkSimpleButton.Location = New System.Drawing.Point(193, 264)
        Me.OkSimpleButton.Name = "OkSimpleButton"
        Me.OkSimpleButton.Size = New System.Drawing.Size(95, 31)
        Me.OkSimpleButton.TabIndex = 3
        Me.OkSimpleButton.Text = "OK"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(12, 12)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(276, 18)
        Me.LabelControl1.TabIndex = 5
        Me.LabelControl1.Text = "まもなく期限が到来する又は期限を過ぎたアイテム"
        '
        'TermForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.OkSimpleButton
        Me.ClientSize = New System.Drawing.Size(480, 307)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.OkSimpleButton)
        Me.Controls.Add(Me.ItemListImageListBoxControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TermForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "期限のお知らせ"
        CType(Me.ItemListImageListBoxControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ItemImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ItemListImageListBoxControl As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents OkSimpleButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ItemImageCollection As DevExpress.Utils.ImageCollection
End Class

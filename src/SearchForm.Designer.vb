<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SearchForm
    Inherits DevExpress.XtraEditors.XtraForm

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SearchForm))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.SearchGroupControl = New DevExpress.XtraEditors.GroupControl()
        Me.SearchButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.SearchItemListImageListBoxControl = New DevExpress.XtraEditors.ImageListBoxControl()
        Me.ItemImageCollection = New DevExpress.Utils.ImageCollection(Me.components)
        CType(Me.SearchGroupControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SearchGroupControl.SuspendLayout()
        CType(Me.SearchButtonEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.SearchItemListImageListBoxControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ItemImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SearchGroupControl
        '
        Me.SearchGroupControl.AppearanceCaption.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchGroupControl.AppearanceCaption.Options.UseFont = True
        Me.SearchGroupControl.Controls.Add(Me.SearchButtonEdit)
        Me.SearchGroupControl.Dock = System.Windows.Forms.DockStyle.Top
        Me.SearchGroupControl.Location = New System.Drawing.Point(0, 0)
        Me.SearchGroupControl.Name = "SearchGroupControl"
        Me.SearchGroupControl.Size = New System.Drawing.Size(589, 52)
        Me.SearchGroupControl.TabIndex = 1
        Me.SearchGroupControl.Text = "検索"
        '
        'SearchButtonEdit
        '
        Me.SearchButtonEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SearchButtonEdit.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.SearchButtonEdit.Location = New System.Drawing.Point(2, 26)
        Me.SearchButtonEdit.Name = "SearchButtonEdit"
        Me.SearchButtonEdit.Properties.Appearance.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchButtonEdit.Properties.Appearance.Options.UseFont = True
        Me.SearchButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("SearchButtonEdit.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.SearchButtonEdit.Properties.MaxLength = 300
        Me.SearchButtonEdit.Size = New System.Drawing.Size(585, 24)
        Me.SearchButtonEdit.TabIndex = 0
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.SearchItemListImageListBoxControl)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 52)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(589, 325)
        Me.GroupControl1.TabIndex = 2
        Me.GroupControl1.Text = "検索結果"
        '
        'SearchItemListImageListBoxControl
        '
        Me.SearchItemListImageListBoxControl.Appearance.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SearchItemListImageListBoxControl.Appearance.Options.UseFont = True
        Me.SearchItemListImageListBoxControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SearchItemListImageListBoxControl.ImageList = Me.ItemImageCollection
        Me.SearchItemListImageListBoxControl.Location = New System.Drawing.Point(2, 26)
        Me.SearchItemListImageListBoxControl.Name = "SearchItemListImageListBoxControl"
        Me.SearchItemListImageListBoxControl.Size = New System.Drawing.Size(585, 297)
        Me.SearchItemListImageListBoxControl.TabIndex = 0
        '
        'ItemImageCollection
        '
        Me.ItemImageCollection.ImageStream = CType(resources.GetObject("ItemImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'SearchForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(589, 377)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.SearchGroupControl)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "SearchForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "検索"
        CType(Me.SearchGroupControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SearchGroupControl.ResumeLayout(False)
        CType(Me.SearchButtonEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.SearchItemListImageListBoxControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ItemImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SearchGroupControl As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SearchButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SearchItemListImageListBoxControl As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents ItemImageCollection As DevExpress.Utils.ImageCollection
End Class

Namespace CsWinFormsBlackApp

    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class MainForm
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
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
            Me.MainFormMenuStrip = New System.Windows.Forms.MenuStrip()
            Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
            Me.PasswordChangeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
            Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
            Me.ToolToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
            Me.TermToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
            Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
            Me.VersionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
            Me.SearchGroupControl = New DevExpress.XtraEditors.GroupControl()
            Me.SearchButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
            Me.ListSplitContainer = New System.Windows.Forms.SplitContainer()
            Me.CategoryGroupControl = New DevExpress.XtraEditors.GroupControl()
            Me.CategoryImageListBoxControl = New DevExpress.XtraEditors.ImageListBoxControl()
            Me.CategoryButtonPanel = New System.Windows.Forms.Panel()
            Me.CategoryAddSimpleButton = New DevExpress.XtraEditors.SimpleButton()
            Me.CategoryEditSimpleButton = New DevExpress.XtraEditors.SimpleButton()
            Me.CategoryDeleteSimpleButton = New DevExpress.XtraEditors.SimpleButton()
            Me.DetailSplitContainer = New System.Windows.Forms.SplitContainer()
            Me.ItemGroupControl = New DevExpress.XtraEditors.GroupControl()
            Me.ItemImageListBoxControl = New DevExpress.XtraEditors.ImageListBoxControl()
            Me.ItemButtonPanel = New System.Windows.Forms.Panel()
            Me.ItemNewSimpleButton = New DevExpress.XtraEditors.SimpleButton()
            Me.ItemDeleteSimpleButton = New DevExpress.XtraEditors.SimpleButton()
            Me.DetailGroupControl = New DevExpress.XtraEditors.GroupControl()
            Me.DetailPanel = New System.Windows.Forms.Panel()
            Me.IconLabelControl = New DevExpress.XtraEditors.LabelControl()
            Me.IconImageComboBoxEdit = New DevExpress.XtraEditors.ImageComboBoxEdit()
            Me.TitleLabelControl = New DevExpress.XtraEditors.LabelControl()
            Me.TitleTextEdit = New DevExpress.XtraEditors.TextEdit()
            Me.KeyIdLabelControl = New DevExpress.XtraEditors.LabelControl()
            Me.KeyIdTextEdit = New DevExpress.XtraEditors.TextEdit()
            Me.KeyPasswordLabelControl = New DevExpress.XtraEditors.LabelControl()
            Me.KeyPasswordTextEdit = New DevExpress.XtraEditors.TextEdit()
            Me.PasswordCreateSimpleButton = New DevExpress.XtraEditors.SimpleButton()
            Me.Item1LabelTextEdit = New DevExpress.XtraEditors.TextEdit()
            Me.Item1TextEdit = New DevExpress.XtraEditors.TextEdit()
            Me.Item2LabelTextEdit = New DevExpress.XtraEditors.TextEdit()
            Me.Item2TextEdit = New DevExpress.XtraEditors.TextEdit()
            Me.Item3LabelTextEdit = New DevExpress.XtraEditors.TextEdit()
            Me.Item3TextEdit = New DevExpress.XtraEditors.TextEdit()
            Me.Item4LabelTextEdit = New DevExpress.XtraEditors.TextEdit()
            Me.Item4TextEdit = New DevExpress.XtraEditors.TextEdit()
            Me.Item5LabelTextEdit = New DevExpress.XtraEditors.TextEdit()
            Me.Item5TextEdit = New DevExpress.XtraEditors.TextEdit()
            Me.MailLabelControl = New DevExpress.XtraEditors.LabelControl()
            Me.MailTextEdit = New DevExpress.XtraEditors.TextEdit()
            Me.PathLabelControl = New DevExpress.XtraEditors.LabelControl()
            Me.PathTextEdit = New DevExpress.XtraEditors.TextEdit()
            Me.TermDateLabelControl = New DevExpress.XtraEditors.LabelControl()
            Me.TermDateTimePicker = New System.Windows.Forms.DateTimePicker()
            Me.ImageLabelControl = New DevExpress.XtraEditors.LabelControl()
            Me.ItemPictureBox = New System.Windows.Forms.PictureBox()
            Me.ImageSetSimpleButton = New DevExpress.XtraEditors.SimpleButton()
            Me.ImageDeleteSimpleButton = New DevExpress.XtraEditors.SimpleButton()
            Me.SaveSimpleButton = New DevExpress.XtraEditors.SimpleButton()
            Me.MainImageCollection = New DevExpress.Utils.ImageCollection(Me.components)
            Me.MainNotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
            Me.NotifyContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
            Me.ShowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
            Me.NotifyExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
            Me.ImageOpenFileDialog = New System.Windows.Forms.OpenFileDialog()
            CType(Me.SearchGroupControl, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.SearchButtonEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.CategoryGroupControl, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.CategoryImageListBoxControl, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.ItemGroupControl, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.ItemImageListBoxControl, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.DetailGroupControl, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.IconImageComboBoxEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.TitleTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.KeyIdTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.KeyPasswordTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Item1LabelTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Item1TextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Item2LabelTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Item2TextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Item3LabelTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Item3TextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Item4LabelTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Item4TextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Item5LabelTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Item5TextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.MailTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.PathTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.MainImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.MainFormMenuStrip.SuspendLayout()
            Me.SearchGroupControl.SuspendLayout()
            Me.ListSplitContainer.Panel1.SuspendLayout()
            Me.ListSplitContainer.Panel2.SuspendLayout()
            Me.ListSplitContainer.SuspendLayout()
            Me.CategoryGroupControl.SuspendLayout()
            Me.CategoryButtonPanel.SuspendLayout()
            Me.DetailSplitContainer.Panel1.SuspendLayout()
            Me.DetailSplitContainer.Panel2.SuspendLayout()
            Me.DetailSplitContainer.SuspendLayout()
            Me.ItemGroupControl.SuspendLayout()
            Me.ItemButtonPanel.SuspendLayout()
            Me.DetailGroupControl.SuspendLayout()
            Me.DetailPanel.SuspendLayout()
            Me.NotifyContextMenuStrip.SuspendLayout()
            Me.SuspendLayout()
            '
            'MainFormMenuStrip
            '
            Me.MainFormMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ToolToolStripMenuItem, Me.HelpToolStripMenuItem})
            Me.MainFormMenuStrip.Location = New System.Drawing.Point(0, 0)
            Me.MainFormMenuStrip.Name = "MainFormMenuStrip"
            Me.MainFormMenuStrip.Size = New System.Drawing.Size(1000, 24)
            Me.MainFormMenuStrip.TabIndex = 0
            '
            'FileToolStripMenuItem
            '
            Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PasswordChangeToolStripMenuItem, Me.ExitToolStripMenuItem})
            Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
            Me.FileToolStripMenuItem.Text = "ファイル(&F)"
            '
            'PasswordChangeToolStripMenuItem
            '
            Me.PasswordChangeToolStripMenuItem.Name = "PasswordChangeToolStripMenuItem"
            Me.PasswordChangeToolStripMenuItem.Text = "パスワードの変更(&P)..."
            '
            'ExitToolStripMenuItem
            '
            Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
            Me.ExitToolStripMenuItem.Text = "終了(&X)"
            '
            'ToolToolStripMenuItem
            '
            Me.ToolToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TermToolStripMenuItem})
            Me.ToolToolStripMenuItem.Name = "ToolToolStripMenuItem"
            Me.ToolToolStripMenuItem.Text = "ツール(&T)"
            '
            'TermToolStripMenuItem
            '
            Me.TermToolStripMenuItem.Name = "TermToolStripMenuItem"
            Me.TermToolStripMenuItem.Text = "期限のお知らせ(&T)..."
            '
            'HelpToolStripMenuItem
            '
            Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VersionToolStripMenuItem})
            Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
            Me.HelpToolStripMenuItem.Text = "ヘルプ(&H)"
            '
            'VersionToolStripMenuItem
            '
            Me.VersionToolStripMenuItem.Name = "VersionToolStripMenuItem"
            Me.VersionToolStripMenuItem.Text = "バージョン情報(&A)..."
            '
            'SearchGroupControl
            '
            Me.SearchGroupControl.Controls.Add(Me.SearchButtonEdit)
            Me.SearchGroupControl.Dock = System.Windows.Forms.DockStyle.Top
            Me.SearchGroupControl.Location = New System.Drawing.Point(0, 24)
            Me.SearchGroupControl.Name = "SearchGroupControl"
            Me.SearchGroupControl.Size = New System.Drawing.Size(1000, 52)
            Me.SearchGroupControl.TabIndex = 1
            Me.SearchGroupControl.Text = "検索"
            '
            'SearchButtonEdit
            '
            Me.SearchButtonEdit.Dock = System.Windows.Forms.DockStyle.Fill
            Me.SearchButtonEdit.ImeMode = System.Windows.Forms.ImeMode.[On]
            Me.SearchButtonEdit.Name = "SearchButtonEdit"
            Me.SearchButtonEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph)})
            Me.SearchButtonEdit.Properties.MaxLength = 300
            Me.SearchButtonEdit.Size = New System.Drawing.Size(996, 24)
            Me.SearchButtonEdit.TabIndex = 0
            '
            'ListSplitContainer
            '
            Me.ListSplitContainer.Panel1.Controls.Add(Me.CategoryGroupControl)
            Me.ListSplitContainer.Panel2.Controls.Add(Me.DetailSplitContainer)
            Me.ListSplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
            Me.ListSplitContainer.Location = New System.Drawing.Point(0, 76)
            Me.ListSplitContainer.Name = "ListSplitContainer"
            Me.ListSplitContainer.Size = New System.Drawing.Size(1000, 574)
            Me.ListSplitContainer.SplitterDistance = 220
            Me.ListSplitContainer.TabIndex = 2
            '
            'CategoryGroupControl
            '
            Me.CategoryGroupControl.Controls.Add(Me.CategoryButtonPanel)
            Me.CategoryGroupControl.Controls.Add(Me.CategoryImageListBoxControl)
            Me.CategoryGroupControl.Dock = System.Windows.Forms.DockStyle.Fill
            Me.CategoryGroupControl.Name = "CategoryGroupControl"
            Me.CategoryGroupControl.Size = New System.Drawing.Size(220, 574)
            Me.CategoryGroupControl.TabIndex = 0
            Me.CategoryGroupControl.Text = "カテゴリ"
            '
            'CategoryImageListBoxControl
            '
            Me.CategoryImageListBoxControl.Dock = System.Windows.Forms.DockStyle.Fill
            Me.CategoryImageListBoxControl.ImageList = Me.MainImageCollection
            Me.CategoryImageListBoxControl.Name = "CategoryImageListBoxControl"
            Me.CategoryImageListBoxControl.Size = New System.Drawing.Size(216, 508)
            Me.CategoryImageListBoxControl.TabIndex = 0
            '
            'CategoryButtonPanel
            '
            Me.CategoryButtonPanel.Controls.Add(Me.CategoryDeleteSimpleButton)
            Me.CategoryButtonPanel.Controls.Add(Me.CategoryEditSimpleButton)
            Me.CategoryButtonPanel.Controls.Add(Me.CategoryAddSimpleButton)
            Me.CategoryButtonPanel.Dock = System.Windows.Forms.DockStyle.Bottom
            Me.CategoryButtonPanel.Name = "CategoryButtonPanel"
            Me.CategoryButtonPanel.Size = New System.Drawing.Size(216, 40)
            Me.CategoryButtonPanel.TabIndex = 1
            '
            'CategoryAddSimpleButton
            '
            Me.CategoryAddSimpleButton.Location = New System.Drawing.Point(5, 5)
            Me.CategoryAddSimpleButton.Name = "CategoryAddSimpleButton"
            Me.CategoryAddSimpleButton.Size = New System.Drawing.Size(65, 30)
            Me.CategoryAddSimpleButton.TabIndex = 0
            Me.CategoryAddSimpleButton.Text = "追加"
            '
            'CategoryEditSimpleButton
            '
            Me.CategoryEditSimpleButton.Location = New System.Drawing.Point(75, 5)
            Me.CategoryEditSimpleButton.Name = "CategoryEditSimpleButton"
            Me.CategoryEditSimpleButton.Size = New System.Drawing.Size(65, 30)
            Me.CategoryEditSimpleButton.TabIndex = 1
            Me.CategoryEditSimpleButton.Text = "編集"
            '
            'CategoryDeleteSimpleButton
            '
            Me.CategoryDeleteSimpleButton.Location = New System.Drawing.Point(145, 5)
            Me.CategoryDeleteSimpleButton.Name = "CategoryDeleteSimpleButton"
            Me.CategoryDeleteSimpleButton.Size = New System.Drawing.Size(65, 30)
            Me.CategoryDeleteSimpleButton.TabIndex = 2
            Me.CategoryDeleteSimpleButton.Text = "削除"
            '
            'DetailSplitContainer
            '
            Me.DetailSplitContainer.Panel1.Controls.Add(Me.ItemGroupControl)
            Me.DetailSplitContainer.Panel2.Controls.Add(Me.DetailGroupControl)
            Me.DetailSplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
            Me.DetailSplitContainer.Name = "DetailSplitContainer"
            Me.DetailSplitContainer.Size = New System.Drawing.Size(776, 574)
            Me.DetailSplitContainer.SplitterDistance = 250
            Me.DetailSplitContainer.TabIndex = 0
            '
            'ItemGroupControl
            '
            Me.ItemGroupControl.Controls.Add(Me.ItemButtonPanel)
            Me.ItemGroupControl.Controls.Add(Me.ItemImageListBoxControl)
            Me.ItemGroupControl.Dock = System.Windows.Forms.DockStyle.Fill
            Me.ItemGroupControl.Name = "ItemGroupControl"
            Me.ItemGroupControl.Size = New System.Drawing.Size(250, 574)
            Me.ItemGroupControl.TabIndex = 0
            Me.ItemGroupControl.Text = "アイテム"
            '
            'ItemImageListBoxControl
            '
            Me.ItemImageListBoxControl.Dock = System.Windows.Forms.DockStyle.Fill
            Me.ItemImageListBoxControl.ImageList = Me.MainImageCollection
            Me.ItemImageListBoxControl.Name = "ItemImageListBoxControl"
            Me.ItemImageListBoxControl.Size = New System.Drawing.Size(246, 508)
            Me.ItemImageListBoxControl.TabIndex = 0
            '
            'ItemButtonPanel
            '
            Me.ItemButtonPanel.Controls.Add(Me.ItemDeleteSimpleButton)
            Me.ItemButtonPanel.Controls.Add(Me.ItemNewSimpleButton)
            Me.ItemButtonPanel.Dock = System.Windows.Forms.DockStyle.Bottom
            Me.ItemButtonPanel.Name = "ItemButtonPanel"
            Me.ItemButtonPanel.Size = New System.Drawing.Size(246, 40)
            Me.ItemButtonPanel.TabIndex = 1
            '
            'ItemNewSimpleButton
            '
            Me.ItemNewSimpleButton.Location = New System.Drawing.Point(5, 5)
            Me.ItemNewSimpleButton.Name = "ItemNewSimpleButton"
            Me.ItemNewSimpleButton.Size = New System.Drawing.Size(65, 30)
            Me.ItemNewSimpleButton.TabIndex = 0
            Me.ItemNewSimpleButton.Text = "新規"
            '
            'ItemDeleteSimpleButton
            '
            Me.ItemDeleteSimpleButton.Location = New System.Drawing.Point(75, 5)
            Me.ItemDeleteSimpleButton.Name = "ItemDeleteSimpleButton"
            Me.ItemDeleteSimpleButton.Size = New System.Drawing.Size(65, 30)
            Me.ItemDeleteSimpleButton.TabIndex = 1
            Me.ItemDeleteSimpleButton.Text = "削除"
            '
            'DetailGroupControl
            '
            Me.DetailGroupControl.Controls.Add(Me.DetailPanel)
            Me.DetailGroupControl.Dock = System.Windows.Forms.DockStyle.Fill
            Me.DetailGroupControl.Name = "DetailGroupControl"
            Me.DetailGroupControl.Size = New System.Drawing.Size(522, 574)
            Me.DetailGroupControl.TabIndex = 0
            Me.DetailGroupControl.Text = "詳細"
            '
            'DetailPanel
            '
            Me.DetailPanel.Controls.Add(Me.SaveSimpleButton)
            Me.DetailPanel.Controls.Add(Me.ImageDeleteSimpleButton)
            Me.DetailPanel.Controls.Add(Me.ImageSetSimpleButton)
            Me.DetailPanel.Controls.Add(Me.ItemPictureBox)
            Me.DetailPanel.Controls.Add(Me.ImageLabelControl)
            Me.DetailPanel.Controls.Add(Me.TermDateTimePicker)
            Me.DetailPanel.Controls.Add(Me.TermDateLabelControl)
            Me.DetailPanel.Controls.Add(Me.PathTextEdit)
            Me.DetailPanel.Controls.Add(Me.PathLabelControl)
            Me.DetailPanel.Controls.Add(Me.MailTextEdit)
            Me.DetailPanel.Controls.Add(Me.MailLabelControl)
            Me.DetailPanel.Controls.Add(Me.Item5TextEdit)
            Me.DetailPanel.Controls.Add(Me.Item5LabelTextEdit)
            Me.DetailPanel.Controls.Add(Me.Item4TextEdit)
            Me.DetailPanel.Controls.Add(Me.Item4LabelTextEdit)
            Me.DetailPanel.Controls.Add(Me.Item3TextEdit)
            Me.DetailPanel.Controls.Add(Me.Item3LabelTextEdit)
            Me.DetailPanel.Controls.Add(Me.Item2TextEdit)
            Me.DetailPanel.Controls.Add(Me.Item2LabelTextEdit)
            Me.DetailPanel.Controls.Add(Me.Item1TextEdit)
            Me.DetailPanel.Controls.Add(Me.Item1LabelTextEdit)
            Me.DetailPanel.Controls.Add(Me.PasswordCreateSimpleButton)
            Me.DetailPanel.Controls.Add(Me.KeyPasswordTextEdit)
            Me.DetailPanel.Controls.Add(Me.KeyPasswordLabelControl)
            Me.DetailPanel.Controls.Add(Me.KeyIdTextEdit)
            Me.DetailPanel.Controls.Add(Me.KeyIdLabelControl)
            Me.DetailPanel.Controls.Add(Me.TitleTextEdit)
            Me.DetailPanel.Controls.Add(Me.TitleLabelControl)
            Me.DetailPanel.Controls.Add(Me.IconImageComboBoxEdit)
            Me.DetailPanel.Controls.Add(Me.IconLabelControl)
            Me.DetailPanel.AutoScroll = True
            Me.DetailPanel.Dock = System.Windows.Forms.DockStyle.Fill
            Me.DetailPanel.Name = "DetailPanel"
            Me.DetailPanel.Size = New System.Drawing.Size(518, 548)
            Me.DetailPanel.TabIndex = 0
            '
            'IconLabelControl
            '
            Me.IconLabelControl.Location = New System.Drawing.Point(10, 13)
            Me.IconLabelControl.Name = "IconLabelControl"
            Me.IconLabelControl.Text = "アイコン"
            '
            'IconImageComboBoxEdit
            '
            Me.IconImageComboBoxEdit.Location = New System.Drawing.Point(100, 10)
            Me.IconImageComboBoxEdit.Name = "IconImageComboBoxEdit"
            Me.IconImageComboBoxEdit.Properties.LargeImages = Me.MainImageCollection
            Me.IconImageComboBoxEdit.Properties.SmallImages = Me.MainImageCollection
            Me.IconImageComboBoxEdit.Size = New System.Drawing.Size(60, 24)
            Me.IconImageComboBoxEdit.TabIndex = 0
            '
            'TitleLabelControl
            '
            Me.TitleLabelControl.Location = New System.Drawing.Point(10, 43)
            Me.TitleLabelControl.Name = "TitleLabelControl"
            Me.TitleLabelControl.Text = "タイトル"
            '
            'TitleTextEdit
            '
            Me.TitleTextEdit.ImeMode = System.Windows.Forms.ImeMode.[On]
            Me.TitleTextEdit.Location = New System.Drawing.Point(100, 40)
            Me.TitleTextEdit.Name = "TitleTextEdit"
            Me.TitleTextEdit.Properties.MaxLength = 300
            Me.TitleTextEdit.Size = New System.Drawing.Size(380, 24)
            Me.TitleTextEdit.TabIndex = 1
            '
            'KeyIdLabelControl
            '
            Me.KeyIdLabelControl.Location = New System.Drawing.Point(10, 73)
            Me.KeyIdLabelControl.Name = "KeyIdLabelControl"
            Me.KeyIdLabelControl.Text = "ID"
            '
            'KeyIdTextEdit
            '
            Me.KeyIdTextEdit.ImeMode = System.Windows.Forms.ImeMode.Off
            Me.KeyIdTextEdit.Location = New System.Drawing.Point(100, 70)
            Me.KeyIdTextEdit.Name = "KeyIdTextEdit"
            Me.KeyIdTextEdit.Properties.MaxLength = 300
            Me.KeyIdTextEdit.Size = New System.Drawing.Size(380, 24)
            Me.KeyIdTextEdit.TabIndex = 2
            '
            'KeyPasswordLabelControl
            '
            Me.KeyPasswordLabelControl.Location = New System.Drawing.Point(10, 103)
            Me.KeyPasswordLabelControl.Name = "KeyPasswordLabelControl"
            Me.KeyPasswordLabelControl.Text = "パスワード"
            '
            'KeyPasswordTextEdit
            '
            Me.KeyPasswordTextEdit.ImeMode = System.Windows.Forms.ImeMode.Off
            Me.KeyPasswordTextEdit.Location = New System.Drawing.Point(100, 100)
            Me.KeyPasswordTextEdit.Name = "KeyPasswordTextEdit"
            Me.KeyPasswordTextEdit.Properties.MaxLength = 300
            Me.KeyPasswordTextEdit.Size = New System.Drawing.Size(290, 24)
            Me.KeyPasswordTextEdit.TabIndex = 3
            '
            'PasswordCreateSimpleButton
            '
            Me.PasswordCreateSimpleButton.Location = New System.Drawing.Point(395, 99)
            Me.PasswordCreateSimpleButton.Name = "PasswordCreateSimpleButton"
            Me.PasswordCreateSimpleButton.Size = New System.Drawing.Size(85, 26)
            Me.PasswordCreateSimpleButton.TabIndex = 4
            Me.PasswordCreateSimpleButton.Text = "生成"
            '
            'Item1LabelTextEdit
            '
            Me.Item1LabelTextEdit.Location = New System.Drawing.Point(10, 130)
            Me.Item1LabelTextEdit.Name = "Item1LabelTextEdit"
            Me.Item1LabelTextEdit.Properties.MaxLength = 300
            Me.Item1LabelTextEdit.Size = New System.Drawing.Size(85, 24)
            Me.Item1LabelTextEdit.TabIndex = 5
            '
            'Item1TextEdit
            '
            Me.Item1TextEdit.Location = New System.Drawing.Point(100, 130)
            Me.Item1TextEdit.Name = "Item1TextEdit"
            Me.Item1TextEdit.Properties.MaxLength = 300
            Me.Item1TextEdit.Size = New System.Drawing.Size(380, 24)
            Me.Item1TextEdit.TabIndex = 6
            '
            'Item2LabelTextEdit
            '
            Me.Item2LabelTextEdit.Location = New System.Drawing.Point(10, 160)
            Me.Item2LabelTextEdit.Name = "Item2LabelTextEdit"
            Me.Item2LabelTextEdit.Properties.MaxLength = 300
            Me.Item2LabelTextEdit.Size = New System.Drawing.Size(85, 24)
            Me.Item2LabelTextEdit.TabIndex = 7
            '
            'Item2TextEdit
            '
            Me.Item2TextEdit.Location = New System.Drawing.Point(100, 160)
            Me.Item2TextEdit.Name = "Item2TextEdit"
            Me.Item2TextEdit.Properties.MaxLength = 300
            Me.Item2TextEdit.Size = New System.Drawing.Size(380, 24)
            Me.Item2TextEdit.TabIndex = 8
            '
            'Item3LabelTextEdit
            '
            Me.Item3LabelTextEdit.Location = New System.Drawing.Point(10, 190)
            Me.Item3LabelTextEdit.Name = "Item3LabelTextEdit"
            Me.Item3LabelTextEdit.Properties.MaxLength = 300
            Me.Item3LabelTextEdit.Size = New System.Drawing.Size(85, 24)
            Me.Item3LabelTextEdit.TabIndex = 9
            '
            'Item3TextEdit
            '
            Me.Item3TextEdit.Location = New System.Drawing.Point(100, 190)
            Me.Item3TextEdit.Name = "Item3TextEdit"
            Me.Item3TextEdit.Properties.MaxLength = 300
            Me.Item3TextEdit.Size = New System.Drawing.Size(380, 24)
            Me.Item3TextEdit.TabIndex = 10
            '
            'Item4LabelTextEdit
            '
            Me.Item4LabelTextEdit.Location = New System.Drawing.Point(10, 220)
            Me.Item4LabelTextEdit.Name = "Item4LabelTextEdit"
            Me.Item4LabelTextEdit.Properties.MaxLength = 300
            Me.Item4LabelTextEdit.Size = New System.Drawing.Size(85, 24)
            Me.Item4LabelTextEdit.TabIndex = 11
            '
            'Item4TextEdit
            '
            Me.Item4TextEdit.Location = New System.Drawing.Point(100, 220)
            Me.Item4TextEdit.Name = "Item4TextEdit"
            Me.Item4TextEdit.Properties.MaxLength = 300
            Me.Item4TextEdit.Size = New System.Drawing.Size(380, 24)
            Me.Item4TextEdit.TabIndex = 12
            '
            'Item5LabelTextEdit
            '
            Me.Item5LabelTextEdit.Location = New System.Drawing.Point(10, 250)
            Me.Item5LabelTextEdit.Name = "Item5LabelTextEdit"
            Me.Item5LabelTextEdit.Properties.MaxLength = 300
            Me.Item5LabelTextEdit.Size = New System.Drawing.Size(85, 24)
            Me.Item5LabelTextEdit.TabIndex = 13
            '
            'Item5TextEdit
            '
            Me.Item5TextEdit.Location = New System.Drawing.Point(100, 250)
            Me.Item5TextEdit.Name = "Item5TextEdit"
            Me.Item5TextEdit.Properties.MaxLength = 300
            Me.Item5TextEdit.Size = New System.Drawing.Size(380, 24)
            Me.Item5TextEdit.TabIndex = 14
            '
            'MailLabelControl
            '
            Me.MailLabelControl.Location = New System.Drawing.Point(10, 283)
            Me.MailLabelControl.Name = "MailLabelControl"
            Me.MailLabelControl.Text = "メール"
            '
            'MailTextEdit
            '
            Me.MailTextEdit.ImeMode = System.Windows.Forms.ImeMode.Off
            Me.MailTextEdit.Location = New System.Drawing.Point(100, 280)
            Me.MailTextEdit.Name = "MailTextEdit"
            Me.MailTextEdit.Properties.MaxLength = 300
            Me.MailTextEdit.Size = New System.Drawing.Size(380, 24)
            Me.MailTextEdit.TabIndex = 15
            '
            'PathLabelControl
            '
            Me.PathLabelControl.Location = New System.Drawing.Point(10, 313)
            Me.PathLabelControl.Name = "PathLabelControl"
            Me.PathLabelControl.Text = "パス"
            '
            'PathTextEdit
            '
            Me.PathTextEdit.Location = New System.Drawing.Point(100, 310)
            Me.PathTextEdit.Name = "PathTextEdit"
            Me.PathTextEdit.Properties.MaxLength = 300
            Me.PathTextEdit.Size = New System.Drawing.Size(380, 24)
            Me.PathTextEdit.TabIndex = 16
            '
            'TermDateLabelControl
            '
            Me.TermDateLabelControl.Location = New System.Drawing.Point(10, 343)
            Me.TermDateLabelControl.Name = "TermDateLabelControl"
            Me.TermDateLabelControl.Text = "期限"
            '
            'TermDateTimePicker
            '
            Me.TermDateTimePicker.CustomFormat = "yyyy/MM/dd"
            Me.TermDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
            Me.TermDateTimePicker.Location = New System.Drawing.Point(100, 340)
            Me.TermDateTimePicker.Name = "TermDateTimePicker"
            Me.TermDateTimePicker.ShowCheckBox = True
            Me.TermDateTimePicker.Size = New System.Drawing.Size(150, 24)
            Me.TermDateTimePicker.TabIndex = 17
            '
            'ImageLabelControl
            '
            Me.ImageLabelControl.Location = New System.Drawing.Point(10, 373)
            Me.ImageLabelControl.Name = "ImageLabelControl"
            Me.ImageLabelControl.Text = "画像"
            '
            'ItemPictureBox
            '
            Me.ItemPictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.ItemPictureBox.Location = New System.Drawing.Point(100, 370)
            Me.ItemPictureBox.Name = "ItemPictureBox"
            Me.ItemPictureBox.Size = New System.Drawing.Size(380, 120)
            Me.ItemPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
            Me.ItemPictureBox.TabIndex = 18
            '
            'ImageSetSimpleButton
            '
            Me.ImageSetSimpleButton.Location = New System.Drawing.Point(100, 495)
            Me.ImageSetSimpleButton.Name = "ImageSetSimpleButton"
            Me.ImageSetSimpleButton.Size = New System.Drawing.Size(100, 28)
            Me.ImageSetSimpleButton.TabIndex = 19
            Me.ImageSetSimpleButton.Text = "画像の設定"
            '
            'ImageDeleteSimpleButton
            '
            Me.ImageDeleteSimpleButton.Location = New System.Drawing.Point(205, 495)
            Me.ImageDeleteSimpleButton.Name = "ImageDeleteSimpleButton"
            Me.ImageDeleteSimpleButton.Size = New System.Drawing.Size(100, 28)
            Me.ImageDeleteSimpleButton.TabIndex = 20
            Me.ImageDeleteSimpleButton.Text = "画像の削除"
            '
            'SaveSimpleButton
            '
            Me.SaveSimpleButton.Location = New System.Drawing.Point(380, 495)
            Me.SaveSimpleButton.Name = "SaveSimpleButton"
            Me.SaveSimpleButton.Size = New System.Drawing.Size(100, 28)
            Me.SaveSimpleButton.TabIndex = 21
            Me.SaveSimpleButton.Text = "保存"
            '
            'MainImageCollection
            '
            Me.MainImageCollection.ImageStream = CType(resources.GetObject("MainImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
            '
            'MainNotifyIcon
            '
            Me.MainNotifyIcon.ContextMenuStrip = Me.NotifyContextMenuStrip
            Me.MainNotifyIcon.Text = "IxvaTix"
            '
            'NotifyContextMenuStrip
            '
            Me.NotifyContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowToolStripMenuItem, Me.NotifyExitToolStripMenuItem})
            Me.NotifyContextMenuStrip.Name = "NotifyContextMenuStrip"
            Me.NotifyContextMenuStrip.Size = New System.Drawing.Size(120, 48)
            '
            'ShowToolStripMenuItem
            '
            Me.ShowToolStripMenuItem.Name = "ShowToolStripMenuItem"
            Me.ShowToolStripMenuItem.Text = "表示(&S)"
            '
            'NotifyExitToolStripMenuItem
            '
            Me.NotifyExitToolStripMenuItem.Name = "NotifyExitToolStripMenuItem"
            Me.NotifyExitToolStripMenuItem.Text = "終了(&X)"
            '
            'ImageOpenFileDialog
            '
            Me.ImageOpenFileDialog.Filter = "画像ファイル|*.bmp;*.gif;*.jpg;*.jpeg;*.png"
            '
            'MainForm
            '
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
            Me.ClientSize = New System.Drawing.Size(1000, 650)
            Me.Controls.Add(Me.ListSplitContainer)
            Me.Controls.Add(Me.SearchGroupControl)
            Me.Controls.Add(Me.MainFormMenuStrip)
            Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
            Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
            Me.MainMenuStrip = Me.MainFormMenuStrip
            Me.Name = "MainForm"
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.Text = "IxvaTix"
            CType(Me.SearchGroupControl, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.SearchButtonEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.CategoryGroupControl, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.CategoryImageListBoxControl, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.ItemGroupControl, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.ItemImageListBoxControl, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.DetailGroupControl, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.IconImageComboBoxEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.TitleTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.KeyIdTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.KeyPasswordTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Item1LabelTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Item1TextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Item2LabelTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Item2TextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Item3LabelTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Item3TextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Item4LabelTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Item4TextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Item5LabelTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Item5TextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.MailTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.PathTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.MainImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
            Me.MainFormMenuStrip.ResumeLayout(False)
            Me.SearchGroupControl.ResumeLayout(False)
            Me.ListSplitContainer.Panel1.ResumeLayout(False)
            Me.ListSplitContainer.Panel2.ResumeLayout(False)
            Me.ListSplitContainer.ResumeLayout(False)
            Me.CategoryGroupControl.ResumeLayout(False)
            Me.CategoryButtonPanel.ResumeLayout(False)
            Me.DetailSplitContainer.Panel1.ResumeLayout(False)
            Me.DetailSplitContainer.Panel2.ResumeLayout(False)
            Me.DetailSplitContainer.ResumeLayout(False)
            Me.ItemGroupControl.ResumeLayout(False)
            Me.ItemButtonPanel.ResumeLayout(False)
            Me.DetailGroupControl.ResumeLayout(False)
            Me.DetailPanel.ResumeLayout(False)
            Me.NotifyContextMenuStrip.ResumeLayout(False)
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub
        Friend WithEvents MainFormMenuStrip As System.Windows.Forms.MenuStrip
        Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents PasswordChangeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ToolToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents TermToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents VersionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents SearchGroupControl As DevExpress.XtraEditors.GroupControl
        Friend WithEvents SearchButtonEdit As DevExpress.XtraEditors.ButtonEdit
        Friend WithEvents ListSplitContainer As System.Windows.Forms.SplitContainer
        Friend WithEvents CategoryGroupControl As DevExpress.XtraEditors.GroupControl
        Friend WithEvents CategoryImageListBoxControl As DevExpress.XtraEditors.ImageListBoxControl
        Friend WithEvents CategoryButtonPanel As System.Windows.Forms.Panel
        Friend WithEvents CategoryAddSimpleButton As DevExpress.XtraEditors.SimpleButton
        Friend WithEvents CategoryEditSimpleButton As DevExpress.XtraEditors.SimpleButton
        Friend WithEvents CategoryDeleteSimpleButton As DevExpress.XtraEditors.SimpleButton
        Friend WithEvents DetailSplitContainer As System.Windows.Forms.SplitContainer
        Friend WithEvents ItemGroupControl As DevExpress.XtraEditors.GroupControl
        Friend WithEvents ItemImageListBoxControl As DevExpress.XtraEditors.ImageListBoxControl
        Friend WithEvents ItemButtonPanel As System.Windows.Forms.Panel
        Friend WithEvents ItemNewSimpleButton As DevExpress.XtraEditors.SimpleButton
        Friend WithEvents ItemDeleteSimpleButton As DevExpress.XtraEditors.SimpleButton
        Friend WithEvents DetailGroupControl As DevExpress.XtraEditors.GroupControl
        Friend WithEvents DetailPanel As System.Windows.Forms.Panel
        Friend WithEvents IconLabelControl As DevExpress.XtraEditors.LabelControl
        Friend WithEvents IconImageComboBoxEdit As DevExpress.XtraEditors.ImageComboBoxEdit
        Friend WithEvents TitleLabelControl As DevExpress.XtraEditors.LabelControl
        Friend WithEvents TitleTextEdit As DevExpress.XtraEditors.TextEdit
        Friend WithEvents KeyIdLabelControl As DevExpress.XtraEditors.LabelControl
        Friend WithEvents KeyIdTextEdit As DevExpress.XtraEditors.TextEdit
        Friend WithEvents KeyPasswordLabelControl As DevExpress.XtraEditors.LabelControl
        Friend WithEvents KeyPasswordTextEdit As DevExpress.XtraEditors.TextEdit
        Friend WithEvents PasswordCreateSimpleButton As DevExpress.XtraEditors.SimpleButton
        Friend WithEvents Item1LabelTextEdit As DevExpress.XtraEditors.TextEdit
        Friend WithEvents Item1TextEdit As DevExpress.XtraEditors.TextEdit
        Friend WithEvents Item2LabelTextEdit As DevExpress.XtraEditors.TextEdit
        Friend WithEvents Item2TextEdit As DevExpress.XtraEditors.TextEdit
        Friend WithEvents Item3LabelTextEdit As DevExpress.XtraEditors.TextEdit
        Friend WithEvents Item3TextEdit As DevExpress.XtraEditors.TextEdit
        Friend WithEvents Item4LabelTextEdit As DevExpress.XtraEditors.TextEdit
        Friend WithEvents Item4TextEdit As DevExpress.XtraEditors.TextEdit
        Friend WithEvents Item5LabelTextEdit As DevExpress.XtraEditors.TextEdit
        Friend WithEvents Item5TextEdit As DevExpress.XtraEditors.TextEdit
        Friend WithEvents MailLabelControl As DevExpress.XtraEditors.LabelControl
        Friend WithEvents MailTextEdit As DevExpress.XtraEditors.TextEdit
        Friend WithEvents PathLabelControl As DevExpress.XtraEditors.LabelControl
        Friend WithEvents PathTextEdit As DevExpress.XtraEditors.TextEdit
        Friend WithEvents TermDateLabelControl As DevExpress.XtraEditors.LabelControl
        Friend WithEvents TermDateTimePicker As System.Windows.Forms.DateTimePicker
        Friend WithEvents ImageLabelControl As DevExpress.XtraEditors.LabelControl
        Friend WithEvents ItemPictureBox As System.Windows.Forms.PictureBox
        Friend WithEvents ImageSetSimpleButton As DevExpress.XtraEditors.SimpleButton
        Friend WithEvents ImageDeleteSimpleButton As DevExpress.XtraEditors.SimpleButton
        Friend WithEvents SaveSimpleButton As DevExpress.XtraEditors.SimpleButton
        Friend WithEvents MainImageCollection As DevExpress.Utils.ImageCollection
        Friend WithEvents MainNotifyIcon As System.Windows.Forms.NotifyIcon
        Friend WithEvents NotifyContextMenuStrip As System.Windows.Forms.ContextMenuStrip
        Friend WithEvents ShowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents NotifyExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ImageOpenFileDialog As System.Windows.Forms.OpenFileDialog
    End Class

End Namespace

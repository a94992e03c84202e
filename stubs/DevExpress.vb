' Stand-in for the DevExpress WinForms controls (no registry serves them). Each control is the
' System.Windows.Forms control that does its work, with the members that the program's forms call.
' Skins are not rendered.
Imports System.ComponentModel
Imports System.Globalization
Imports System.Reflection
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.Skins
    Public Class SkinManager
        Public Shared ReadOnly Property [Default] As New SkinManager

        ''' <summary>
        ''' Does nothing here, unlike DevExpress, which registers the skins in that assembly.
        ''' </summary>
        Public Sub RegisterAssembly(skinAssembly As Assembly)
        End Sub

        ''' <summary>
        ''' Does nothing here, unlike DevExpress, which then draws form title bars and borders with
        ''' the skin.
        ''' </summary>
        Public Shared Sub EnableFormSkins()
        End Sub
    End Class
End Namespace

Namespace DevExpress.UserSkins
    Public Class BonusSkins
    End Class

    Public Class OfficeSkins
    End Class
End Namespace

Namespace DevExpress.LookAndFeel
    Public Class UserLookAndFeel
        Public Shared ReadOnly Property [Default] As New UserLookAndFeel
        Public Property SkinName As String

        ''' <summary>
        ''' Only stores the name, unlike DevExpress, which repaints the controls that use the
        ''' default look and feel in that skin.
        ''' </summary>
        Public Sub SetSkinStyle(skinName As String)
            Me.SkinName = skinName
        End Sub
    End Class
End Namespace

Namespace DevExpress.Utils
    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum

    Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    Public Class TextOptions
        Friend Owner As Control

        Public WriteOnly Property HAlignment As HorzAlignment
            Set(value As HorzAlignment)
                ' Only Center on a TextBox takes effect; other values and other owners are
                ' ignored, unlike DevExpress, which aligns the text for each value.
                If TypeOf Owner Is TextBox AndAlso value = HorzAlignment.Center Then DirectCast(Owner, TextBox).TextAlign = HorizontalAlignment.Center
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Sets the font of the control that it belongs to.
    ''' </summary>
    Public Class AppearanceObject
        Friend Owner As Control
        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions

        Public Sub New()
        End Sub

        Friend Sub New(owner As Control)
            Me.Owner = owner
            TextOptions.Owner = owner
        End Sub

        Public WriteOnly Property Font As Font
            Set(value As Font)
                ' Sets the whole owner's font, and the font is dropped when there is no owner;
                ' DevExpress keeps the font in the appearance, where it can be read again.
                If Owner IsNot Nothing Then Owner.Font = value
            End Set
        End Property
    End Class

    Public Class SerializableAppearanceObject
        Inherits AppearanceObject
    End Class

    Public Class KeyShortcut
        Public ReadOnly Property Key As Keys

        Public Sub New(key As Keys)
            Me.Key = key
        End Sub
    End Class

    ''' <summary>
    ''' The images of an ImageCollection, each under its key.
    ''' </summary>
    Public Class ImageCollectionImages
        Public ReadOnly Property Keys As New List(Of String)
        Private ReadOnly List As New List(Of Image)

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As Image
            Get
                Return List(index)
            End Get
        End Property

        Friend Sub Add(key As String, image As Image)
            Keys.Add(key)
            List.Add(image)
        End Sub
    End Class

    ''' <summary>
    ''' A resource string "key1,key2,..." gives one blank placeholder image a key.
    ''' </summary>
    <TypeConverter(GetType(ImageCollectionStreamerConverter))>
    Public Class ImageCollectionStreamer
        Friend ReadOnly Keys As String()

        Public Sub New(keys As String())
            Me.Keys = keys
        End Sub
    End Class

    Public Class ImageCollectionStreamerConverter
        Inherits TypeConverter

        Public Overrides Function CanConvertFrom(context As ITypeDescriptorContext, sourceType As Type) As Boolean
            Return sourceType Is GetType(String) OrElse MyBase.CanConvertFrom(context, sourceType)
        End Function

        Public Overrides Function ConvertFrom(context As ITypeDescriptorContext, culture As CultureInfo, value As Object) As Object
            Return New ImageCollectionStreamer(CStr(value).Split(","c))
        End Function
    End Class

    Public Class ImageCollection
        Inherits Component
        Implements ISupportInitialize

        Public ReadOnly Property Images As New ImageCollectionImages

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public WriteOnly Property ImageStream As ImageCollectionStreamer
            Set(value As ImageCollectionStreamer)
                For Each key In value.Keys
                    ' Each key gets a blank 16 by 16 bitmap; DevExpress reads the stored pictures
                    ' from the stream.
                    Images.Add(key, New Bitmap(16, 16))
                Next
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Controls
    Public Enum ButtonPredefines
        Combo
        Glyph
    End Enum

    Public Class EditorButton
        Public ReadOnly Property Kind As ButtonPredefines
        Public ReadOnly Property Image As Image

        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub

        Public Sub New(kind As ButtonPredefines, caption As String, width As Integer, enabled As Boolean, visible As Boolean, isLeft As Boolean,
                       imageLocation As ImageLocation, image As Image, shortcut As KeyShortcut, appearance As SerializableAppearanceObject,
                       toolTip As String, tag As Object, superTip As Object, enableImageTransparency As Boolean)
            ' Caption, width, enabled, visible, shortcut, tool tip and the other arguments are
            ' ignored here; DevExpress applies them to the button.
            Me.Kind = kind
            Me.Image = image
        End Sub
    End Class

    Public Class EditorButtonCollection
        Inherits List(Of EditorButton)
    End Class

    Public Class ButtonPressedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Button As EditorButton

        Public Sub New(button As EditorButton)
            Me.Button = button
        End Sub
    End Class

    Public Class ImageComboBoxItem
        Public Property Value As Object
        Public Property ImageIndex As Integer
        Public Property Description As String = String.Empty

        Public Sub New(imageIndex As Integer)
            Value = imageIndex
            Me.ImageIndex = imageIndex
        End Sub

        Public Overrides Function ToString() As String
            Return Description
        End Function
    End Class

    Public Class ImageListBoxItem
        Public Property Value As Object
        Public Property ImageIndex As Integer

        Public Overrides Function ToString() As String
            Return CStr(Value)
        End Function
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Repository
    ''' <summary>
    ''' The settings of an editor, applied to the control that it belongs to.
    ''' </summary>
    Public Class RepositoryItem
        Implements ISupportInitialize

        Friend Owner As Control
        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property Buttons As New EditorButtonCollection

        Friend Sub New(owner As Control)
            Me.Owner = owner
            Appearance = New AppearanceObject(owner)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem

        Friend Sub New(owner As TextBox)
            MyBase.New(owner)
        End Sub

        Private ReadOnly Property Box As TextBox
            Get
                Return DirectCast(Owner, TextBox)
            End Get
        End Property

        Public Property MaxLength As Integer
            Get
                Return Box.MaxLength
            End Get
            Set(value As Integer)
                Box.MaxLength = value
            End Set
        End Property

        Public Property UseSystemPasswordChar As Boolean
            Get
                Return Box.UseSystemPasswordChar
            End Get
            Set(value As Boolean)
                Box.UseSystemPasswordChar = value
            End Set
        End Property

        Public Property [ReadOnly] As Boolean
            Get
                Return Box.ReadOnly
            End Get
            Set(value As Boolean)
                Box.ReadOnly = value
            End Set
        End Property
    End Class

    Public Class RepositoryItemSpinEdit
        Inherits RepositoryItem
        ''' <summary>
        ''' Stored only; this stub never shows it, while DevExpress shows it whenever EditValue is
        ''' null.
        ''' </summary>
        Public Property NullText As String

        Friend Sub New(owner As NumericUpDown)
            MyBase.New(owner)
        End Sub

        Public WriteOnly Property MaxValue As Decimal
            Set(value As Decimal)
                DirectCast(Owner, NumericUpDown).Maximum = value
            End Set
        End Property

        Public WriteOnly Property MinValue As Decimal
            Set(value As Decimal)
                DirectCast(Owner, NumericUpDown).Minimum = value
            End Set
        End Property
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem

        Friend Sub New(owner As CheckBox)
            MyBase.New(owner)
        End Sub

        Public WriteOnly Property Caption As String
            Set(value As String)
                Owner.Text = value
            End Set
        End Property
    End Class

    Public Class RepositoryItemImageComboBox
        Inherits RepositoryItem
        Public Property SmallImages As ImageCollection
        Public Property LargeImages As ImageCollection
        Public ReadOnly Property Items As ComboBox.ObjectCollection

        Friend Sub New(owner As ComboBox)
            MyBase.New(owner)
            Items = owner.Items
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraEditors
    Public Enum ImageLocation
        MiddleCenter
    End Enum

    Public Class XtraForm
        Inherits Form
    End Class

    ''' <summary>
    ''' Has no members here, unlike DevExpress, whose XtraMessageBox has Show methods.
    ''' </summary>
    Public NotInheritable Class XtraMessageBox
    End Class

    Public Class LabelControl
        Inherits Label
        Public ReadOnly Property Appearance As AppearanceObject
        ''' <summary>
        ''' Stored only: tags in the text show as typed, unlike DevExpress, which renders them when
        ''' this is True.
        ''' </summary>
        Public Property AllowHtmlString As Boolean

        Public Sub New()
            Appearance = New AppearanceObject(Me)
            AutoSize = True
        End Sub
    End Class

    Public Class SimpleButton
        Inherits Button
        Public ReadOnly Property Appearance As AppearanceObject

        Public Sub New()
            Appearance = New AppearanceObject(Me)
        End Sub

        ''' <summary>
        ''' Mono leaves out the text of a button too low for its font; it is drawn here then.
        ''' </summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If ClientSize.Height - 8 < TextRenderer.MeasureText(Text, Font).Height Then
                TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, If(Enabled, ForeColor, SystemColors.GrayText),
                                      TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            End If
        End Sub
    End Class

    Public Class GroupControl
        Inherits GroupBox
        Implements ISupportInitialize
        Public ReadOnly Property AppearanceCaption As AppearanceObject

        Public Sub New()
            ' A caption font set through this becomes the whole group box's font, and child
            ' controls that set none inherit it; DevExpress changes only the caption.
            AppearanceCaption = New AppearanceObject(Me)
            Padding = New Padding(2, 8, 2, 2)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class TextEdit
        Inherits TextBox
        Public ReadOnly Property Properties As RepositoryItemTextEdit

        Public Sub New()
            Properties = New RepositoryItemTextEdit(Me)
        End Sub

        Public Property EditValue As Object
            Get
                Return Text
            End Get
            Set(value As Object)
                Text = CStr(value)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A text box with a button for each of its Properties.Buttons, shown at its right.
    ''' </summary>
    Public Class ButtonEdit
        Inherits TextEdit
        Public Event ButtonClick(sender As Object, e As ButtonPressedEventArgs)

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            ' Buttons are made once, when the control is created, so ones added later never show,
            ' and each is a plain button whatever its Kind; DevExpress follows the collection and
            ' draws each kind.
            For Each editorButton In Properties.Buttons
                Dim pressed As EditorButton = editorButton
                Dim button As New Button With {.Dock = DockStyle.Right, .Width = 24, .Image = editorButton.Image, .Cursor = Cursors.Default}
                AddHandler button.Click, Sub() PerformButtonClick(pressed)
                Controls.Add(button)
            Next
        End Sub

        Public Sub PerformButtonClick(button As EditorButton)
            RaiseEvent ButtonClick(Me, New ButtonPressedEventArgs(button))
        End Sub
    End Class

    Public Class SpinEdit
        Inherits NumericUpDown
        Public ReadOnly Property Properties As RepositoryItemSpinEdit
        Public Event EditValueChanged As EventHandler

        Public Sub New()
            Properties = New RepositoryItemSpinEdit(Me)
        End Sub

        Public Property EditValue As Object
            Get
                Return Value
            End Get
            Set(value As Object)
                ' CDec turns Nothing into 0, which Value rejects when 0 lies outside Minimum to
                ' Maximum; DevExpress keeps a null EditValue.
                Me.Value = CDec(value)
            End Set
        End Property

        Protected Overrides Sub OnValueChanged(e As EventArgs)
            MyBase.OnValueChanged(e)
            RaiseEvent EditValueChanged(Me, e)
        End Sub
    End Class

    Public Class CheckEdit
        Inherits CheckBox
        Public ReadOnly Property Properties As RepositoryItemCheckEdit

        Public Sub New()
            Properties = New RepositoryItemCheckEdit(Me)
        End Sub

        Public Property EditValue As Object
            Get
                Return Checked
            End Get
            Set(value As Object)
                Checked = CBool(value)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A drop-down list that draws each item's image from Properties.SmallImages.
    ''' </summary>
    Public Class ImageComboBoxEdit
        Inherits ComboBox
        Public ReadOnly Property Properties As RepositoryItemImageComboBox

        Public Sub New()
            Properties = New RepositoryItemImageComboBox(Me)
            DropDownStyle = ComboBoxStyle.DropDownList
            DrawMode = DrawMode.OwnerDrawFixed
        End Sub

        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 Then
                Dim item = DirectCast(Items(e.Index), ImageComboBoxItem)
                DrawImageItem(e, Properties.SmallImages, item.ImageIndex, item.Description)
            End If
        End Sub

        Friend Shared Sub DrawImageItem(e As DrawItemEventArgs, images As ImageCollection, imageIndex As Integer, text As String)
            Dim left As Integer = e.Bounds.Left + 2
            If images IsNot Nothing AndAlso imageIndex >= 0 AndAlso imageIndex < images.Images.Count Then
                e.Graphics.DrawImage(images.Images(imageIndex), left, e.Bounds.Top + 1, 16, 16)
            End If
            TextRenderer.DrawText(e.Graphics, text, e.Font, New Point(left + 20, e.Bounds.Top + 1), e.ForeColor)
        End Sub
    End Class

    Public Class ImageListBoxItemCollection
        Private ReadOnly Owner As ListBox

        Friend Sub New(owner As ListBox)
            Me.Owner = owner
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return Owner.Items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As ImageListBoxItem
            Get
                Return DirectCast(Owner.Items(index), ImageListBoxItem)
            End Get
        End Property

        Public Sub Add(value As Object, imageIndex As Integer)
            Owner.Items.Add(New ImageListBoxItem With {.Value = value, .ImageIndex = imageIndex})
        End Sub

        Public Sub Clear()
            Owner.Items.Clear()
        End Sub
    End Class

    ''' <summary>
    ''' A list box that draws each item's image from ImageList.
    ''' </summary>
    Public Class ImageListBoxControl
        Inherits ListBox
        Implements ISupportInitialize
        Public ReadOnly Property Appearance As AppearanceObject
        Public Shadows ReadOnly Property Items As ImageListBoxItemCollection
        Public Property ImageList As ImageCollection

        Public Sub New()
            Appearance = New AppearanceObject(Me)
            Items = New ImageListBoxItemCollection(Me)
            DrawMode = DrawMode.OwnerDrawFixed
            ItemHeight = 20
            IntegralHeight = False
        End Sub

        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 Then
                Dim item = Items(e.Index)
                ImageComboBoxEdit.DrawImageItem(e, ImageList, item.ImageIndex, item.ToString())
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

' Small stand-in for the DevExpress WinForms editors and containers (XtraEditors, XtraTab), which
' can't be had here, built on plain System.Windows.Forms: only the types and members the forms
' use. TextEdit/ButtonEdit/ComboBoxEdit are a TextBox or ComboBox with buttons beside it;
' CheckEdit and ToggleSwitch are check boxes; GroupControl is a panel with a caption bar. Members
' that only paint keep their value. As in DevExpress, an editor raises no change events while its
' Properties are between BeginInit and EndInit (the designer's initialisation).
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace Global.DevExpress.XtraEditors

    Public Enum FormBorderEffect
        [Default]
        None
        Shadow
        Glow
    End Enum

    Public Enum LabelAutoSizeMode
        [Default]
        None
        Horizontal
        Vertical
    End Enum

    Public Class FormIconOptions
        Private ReadOnly Owner As Form
        Friend Sub New(owner As Form)
            Me.Owner = owner
        End Sub
        Public Property Icon As Icon
            Get
                Return Owner.Icon
            End Get
            Set(value As Icon)
                ' Setting Nothing leaves the form's current icon in place.
                If value IsNot Nothing Then Owner.Icon = value
            End Set
        End Property
    End Class

    ''' <summary>A plain Form; IconOptions.Icon is the form's icon.</summary>
    Public Class XtraForm
        Inherits Form
        Public Sub New()
            IconOptions = New FormIconOptions(Me)
        End Sub
        Public ReadOnly Property IconOptions As FormIconOptions
        ''' <summary>
        ''' This value is only stored. No shadow or glow is drawn, whereas DevExpress applies the
        ''' chosen effect around the form's border.
        ''' </summary>
        Public Property FormBorderEffect As FormBorderEffect
    End Class

    ''' <summary>A Label sizing itself to its text (unless AutoSizeMode is Vertical/None).</summary>
    Public Class LabelControl
        Inherits Label
        Private _autoSizeMode As LabelAutoSizeMode

        Public Sub New()
            Appearance = New AppearanceObject()
            AddHandler Appearance.Changed, AddressOf AppearanceChanged
            AutoSize = True
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject

        Public Property AutoSizeMode As LabelAutoSizeMode
            Get
                Return _autoSizeMode
            End Get
            Set(value As LabelAutoSizeMode)
                _autoSizeMode = value
                ' Vertical only turns AutoSize off, so the label neither wraps nor grows in
                ' height. DevExpress keeps the width fixed and grows the height to fit the wrapped
                ' text in that mode.
                AutoSize = (value = LabelAutoSizeMode.Default OrElse value = LabelAutoSizeMode.Horizontal)
            End Set
        End Property

        Private Sub AppearanceChanged(sender As Object, e As EventArgs)
            Appearance.ApplyTo(Me)
            TextAlign = Appearance.TextOptions.ToContentAlignment()
        End Sub
    End Class

    ''' <summary>A Panel with a border unless BorderStyle is NoBorder; Appearance.BackColor is used.</summary>
    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize
        Private _border As BorderStyles

        Public Sub New()
            Appearance = New AppearanceObject()
            AddHandler Appearance.Changed, Sub(s, e) Appearance.ApplyTo(Me)
            MyBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject

        Public Shadows Property BorderStyle As BorderStyles
            Get
                Return _border
            End Get
            Set(value As BorderStyles)
                _border = value
                MyBase.BorderStyle = If(value = BorderStyles.NoBorder, System.Windows.Forms.BorderStyle.None, System.Windows.Forms.BorderStyle.FixedSingle)
            End Set
        End Property

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Private Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A thin line across the middle of the control.</summary>
    Public Class SeparatorControl
        Inherits Control
        Implements ISupportInitialize
        Private _orientation As Orientation = Orientation.Horizontal

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.SupportsTransparentBackColor, True)
            BackColor = Color.Transparent
            TabStop = False
        End Sub

        Public Property AutoSizeMode As Boolean

        Public Property LineOrientation As Orientation
            Get
                Return _orientation
            End Get
            Set(value As Orientation)
                _orientation = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Using p As New Pen(SystemColors.ControlDark)
                If _orientation = Orientation.Horizontal Then
                    e.Graphics.DrawLine(p, 4, Height \ 2, Width - 5, Height \ 2)
                Else
                    e.Graphics.DrawLine(p, Width \ 2, 4, Width \ 2, Height - 5)
                End If
            End Using
        End Sub

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Private Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A Button; ImageOptions.Image is shown before the text.</summary>
    Public Class SimpleButton
        Inherits Button
        Public Sub New()
            ImageOptions = New ImageOptions()
            AddHandler ImageOptions.Changed, Sub(s, e)
                                                 Image = ImageOptions.SmallImage()
                                                 TextImageRelation = If(Image Is Nothing, TextImageRelation.Overlay, TextImageRelation.ImageBeforeText)
                                             End Sub
        End Sub
        Public ReadOnly Property ImageOptions As ImageOptions
    End Class

    ''' <summary>
    ''' A Panel with a caption bar holding Text and the custom header buttons; a header button's
    ''' click raises CustomButtonClick. Children docked Fill take the space under the caption.
    ''' </summary>
    Public Class GroupControl
        Inherits Panel
        Implements ISupportInitialize
        Private Const CaptionHeight As Integer = 22
        Private _showCaption As Boolean = True
        Private _location As GroupElementLocation
        Private ReadOnly HeaderButtons As New List(Of Label)

        Public Event CustomButtonClick As DevExpress.XtraBars.Docking2010.BaseButtonEventHandler

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw, True)
            CaptionImageOptions = New ImageOptions()
            CustomHeaderButtons = New NotifyingCollection(Of ButtonsPanelControl.GroupBoxButton)()
            AddHandler CustomHeaderButtons.Changed, Sub(s, e) BuildHeaderButtons()
            UpdatePadding()
        End Sub

        ''' <summary>
        ''' These image options are never read, so no caption image appears. DevExpress draws the
        ''' caption image beside the group's text.
        ''' </summary>
        Public ReadOnly Property CaptionImageOptions As ImageOptions
        Public ReadOnly Property CustomHeaderButtons As NotifyingCollection(Of ButtonsPanelControl.GroupBoxButton)

        Public Property ShowCaption As Boolean
            Get
                Return _showCaption
            End Get
            Set(value As Boolean)
                _showCaption = value
                UpdatePadding()
                PlaceHeaderButtons()
                Invalidate()
            End Set
        End Property

        Public Property CustomHeaderButtonsLocation As GroupElementLocation
            Get
                Return _location
            End Get
            Set(value As GroupElementLocation)
                _location = value
                PlaceHeaderButtons()
            End Set
        End Property

        Private Sub UpdatePadding()
            Padding = New Padding(2, If(_showCaption, CaptionHeight + 1, 2), 2, 2)
        End Sub

        Private Sub BuildHeaderButtons()
            For Each b In HeaderButtons
                Controls.Remove(b)
                b.Dispose()
            Next
            HeaderButtons.Clear()
            For Each hb In CustomHeaderButtons
                Dim info = hb
                ' A bordered label: Mono's Button draws no text at this height.
                Dim b As New Label With {.Text = info.Caption, .BorderStyle = BorderStyle.FixedSingle, .Cursor = Cursors.Hand,
                                         .TextAlign = ContentAlignment.MiddleCenter, .Height = CaptionHeight - 4, .BackColor = SystemColors.Control}
                b.Width = TextRenderer.MeasureText(If(info.Caption, ""), b.Font).Width + 12
                AddHandler b.Click, Sub(s, e) RaiseEvent CustomButtonClick(Me, New DevExpress.XtraBars.Docking2010.BaseButtonEventArgs(info))
                HeaderButtons.Add(b)
                Controls.Add(b)
            Next
            PlaceHeaderButtons()
        End Sub

        Private Sub PlaceHeaderButtons()
            Dim x As Integer
            If _location = GroupElementLocation.AfterText Then
                x = 8 + TextRenderer.MeasureText(If(Text, ""), Font).Width + 8
            Else
                x = Width - 4 - HeaderButtons.Sum(Function(b) b.Width + 2)
            End If
            For Each b In HeaderButtons
                b.Visible = _showCaption
                b.Location = New Point(x, 2)
                x += b.Width + 2
            Next
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            PlaceHeaderButtons()
            Invalidate()
        End Sub

        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            MyBase.OnSizeChanged(e)
            PlaceHeaderButtons()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim r As New Rectangle(0, 0, Width - 1, Height - 1)
            e.Graphics.DrawRectangle(SystemPens.ControlDark, r)
            If _showCaption Then
                Dim cap As New Rectangle(1, 1, Width - 2, CaptionHeight)
                e.Graphics.FillRectangle(SystemBrushes.ControlLight, cap)
                e.Graphics.DrawLine(SystemPens.ControlDark, 0, CaptionHeight + 1, Width, CaptionHeight + 1)
                Using f As New Font(Font, FontStyle.Bold)
                    TextRenderer.DrawText(e.Graphics, Text, f, New Rectangle(6, 1, Width - 8, CaptionHeight), ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis)
                End Using
            End If
        End Sub

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Private Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' A SplitContainer: Horizontal=False stacks Panel1 over Panel2; SplitterPosition is Panel1's
    ''' size (100 unless set, as in DevExpress), kept when the control resizes.
    ''' </summary>
    Public Class SplitContainerControl
        Inherits SplitContainer
        Implements ISupportInitialize
        Private _position As Integer = 100
        Private _applied As Boolean

        Public Sub New()
            FixedPanel = FixedPanel.Panel1
        End Sub

        Public Property Horizontal As Boolean
            Get
                Return Orientation = Orientation.Vertical
            End Get
            Set(value As Boolean)
                Orientation = If(value, Orientation.Vertical, Orientation.Horizontal)
            End Set
        End Property

        Public Property SplitterPosition As Integer
            Get
                Return If(_applied OrElse _position < 0, SplitterDistance, _position)
            End Get
            Set(value As Integer)
                _position = value
                _applied = False
                ApplyPosition()
            End Set
        End Property

        Private Sub ApplyPosition()
            If _applied OrElse _position < 0 Then Return
            Dim extent As Integer = If(Orientation = Orientation.Vertical, Width, Height)
            If _position >= Panel1MinSize AndAlso _position <= extent - Panel2MinSize - SplitterWidth Then
                Try
                    SplitterDistance = _position
                    _applied = True
                Catch ex As Exception
                End Try
            End If
        End Sub

        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            MyBase.OnSizeChanged(e)
            ApplyPosition()
        End Sub

        Private Sub BeginInitCore() Implements ISupportInitialize.BeginInit
        End Sub
        Private Sub EndInitCore() Implements ISupportInitialize.EndInit
            ApplyPosition()
        End Sub
    End Class

    ''' <summary>
    ''' A text editor: a TextBox filling the control (ComboBoxEdit puts a ComboBox there). Text and
    ''' EditValue are the inner box's text. EnterMoveNextControl moves on with Enter.
    ''' </summary>
    Public Class TextEdit
        Inherits Control
        Friend ReadOnly Inner As Control
        Friend ReadOnly PropertiesCore As RepositoryItemTextEdit

        Public Sub New()
            PropertiesCore = CreateProperties()
            PropertiesCore.Changed = AddressOf PropertiesChanged
            Inner = CreateInner()
            Inner.Dock = DockStyle.Fill
            Controls.Add(Inner)
            AddHandler Inner.TextChanged, Sub(s, e) OnTextChanged(e)
            AddHandler Inner.KeyDown, AddressOf InnerKeyDown
            AddHandler Inner.KeyPress, AddressOf InnerKeyPress
        End Sub

        Friend Overridable Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemTextEdit()
        End Function

        Friend Overridable Function CreateInner() As Control
            Return New TextBox()
        End Function

        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(100, 20)
            End Get
        End Property

        Public ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return PropertiesCore
            End Get
        End Property

        Public Property EnterMoveNextControl As Boolean

        <Browsable(True)>
        Public Overrides Property Text As String
            Get
                If Inner Is Nothing Then Return MyBase.Text
                Return Inner.Text
            End Get
            Set(value As String)
                If Inner Is Nothing Then
                    MyBase.Text = value
                Else
                    Inner.Text = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' The value always reads back as the text string, so a number or date that is assigned
        ''' comes back as its ToString(). Null or DBNull becomes an empty string. A DevExpress
        ''' TextEdit keeps the object that was assigned as its EditValue.
        ''' </summary>
        Public Overridable Property EditValue As Object
            Get
                Return Text
            End Get
            Set(value As Object)
                Text = If(value Is Nothing OrElse TypeOf value Is DBNull, "", value.ToString())
            End Set
        End Property

        ''' <summary>Puts ReadOnly and PasswordChar onto the inner box.</summary>
        Friend Overridable Sub PropertiesChanged()
            Dim box = TryCast(Inner, TextBox)
            If box IsNot Nothing Then
                box.ReadOnly = Properties.ReadOnly
                box.PasswordChar = Properties.PasswordChar
            End If
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            If Inner IsNot Nothing AndAlso Inner.CanFocus Then Inner.Focus()
        End Sub

        Friend Overridable Sub InnerKeyDown(sender As Object, e As KeyEventArgs)
            If e.KeyCode = Keys.Enter AndAlso EnterMoveNextControl AndAlso Parent IsNot Nothing Then
                Parent.SelectNextControl(Me, True, True, True, True)
                e.Handled = True
                e.SuppressKeyPress = True
            End If
        End Sub

        ''' <summary>
        ''' Mask.EditMask is never consulted, so any non-digit is dropped, including a decimal
        ''' separator or minus sign. DevExpress numeric masks let those through when the mask allows
        ''' them.
        ''' </summary>
        Friend Overridable Sub InnerKeyPress(sender As Object, e As KeyPressEventArgs)
            ' A numeric mask lets only digits (and control keys) in.
            If Properties.Mask.MaskType = Mask.MaskType.Numeric AndAlso Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) Then
                e.Handled = True
            End If
        End Sub
    End Class

    ''' <summary>A TextEdit with its Properties.Buttons beside the box; a click raises ButtonClick.</summary>
    Public Class ButtonEdit
        Inherits TextEdit
        Private ReadOnly ButtonControls As New List(Of Button)

        Public Event ButtonClick As ButtonPressedEventHandler

        Public Sub New()
            AddHandler Properties.Buttons.Changed, Sub(s, e) BuildButtons()
        End Sub

        Friend Overrides Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemButtonEdit()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemButtonEdit
            Get
                Return CType(PropertiesCore, RepositoryItemButtonEdit)
            End Get
        End Property

        Friend Overridable Sub BuildButtons()
            For Each b In ButtonControls
                Controls.Remove(b)
                b.Dispose()
            Next
            ButtonControls.Clear()
            For Each eb In Properties.Buttons
                If Not eb.Visible Then Continue For
                Dim info = eb
                Dim b As New Button With {.TabStop = False, .Enabled = info.Enabled, .Dock = If(info.IsLeft, DockStyle.Left, DockStyle.Right),
                                          .Width = If(info.Width > 0, info.Width, 20), .FlatStyle = FlatStyle.System}
                Select Case info.Kind
                    Case ButtonPredefines.Combo : b.Text = "▼"
                    Case ButtonPredefines.Ellipsis : b.Text = "..."
                    Case Else : b.Text = If(String.IsNullOrEmpty(info.Caption), "...", info.Caption)
                End Select
                If b.Text = "▼" Then b.Font = New Font(Font.FontFamily, 6.0!)
                AddHandler b.Click, Sub(s, e) RaiseEvent ButtonClick(Me, New ButtonPressedEventArgs(info))
                ButtonControls.Add(b)
                Controls.Add(b)
            Next
        End Sub
    End Class

    ''' <summary>
    ''' A drop-down ComboBox holding Properties.Items. With DisableTextEditor (or ReadOnly) nothing
    ''' can be typed; ReadOnly also keeps the selection. Setting Text/EditValue selects the
    ''' matching item.
    ''' </summary>
    Public Class ComboBoxEdit
        Inherits ButtonEdit
        Private _lastIndex As Integer = -1

        Public Event SelectedIndexChanged As EventHandler

        Public Sub New()
            Properties.Combo = Combo
            AddHandler Combo.SelectedIndexChanged, AddressOf ComboSelectedIndexChanged
            AddHandler Combo.SelectionChangeCommitted, AddressOf ComboSelectionCommitted
            AddHandler Combo.MouseClick, Sub(s, e) If Properties.TextEditStyle = TextEditStyles.DisableTextEditor AndAlso Not Properties.ReadOnly Then Combo.DroppedDown = True
            PropertiesCore.EndInitAction = AddressOf SyncSelection
        End Sub

        Friend Overrides Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemComboBox()
        End Function

        Friend Overrides Function CreateInner() As Control
            Return New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDown}
        End Function

        Private ReadOnly Property Combo As ComboBox
            Get
                Return CType(Inner, ComboBox)
            End Get
        End Property

        Public Shadows ReadOnly Property Properties As RepositoryItemComboBox
            Get
                Return CType(PropertiesCore, RepositoryItemComboBox)
            End Get
        End Property

        ' The ComboBox draws its own arrow; the designer's Combo button isn't shown again.
        Friend Overrides Sub BuildButtons()
        End Sub

        Friend Overrides Sub PropertiesChanged()
        End Sub

        Public Property SelectedIndex As Integer
            Get
                SyncSelection()
                Return Combo.SelectedIndex
            End Get
            Set(value As Integer)
                Combo.SelectedIndex = If(value < Combo.Items.Count, value, -1)
                _lastIndex = Combo.SelectedIndex
            End Set
        End Property

        Public Property SelectedItem As Object
            Get
                SyncSelection()
                Return Combo.SelectedItem
            End Get
            Set(value As Object)
                EditValue = value
            End Set
        End Property

        Public Overrides Property EditValue As Object
            Get
                SyncSelection()
                If Combo.SelectedIndex >= 0 Then Return Combo.SelectedItem
                Return Combo.Text
            End Get
            Set(value As Object)
                Dim i = IndexOfItem(value)
                If i >= 0 Then
                    SelectedIndex = i
                Else
                    SelectedIndex = -1
                    Combo.Text = If(value Is Nothing OrElse TypeOf value Is DBNull, "", value.ToString())
                End If
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                EditValue = value
            End Set
        End Property

        Private Function IndexOfItem(value As Object) As Integer
            If value Is Nothing Then Return -1
            For i = 0 To Combo.Items.Count - 1
                If Object.Equals(Combo.Items(i), value) Then Return i
            Next
            Dim s = value.ToString()
            For i = 0 To Combo.Items.Count - 1
                If String.Equals(Convert.ToString(Combo.Items(i)), s) Then Return i
            Next
            Return -1
        End Function

        ''' <summary>Selects the item matching the shown text when none is selected yet.</summary>
        Private Sub SyncSelection()
            If Combo.SelectedIndex < 0 AndAlso Combo.Text <> "" Then
                Dim i = IndexOfItem(Combo.Text)
                If i >= 0 Then
                    Combo.SelectedIndex = i
                    _lastIndex = i
                End If
            End If
        End Sub

        Private Sub ComboSelectedIndexChanged(sender As Object, e As EventArgs)
            If Properties.Loading Then Return
            RaiseEvent SelectedIndexChanged(Me, e)
        End Sub

        Private Sub ComboSelectionCommitted(sender As Object, e As EventArgs)
            If Properties.ReadOnly Then
                Combo.SelectedIndex = _lastIndex
            Else
                _lastIndex = Combo.SelectedIndex
            End If
        End Sub

        Friend Overrides Sub InnerKeyDown(sender As Object, e As KeyEventArgs)
            If (Properties.ReadOnly OrElse Properties.TextEditStyle = TextEditStyles.DisableTextEditor) AndAlso
               (e.KeyCode = Keys.Delete OrElse (Properties.ReadOnly AndAlso (e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Down))) Then
                e.Handled = True
                e.SuppressKeyPress = True
                Return
            End If
            MyBase.InnerKeyDown(sender, e)
        End Sub

        Friend Overrides Sub InnerKeyPress(sender As Object, e As KeyPressEventArgs)
            ' HideTextEditor is not checked here or in InnerKeyDown, so that style lets typing
            ' through like Standard. DevExpress allows no typing in that style.
            If Properties.ReadOnly OrElse Properties.TextEditStyle = TextEditStyles.DisableTextEditor Then
                e.Handled = True
                Return
            End If
            MyBase.InnerKeyPress(sender, e)
        End Sub
    End Class

    ''' <summary>A CheckBox; Properties.Caption is its text, EditValue its Checked state.</summary>
    Public Class CheckEdit
        Inherits CheckBox

        Public Sub New()
            Properties = New RepositoryItemCheckEdit()
            Properties.Changed = Sub()
                                     Text = Properties.Caption
                                     CheckAlign = If(Properties.GlyphAlignment = HorzAlignment.Far, ContentAlignment.MiddleRight, ContentAlignment.MiddleLeft)
                                 End Sub
            AutoSize = True
        End Sub

        Public ReadOnly Property Properties As RepositoryItemCheckEdit
        Public Property EnterMoveNextControl As Boolean

        Public Property EditValue As Object
            Get
                Return Checked
            End Get
            Set(value As Object)
                Checked = If(value Is Nothing OrElse TypeOf value Is DBNull, False, CBool(value))
            End Set
        End Property

        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            If Properties IsNot Nothing AndAlso Properties.Loading Then Return
            MyBase.OnCheckedChanged(e)
        End Sub
    End Class

    ''' <summary>A CheckBox showing Properties.OnText or OffText; IsOn is its Checked state.</summary>
    Public Class ToggleSwitch
        Inherits CheckBox

        Public Sub New()
            Properties = New RepositoryItemToggleSwitch()
            Properties.Changed = AddressOf ShowState
            AutoSize = True
            ShowState()
        End Sub

        Public ReadOnly Property Properties As RepositoryItemToggleSwitch
        Public Property EnterMoveNextControl As Boolean

        Public Property IsOn As Boolean
            Get
                Return Checked
            End Get
            Set(value As Boolean)
                Checked = value
            End Set
        End Property

        Public Property EditValue As Object
            Get
                Return Checked
            End Get
            Set(value As Object)
                Checked = If(value Is Nothing OrElse TypeOf value Is DBNull, False, CBool(value))
            End Set
        End Property

        Private Sub ShowState()
            Text = If(Checked, Properties.OnText, Properties.OffText)
        End Sub

        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            If Properties Is Nothing Then Return
            ShowState()
            If Properties.Loading Then Return
            MyBase.OnCheckedChanged(e)
        End Sub
    End Class

    ''' <summary>A PictureBox showing EditValue (an Image).</summary>
    Public Class PictureEdit
        Inherits PictureBox

        Public Sub New()
            Properties = New RepositoryItemPictureEdit()
            ' Squeeze falls to Zoom, so a small image is enlarged to fill the box. DevExpress
            ' Squeeze shows an image that fits at its own size and only shrinks one that is too
            ' large.
            Properties.Changed = Sub() SizeMode = If(Properties.SizeMode = PictureSizeMode.Clip, PictureBoxSizeMode.Normal,
                                                     If(Properties.SizeMode = PictureSizeMode.Stretch, PictureBoxSizeMode.StretchImage, PictureBoxSizeMode.Zoom))
            SizeMode = PictureBoxSizeMode.Zoom
        End Sub

        Public ReadOnly Property Properties As RepositoryItemPictureEdit

        Public Property EditValue As Object
            Get
                Return Image
            End Get
            Set(value As Object)
                Image = TryCast(value, Image)
            End Set
        End Property
    End Class

End Namespace

Namespace Global.DevExpress.XtraEditors.ButtonsPanelControl
    ''' <summary>A custom header button of a GroupControl.</summary>
    Public Class GroupBoxButton
        Public Sub New()
        End Sub
        Public Sub New(caption As String)
            Me.Caption = caption
        End Sub
        Public Property Caption As String
    End Class
End Namespace

Namespace Global.DevExpress.XtraEditors.Controls

    Public Enum ButtonPredefines
        Glyph
        Ellipsis
        Combo
    End Enum

    Public Enum TextEditStyles
        Standard
        DisableTextEditor
        HideTextEditor
    End Enum

    Public Enum BorderStyles
        [Default]
        NoBorder
        Simple
    End Enum

    Public Enum CameraMenuItemVisibility
        Auto
        Always
        Never
    End Enum

    Public Enum PictureSizeMode
        Clip
        Stretch
        Zoom
        Squeeze
    End Enum

    Public Class EditorButtonImageOptions
        Inherits ImageOptions
    End Class

    ''' <summary>A button of a ButtonEdit.</summary>
    Public Class EditorButton
        Public Sub New()
            Me.New(ButtonPredefines.Ellipsis)
        End Sub

        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
            Width = -1
            Enabled = True
            Visible = True
        End Sub

        Public Sub New(kind As ButtonPredefines, caption As String, width As Integer, enabled As Boolean, visible As Boolean, isLeft As Boolean,
                       imageOptions As EditorButtonImageOptions, shortcut As KeyShortcut,
                       appearance As SerializableAppearanceObject, appearanceHovered As SerializableAppearanceObject,
                       appearancePressed As SerializableAppearanceObject, appearanceDisabled As SerializableAppearanceObject,
                       toolTip As String, tag As Object, superTip As Object, toolTipAnchor As ToolTipAnchor)
            Me.Kind = kind
            Me.Caption = caption
            Me.Width = width
            Me.Enabled = enabled
            Me.Visible = visible
            Me.IsLeft = isLeft
            Me.Tag = tag
        End Sub

        Public Property Kind As ButtonPredefines
        Public Property Caption As String
        Public Property Width As Integer
        Public Property Enabled As Boolean
        Public Property Visible As Boolean
        Public Property IsLeft As Boolean
        Public Property Tag As Object
    End Class

    Public Class EditorButtonCollection
        Inherits NotifyingCollection(Of EditorButton)
    End Class

    Public Class ButtonPressedEventArgs
        Inherits EventArgs
        Public Sub New(button As EditorButton)
            Me.Button = button
        End Sub
        Public ReadOnly Property Button As EditorButton
    End Class

    Public Delegate Sub ButtonPressedEventHandler(sender As Object, e As ButtonPressedEventArgs)

End Namespace

Namespace Global.DevExpress.XtraEditors.Mask
    Public Enum MaskType
        None
        Numeric
    End Enum

    Public Class MaskProperties
        Public Property MaskType As MaskType
        Public Property EditMask As String = ""
        Public Property BeepOnError As Boolean
    End Class
End Namespace

Namespace Global.DevExpress.XtraEditors.Repository

    ''' <summary>
    ''' An editor's settings. Between BeginInit and EndInit the editor raises no change events;
    ''' Changed tells the editor to show a setting that was changed.
    ''' </summary>
    Public Class RepositoryItem
        Implements ISupportInitialize
        Private _loading As Integer
        Private _readOnly As Boolean
        Friend Changed As Action
        Friend EndInitAction As Action

        ''' <summary>
        ''' Appearance, AppearanceReadOnly, AllowFocused and BorderStyle are only stored; no editor
        ''' reads them. In DevExpress, AllowFocused = False keeps the editor from taking focus, and
        ''' the appearances change how it is painted.
        ''' </summary>
        Public ReadOnly Property Appearance As New AppearanceObject()
        Public ReadOnly Property AppearanceReadOnly As New AppearanceObject()
        Public Property AllowFocused As Boolean = True
        Public Property BorderStyle As BorderStyles

        Public Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(value As Boolean)
                _readOnly = value
                OnChanged()
            End Set
        End Property

        Friend ReadOnly Property Loading As Boolean
            Get
                Return _loading > 0
            End Get
        End Property

        Friend Sub OnChanged()
            If Changed IsNot Nothing Then Changed()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _loading += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ' The editor settles (still silently) before its events are let through.
            If _loading = 1 AndAlso EndInitAction IsNot Nothing Then EndInitAction()
            If _loading > 0 Then _loading -= 1
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem
        Private _passwordChar As Char

        Public ReadOnly Property Mask As New Mask.MaskProperties()
        ''' <summary>
        ''' NullText is only stored, so an empty editor shows nothing. DevExpress displays this text
        ''' while EditValue is null.
        ''' </summary>
        Public Property NullText As String = ""

        Public Property PasswordChar As Char
            Get
                Return _passwordChar
            End Get
            Set(value As Char)
                _passwordChar = value
                OnChanged()
            End Set
        End Property
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit
        Public ReadOnly Property Buttons As New EditorButtonCollection()
        Public Property TextEditStyle As TextEditStyles
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemButtonEdit
        Friend Combo As ComboBox

        ''' <summary>The drop-down list's items.</summary>
        Public ReadOnly Property Items As ComboBox.ObjectCollection
            Get
                Return Combo.Items
            End Get
        End Property
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem
        Private _caption As String = ""
        Private _glyph As HorzAlignment

        ''' <summary>
        ''' This alignment is only stored, so the caption keeps the CheckBox's default placement.
        ''' DevExpress aligns the caption text by it.
        ''' </summary>
        Public Property ContentAlignment As HorzAlignment

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value
                OnChanged()
            End Set
        End Property

        Public Property GlyphAlignment As HorzAlignment
            Get
                Return _glyph
            End Get
            Set(value As HorzAlignment)
                _glyph = value
                OnChanged()
            End Set
        End Property
    End Class

    Public Class RepositoryItemToggleSwitch
        Inherits RepositoryItem
        Private _on As String = "On"
        Private _off As String = "Off"

        Public Property OnText As String
            Get
                Return _on
            End Get
            Set(value As String)
                _on = value
                OnChanged()
            End Set
        End Property

        Public Property OffText As String
            Get
                Return _off
            End Get
            Set(value As String)
                _off = value
                OnChanged()
            End Set
        End Property
    End Class

    Public Class RepositoryItemPictureEdit
        Inherits RepositoryItem
        Private _sizeMode As PictureSizeMode
        ''' <summary>
        ''' This setting is only stored; no camera item is offered in any menu here.
        ''' </summary>
        Public Property ShowCameraMenuItem As CameraMenuItemVisibility

        Public Property SizeMode As PictureSizeMode
            Get
                Return _sizeMode
            End Get
            Set(value As PictureSizeMode)
                _sizeMode = value
                OnChanged()
            End Set
        End Property
    End Class

End Namespace

Namespace Global.DevExpress.XtraTab

    ''' <summary>A TabControl; SelectedTabPage is the selected tab.</summary>
    Public Class XtraTabControl
        Inherits TabControl
        Implements ISupportInitialize

        Public Property SelectedTabPage As XtraTabPage
            Get
                Return TryCast(SelectedTab, XtraTabPage)
            End Get
            Set(value As XtraTabPage)
                SelectedTab = value
            End Set
        End Property

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Private Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class XtraTabPage
        Inherits TabPage
        Public Sub New()
            UseVisualStyleBackColor = True
        End Sub
    End Class

End Namespace

' Small stand-in for the DevExpress WinForms bars, ribbon and document manager (XtraBars), which
' can't be had here, built on plain System.Windows.Forms: only the types and members the forms use.
' A BarManager's bar is a ToolStrip in its top dock control; a RibbonControl is an application
' button beside a TabControl with one tab per page, each group a GroupBox of buttons. Clicking an
' item raises its ItemClick. DocumentManager makes its form an MDI parent; the views only keep
' their settings.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.Utils

Namespace Global.DevExpress.XtraBars

    Public Enum BarDockStyle
        None
        Left
        Top
        Right
        Bottom
        Standalone
    End Enum

    Public Enum BarLinkUserDefines
        None
        PaintStyle
    End Enum

    Public Enum BarItemPaintStyle
        Standard
        Caption
        CaptionInMenu
        CaptionGlyph
    End Enum

    Public Class BarItemImageOptions
        Inherits ImageOptions
        Public Property LargeImage As Image
    End Class

    Public Class ItemClickEventArgs
        Inherits EventArgs
        Public Sub New(item As BarItem)
            Me.Item = item
        End Sub
        Public ReadOnly Property Item As BarItem
    End Class

    Public Delegate Sub ItemClickEventHandler(sender As Object, e As ItemClickEventArgs)

    ''' <summary>
    ''' A command shown by bars and ribbon groups. PerformClick (or clicking a button showing it)
    ''' raises ItemClick, with the BarManager/RibbonControl holding it as sender.
    ''' </summary>
    Public Class BarItem
        Inherits Component
        Private _caption As String = ""
        Friend Manager As Object
        ''' <summary>The buttons and tool strip items showing this item.</summary>
        Friend ReadOnly Views As New List(Of Object)

        Public Event ItemClick As ItemClickEventHandler

        Public Property Id As Integer
        Public Property Name As String = ""
        Public ReadOnly Property ImageOptions As New BarItemImageOptions()

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "")
                For Each v In Views
                    If TypeOf v Is Control Then CType(v, Control).Text = _caption
                    If TypeOf v Is ToolStripItem Then CType(v, ToolStripItem).Text = _caption
                Next
            End Set
        End Property

        Public Sub PerformClick()
            RaiseEvent ItemClick(If(Manager, Me), New ItemClickEventArgs(Me))
        End Sub
    End Class

    Public Class BarButtonItem
        Inherits BarItem
        Public Property RibbonStyle As Ribbon.RibbonItemStyles
    End Class

    Public Class BarItems
        Inherits NotifyingCollection(Of BarItem)
    End Class

    Public Class BarItemLink
        Friend Sub New(item As BarItem, beginGroup As Boolean)
            Me.Item = item
            Me.BeginGroup = beginGroup
        End Sub
        Public ReadOnly Property Item As BarItem
        Public Property BeginGroup As Boolean
    End Class

    Public Class BarItemLinkCollection
        Inherits System.Collections.ObjectModel.Collection(Of BarItemLink)

        Public Overloads Function Add(item As BarItem) As BarItemLink
            Return Add(item, False)
        End Function

        Public Overloads Function Add(item As BarItem, beginGroup As Boolean) As BarItemLink
            Dim link As New BarItemLink(item, beginGroup)
            MyBase.Add(link)
            Return link
        End Function
    End Class

    Public Class LinkPersistInfo
        ''' <summary>
        ''' The userDefine and paintStyle arguments are dropped in this stub, unlike DevExpress,
        ''' where BarLinkUserDefines.PaintStyle makes the link use that paint style.
        ''' </summary>
        Public Sub New(userDefine As BarLinkUserDefines, item As BarItem, paintStyle As BarItemPaintStyle)
            Me.Item = item
        End Sub

        ''' <summary>
        ''' Only item and beginGroup are kept. In DevExpress, visible = False hides the link and
        ''' width sizes it, but here every link becomes a button.
        ''' </summary>
        Public Sub New(userDefine As BarLinkUserDefines, item As BarItem, keyTip As String, beginGroup As Boolean, visible As Boolean,
                       mostRecentlyUsed As Boolean, width As Integer, imageOptions As Object, paintStyle As BarItemPaintStyle)
            Me.Item = item
            Me.BeginGroup = beginGroup
        End Sub

        Public ReadOnly Property Item As BarItem
        Public ReadOnly Property BeginGroup As Boolean
    End Class

    Public Class BarOptions
        Public Property AllowQuickCustomization As Boolean = True
        Public Property DrawBorder As Boolean = True
        Public Property DrawDragBorder As Boolean = True
        Public Property UseWholeRow As Boolean
    End Class

    ''' <summary>A tool bar: its LinksPersistInfo become the buttons of a ToolStrip.</summary>
    Public Class Bar
        Public Property BarName As String = ""
        Public Property DockCol As Integer
        Public Property DockRow As Integer
        Public Property DockStyle As BarDockStyle = BarDockStyle.Top
        Public Property Text As String = ""
        Public ReadOnly Property LinksPersistInfo As New List(Of LinkPersistInfo)
        Public ReadOnly Property OptionsBar As New BarOptions()
        Friend Strip As ToolStrip
    End Class

    ''' <summary>The form-edge area a BarManager puts its bars in.</summary>
    Public Class BarDockControl
        Inherits Panel
        Public Property Manager As BarManager
    End Class

    ''' <summary>
    ''' Holds the bars of a form. On EndInit each bar becomes a ToolStrip in the dock control on
    ''' its side (or on the form when there is none).
    ''' </summary>
    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize

        Public Sub New()
            AddHandler Items.ItemAdded, Sub(i) i.Manager = Me
        End Sub

        Public Sub New(container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property Bars As New List(Of Bar)
        Public ReadOnly Property DockControls As New List(Of BarDockControl)
        Public ReadOnly Property Items As New BarItems()
        Public Property Form As Control
        Public Property MaxItemId As Integer

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Private Sub EndInit() Implements ISupportInitialize.EndInit
            For Each b In Bars
                If b.Strip Is Nothing Then BuildBar(b)
            Next
        End Sub

        Private Sub BuildBar(b As Bar)
            ' DockCol, DockRow and OptionsBar are not read, so every bar becomes a full strip on
            ' its side. In DevExpress, they place the bar and set its borders and customization
            ' button.
            Dim strip As New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden, .Dock = DockStyle.Top, .Text = b.Text, .Name = b.BarName}
            For Each info In b.LinksPersistInfo
                If info.Item Is Nothing Then Continue For
                Dim item = info.Item
                If info.BeginGroup AndAlso strip.Items.Count > 0 Then strip.Items.Add(New ToolStripSeparator())
                Dim btn As New ToolStripButton(item.Caption) With {.Image = item.ImageOptions.SmallImage(), .TextImageRelation = TextImageRelation.ImageBeforeText}
                btn.DisplayStyle = If(btn.Image Is Nothing, ToolStripItemDisplayStyle.Text, ToolStripItemDisplayStyle.ImageAndText)
                AddHandler btn.Click, Sub(s, e) item.PerformClick()
                item.Views.Add(btn)
                If item.Manager Is Nothing Then item.Manager = Me
                strip.Items.Add(btn)
            Next
            b.Strip = strip
            Dim side As DockStyle = If(b.DockStyle = BarDockStyle.Bottom, DockStyle.Bottom, If(b.DockStyle = BarDockStyle.Left, DockStyle.Left, If(b.DockStyle = BarDockStyle.Right, DockStyle.Right, DockStyle.Top)))
            Dim host As Control = DockControls.FirstOrDefault(Function(d) d.Dock = side)
            If host IsNot Nothing Then
                strip.Dock = DockStyle.Fill
                host.Controls.Add(strip)
                If side = DockStyle.Top OrElse side = DockStyle.Bottom Then host.Height = strip.PreferredSize.Height
            ElseIf Form IsNot Nothing Then
                strip.Dock = side
                Form.Controls.Add(strip)
            End If
        End Sub
    End Class

End Namespace

Namespace Global.DevExpress.XtraBars.Ribbon

    <Flags>
    Public Enum RibbonItemStyles
        [Default] = 0
        Large = 1
        SmallWithText = 2
        SmallWithoutText = 4
        All = 7
    End Enum

    Public Enum RibbonControlStyle
        [Default]
        Office2007
        Office2010
        Office2013
    End Enum

    ''' <summary>An XtraForm carrying a ribbon.</summary>
    Public Class RibbonForm
        Inherits DevExpress.XtraEditors.XtraForm
        Public Property Ribbon As RibbonControl
    End Class

    Public Class RibbonPage
        Inherits Component
        Public Property Name As String = ""
        Public Property Text As String = ""
        Public ReadOnly Property Groups As New List(Of RibbonPageGroup)
        Public ReadOnly Property ImageOptions As New ImageOptions()
    End Class

    Public Class RibbonPageGroup
        Inherits Component
        Public Property Name As String = ""
        Public Property Text As String = ""
        Public Property AllowTextClipping As Boolean = True
        Public ReadOnly Property ItemLinks As New BarItemLinkCollection()
    End Class

    ''' <summary>
    ''' The ribbon, docked at the top: an application button (raising ApplicationButtonClick)
    ''' beside a TabControl with a tab per page; each page shows its groups as GroupBoxes whose
    ''' buttons, up to three to a column, raise their items' ItemClick. Built when the control is
    ''' created (after the form's own scaling).
    ''' </summary>
    Public Class RibbonControl
        Inherits Control
        Implements ISupportInitialize
        Private Const ButtonHeight As Integer = 24
        Private Const RowsPerColumn As Integer = 3
        ''' <summary>Tab headers, a group (caption and three rows) and room for a page's horizontal scroll bar.</summary>
        Private Shared ReadOnly RibbonHeight As Integer = 28 + 18 + RowsPerColumn * (ButtonHeight + 2) + 10 + SystemInformation.HorizontalScrollBarHeight + 4
        Private ReadOnly Tabs As New TabControl With {.Dock = DockStyle.Fill}
        Private ReadOnly AppButton As New Button With {.Dock = DockStyle.Left, .Width = 56, .FlatStyle = FlatStyle.Flat, .TabStop = False,
                                                       .BackgroundImageLayout = ImageLayout.Zoom}
        Private _built As Boolean

        Public Event ApplicationButtonClick As EventHandler

        Public Sub New()
            Dock = DockStyle.Top
            ExpandCollapseItem = New BarButtonItem()
            SearchEditItem = New BarItem()
            AddHandler Items.ItemAdded, Sub(i) i.Manager = Me
            Controls.Add(Tabs)
            Controls.Add(AppButton)
            AddHandler AppButton.Click, Sub(s, e) RaiseEvent ApplicationButtonClick(Me, EventArgs.Empty)
            Height = RibbonHeight
        End Sub

        Public ReadOnly Property ApplicationButtonImageOptions As New ImageOptions()
        Public ReadOnly Property ExpandCollapseItem As BarButtonItem
        Public ReadOnly Property SearchEditItem As BarItem
        Public ReadOnly Property Items As New BarItems()
        Public ReadOnly Property Pages As New List(Of RibbonPage)
        Public Property MaxItemId As Integer
        Public Property RibbonStyle As RibbonControlStyle

        Protected Overrides Sub SetBoundsCore(x As Integer, y As Integer, width As Integer, height As Integer, specified As BoundsSpecified)
            ' The height is the ribbon's own, whatever the designer gave.
            MyBase.SetBoundsCore(x, y, width, RibbonHeight, specified)
        End Sub

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Private Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            If Not _built Then Build()
        End Sub

        Private Sub Build()
            _built = True
            AppButton.BackgroundImage = ApplicationButtonImageOptions.Image
            AppButton.Text = "☰"
            Tabs.TabPages.Clear()
            For Each p In Pages
                Dim tab As New TabPage(p.Text) With {.Name = p.Name, .UseVisualStyleBackColor = True, .AutoScroll = True}
                Dim x As Integer = 4
                For Each g In p.Groups
                    Dim box = BuildGroup(g)
                    box.Location = New Point(x, 2)
                    tab.Controls.Add(box)
                    x += box.Width + 4
                Next
                Tabs.TabPages.Add(tab)
            Next
        End Sub

        ''' <summary>A GroupBox with the group's buttons in columns of up to three.</summary>
        Private Function BuildGroup(g As RibbonPageGroup) As GroupBox
            Dim box As New GroupBox With {.Text = g.Text, .Name = g.Name}
            Dim columns As New List(Of List(Of Button))
            For Each link In g.ItemLinks
                Dim item = link.Item
                If item Is Nothing Then Continue For
                ' Every ribbon button here is small and shows the small image, whatever the item's
                ' RibbonStyle or LargeImage. In DevExpress, RibbonItemStyles.Large shows the large
                ' image above the caption.
                Dim b As New Button With {.Text = item.Caption, .Image = item.ImageOptions.SmallImage(), .FlatStyle = FlatStyle.Flat,
                                          .TextAlign = ContentAlignment.MiddleLeft, .ImageAlign = ContentAlignment.MiddleLeft,
                                          .Height = ButtonHeight, .TabStop = False, .Name = item.Name}
                If b.Image IsNot Nothing Then b.TextImageRelation = TextImageRelation.ImageBeforeText
                b.FlatAppearance.BorderSize = 0
                b.Width = TextRenderer.MeasureText(item.Caption.Replace("&&", "&"), Font).Width + If(b.Image Is Nothing, 12, 30)
                AddHandler b.Click, Sub(s, e) item.PerformClick()
                item.Views.Add(b)
                If columns.Count = 0 OrElse link.BeginGroup OrElse columns.Last.Count >= RowsPerColumn Then columns.Add(New List(Of Button))
                columns.Last.Add(b)
            Next
            Dim x As Integer = 6
            For Each col In columns
                Dim w = col.Max(Function(b) b.Width)
                Dim y As Integer = 18
                For Each b In col
                    b.Location = New Point(x, y)
                    box.Controls.Add(b)
                    y += ButtonHeight + 2
                Next
                x += w + 4
            Next
            Dim captionWidth = TextRenderer.MeasureText(If(g.Text, ""), Font).Width + 16
            box.Size = New Size(Math.Max(x + 2, captionWidth), 18 + RowsPerColumn * (ButtonHeight + 2) + 4)
            Return box
        End Function
    End Class

End Namespace

Namespace Global.DevExpress.XtraBars.Docking2010

    Public Class BaseButtonEventArgs
        Inherits EventArgs
        Public Sub New(button As Object)
            Me.Button = button
        End Sub
        Public ReadOnly Property Button As Object
    End Class

    Public Delegate Sub BaseButtonEventHandler(sender As Object, e As BaseButtonEventArgs)

    ''' <summary>Setting MdiParent makes that form an MDI container, so child forms open inside it.</summary>
    Public Class DocumentManager
        Inherits Component
        Implements ISupportInitialize
        Private _mdiParent As Form

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property MenuManager As Object
        ''' <summary>
        ''' View and ViewCollection are only stored, so child forms open as plain MDI windows. In
        ''' DevExpress, a TabbedView shows them as tabs and draws its BackgroundImage.
        ''' </summary>
        Public Property View As Views.BaseView
        Public ReadOnly Property ViewCollection As New List(Of Views.BaseView)

        Public Property MdiParent As Form
            Get
                Return _mdiParent
            End Get
            Set(value As Form)
                _mdiParent = value
                If value IsNot Nothing Then
                    value.IsMdiContainer = True
                    ' The MDI area is laid out last, so it takes what the ribbon and bars leave.
                    For Each c In value.Controls.OfType(Of MdiClient)()
                        c.BringToFront()
                    Next
                End If
            End Set
        End Property

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Private Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace Global.DevExpress.XtraBars.Docking2010.Views

    Public Class BaseView
        Inherits Component
        Implements ISupportInitialize

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Private Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace Global.DevExpress.XtraBars.Docking2010.Views.Tabbed
    Public Class TabbedView
        Inherits BaseView
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub
        Public Property BackgroundImage As Image
        Public Property BackgroundImageLayoutMode As DevExpress.Utils.Drawing.ImageLayoutMode
    End Class
End Namespace

Namespace Global.DevExpress.XtraBars.Docking2010.Views.NativeMdi
    Public Class NativeMdiView
        Inherits BaseView
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub
    End Class
End Namespace

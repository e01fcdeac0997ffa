<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmAktarimListFis
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAktarimListFis))
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.GridControl2 = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colrefno1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colrefno2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colcarrefno1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colcarrefno2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colmuhrefno1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colmuhrefno2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colstkrefno1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colstkrefno2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colbanrefno1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colbanrefno2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colkasrefno1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colkasrefno2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarButtonItem1, Me.BarButtonItem2, Me.BarButtonItem3})
        Me.BarManager1.MaxItemId = 3
        '
        'Bar1
        '
        Me.Bar1.BarName = "Tools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarButtonItem1, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarButtonItem2, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarButtonItem3, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DrawBorder = False
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Yenile"
        Me.BarButtonItem1.Id = 0
        Me.BarButtonItem1.ImageOptions.Image = CType(resources.GetObject("BarButtonItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Dışa Ver"
        Me.BarButtonItem2.Id = 1
        Me.BarButtonItem2.ImageOptions.Image = CType(resources.GetObject("BarButtonItem2.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "Kapat"
        Me.BarButtonItem3.Id = 2
        Me.BarButtonItem3.ImageOptions.Image = CType(resources.GetObject("BarButtonItem3.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(1298, 40)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 515)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(1298, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 40)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 475)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1298, 40)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 475)
        '
        'GroupControl2
        '
        Me.GroupControl2.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl2.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl2.Controls.Add(Me.GridControl2)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl2.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(1298, 144)
        Me.GroupControl2.TabIndex = 3
        Me.GroupControl2.Text = "Aktarım Bilgisi"
        '
        'GridControl2
        '
        Me.GridControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl2.Location = New System.Drawing.Point(2, 23)
        Me.GridControl2.MainView = Me.GridView2
        Me.GridControl2.Name = "GridControl2"
        Me.GridControl2.Size = New System.Drawing.Size(1294, 119)
        Me.GridControl2.TabIndex = 0
        Me.GridControl2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.GridControl = Me.GridControl2
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.Editable = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'GridView1
        '
        Me.GridView1.ActiveFilterEnabled = False
        Me.GridView1.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.GridView1.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridView1.Appearance.ViewCaption.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.GridView1.Appearance.ViewCaption.Image = My.Resources.Resources.aktar32
        Me.GridView1.Appearance.ViewCaption.Options.UseFont = True
        Me.GridView1.Appearance.ViewCaption.Options.UseImage = True
        Me.GridView1.ColumnPanelRowHeight = 25
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colrefno1, Me.colrefno2, Me.colcarrefno1, Me.colcarrefno2, Me.colmuhrefno1, Me.colmuhrefno2, Me.colstkrefno1, Me.colstkrefno2, Me.colbanrefno1, Me.colbanrefno2, Me.colkasrefno1, Me.colkasrefno2, Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsFind.AllowFindPanel = False
        Me.GridView1.OptionsFind.ClearFindOnClose = False
        Me.GridView1.OptionsFind.ShowClearButton = False
        Me.GridView1.OptionsFind.ShowCloseButton = False
        Me.GridView1.OptionsFind.ShowFindButton = False
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.OptionsView.ShowIndicator = False
        Me.GridView1.RowHeight = 25
        Me.GridView1.ViewCaption = "Aktarılan Faturalar"
        '
        'colrefno1
        '
        Me.colrefno1.Caption = "Fatura"
        Me.colrefno1.FieldName = "refno1"
        Me.colrefno1.Name = "colrefno1"
        Me.colrefno1.Visible = True
        Me.colrefno1.VisibleIndex = 0
        '
        'colrefno2
        '
        Me.colrefno2.Caption = "Fatura 2"
        Me.colrefno2.FieldName = "refno2"
        Me.colrefno2.Name = "colrefno2"
        Me.colrefno2.Visible = True
        Me.colrefno2.VisibleIndex = 1
        '
        'colcarrefno1
        '
        Me.colcarrefno1.Caption = "Cari Ref.No"
        Me.colcarrefno1.FieldName = "carrefno1"
        Me.colcarrefno1.Name = "colcarrefno1"
        Me.colcarrefno1.Visible = True
        Me.colcarrefno1.VisibleIndex = 2
        '
        'colcarrefno2
        '
        Me.colcarrefno2.Caption = "Cari Ref.No 2"
        Me.colcarrefno2.FieldName = "carrefno2"
        Me.colcarrefno2.Name = "colcarrefno2"
        Me.colcarrefno2.Visible = True
        Me.colcarrefno2.VisibleIndex = 4
        '
        'colmuhrefno1
        '
        Me.colmuhrefno1.Caption = "Muhasebe Ref.No"
        Me.colmuhrefno1.FieldName = "muhrefno1"
        Me.colmuhrefno1.Name = "colmuhrefno1"
        Me.colmuhrefno1.Visible = True
        Me.colmuhrefno1.VisibleIndex = 6
        Me.colmuhrefno1.Width = 95
        '
        'colmuhrefno2
        '
        Me.colmuhrefno2.Caption = "Muhasebe Ref.No 2"
        Me.colmuhrefno2.FieldName = "muhrefno2"
        Me.colmuhrefno2.Name = "colmuhrefno2"
        Me.colmuhrefno2.Visible = True
        Me.colmuhrefno2.VisibleIndex = 7
        Me.colmuhrefno2.Width = 104
        '
        'colstkrefno1
        '
        Me.colstkrefno1.Caption = "Stok Ref.No"
        Me.colstkrefno1.FieldName = "stkrefno1"
        Me.colstkrefno1.Name = "colstkrefno1"
        Me.colstkrefno1.Visible = True
        Me.colstkrefno1.VisibleIndex = 8
        '
        'colstkrefno2
        '
        Me.colstkrefno2.Caption = "Stok Ref.No 2"
        Me.colstkrefno2.FieldName = "stkrefno2"
        Me.colstkrefno2.Name = "colstkrefno2"
        Me.colstkrefno2.Visible = True
        Me.colstkrefno2.VisibleIndex = 9
        Me.colstkrefno2.Width = 76
        '
        'colbanrefno1
        '
        Me.colbanrefno1.Caption = "Banka Ref.No"
        Me.colbanrefno1.FieldName = "banrefno1"
        Me.colbanrefno1.Name = "colbanrefno1"
        Me.colbanrefno1.Visible = True
        Me.colbanrefno1.VisibleIndex = 10
        '
        'colbanrefno2
        '
        Me.colbanrefno2.Caption = "Banka Ref.No 2"
        Me.colbanrefno2.FieldName = "banrefno2"
        Me.colbanrefno2.Name = "colbanrefno2"
        Me.colbanrefno2.Visible = True
        Me.colbanrefno2.VisibleIndex = 12
        Me.colbanrefno2.Width = 91
        '
        'colkasrefno1
        '
        Me.colkasrefno1.Caption = "Kasa Ref.No"
        Me.colkasrefno1.FieldName = "kasrefno1"
        Me.colkasrefno1.Name = "colkasrefno1"
        Me.colkasrefno1.Visible = True
        Me.colkasrefno1.VisibleIndex = 14
        '
        'colkasrefno2
        '
        Me.colkasrefno2.Caption = "Kasa Ref.No 2"
        Me.colkasrefno2.FieldName = "kasrefno2"
        Me.colkasrefno2.Name = "colkasrefno2"
        Me.colkasrefno2.Visible = True
        Me.colkasrefno2.VisibleIndex = 15
        Me.colkasrefno2.Width = 120
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Cari Karşı Ref.No"
        Me.GridColumn1.FieldName = "carkarrefno1"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 3
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Cari Karşı Ref.No 2"
        Me.GridColumn2.FieldName = "carkarrefno2"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 5
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Çek/Senet Ref. No"
        Me.GridColumn3.FieldName = "csnrefno1"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 16
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Çek/Senet Ref. No 2"
        Me.GridColumn4.FieldName = "csnrefno2"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 17
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Banka Karşı Ref. No"
        Me.GridColumn5.FieldName = "bankarrefno1"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 11
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Banka Karşı Ref. No 2"
        Me.GridColumn6.FieldName = "bankarrefno2"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 13
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(2, 23)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(1294, 296)
        Me.GridControl1.TabIndex = 0
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1, Me.GridView3})
        '
        'GroupControl1
        '
        Me.GroupControl1.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl1.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl1.Controls.Add(Me.GridControl1)
        Me.GroupControl1.CustomHeaderButtons.Add(New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Yenile"))
        Me.GroupControl1.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(1298, 321)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "Liste"
        '
        'GridView3
        '
        Me.GridView3.GridControl = Me.GridControl1
        Me.GridView3.Name = "GridView3"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Horizontal = False
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 40)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.GroupControl1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.GroupControl2)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1298, 475)
        Me.SplitContainerControl1.SplitterPosition = 321
        Me.SplitContainerControl1.TabIndex = 1
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'FrmAktarimListFis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1298, 515)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.IconOptions.Icon = CType(resources.GetObject("FrmAktarimListFis.IconOptions.Icon"), System.Drawing.Icon)
        Me.Name = "FrmAktarimListFis"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Aktarım Listesi (Banka Fişi)"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colrefno1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colrefno2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colcarrefno1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colcarrefno2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colmuhrefno1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colmuhrefno2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colstkrefno1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colstkrefno2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colbanrefno1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colbanrefno2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colkasrefno1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colkasrefno2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GridControl2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
End Class

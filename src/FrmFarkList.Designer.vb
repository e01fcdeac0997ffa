<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFarkList
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Form Designer
    'It can be modified using the Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFarkList))
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.chkDonem = New DevExpress.XtraEditors.CheckEdit()
        Me.chkFark = New DevExpress.XtraEditors.CheckEdit()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtYil = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtHedef = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtKaynak = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtAy = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.chkDonem.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFark.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYil.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHedef.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKaynak.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.chkDonem)
        Me.PanelControl1.Controls.Add(Me.chkFark)
        Me.PanelControl1.Controls.Add(Me.SimpleButton1)
        Me.PanelControl1.Controls.Add(Me.LabelControl2)
        Me.PanelControl1.Controls.Add(Me.LabelControl4)
        Me.PanelControl1.Controls.Add(Me.LabelControl3)
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Controls.Add(Me.txtYil)
        Me.PanelControl1.Controls.Add(Me.txtHedef)
        Me.PanelControl1.Controls.Add(Me.txtKaynak)
        Me.PanelControl1.Controls.Add(Me.txtAy)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(658, 93)
        Me.PanelControl1.TabIndex = 0
        '
        'chkDonem
        '
        Me.chkDonem.Location = New System.Drawing.Point(12, 12)
        Me.chkDonem.Name = "chkDonem"
        Me.chkDonem.Properties.Caption = "Tüm Dönemler"
        Me.chkDonem.Properties.ContentAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkDonem.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkDonem.Size = New System.Drawing.Size(133, 20)
        Me.chkDonem.TabIndex = 3
        '
        'chkFark
        '
        Me.chkFark.Location = New System.Drawing.Point(342, 35)
        Me.chkFark.Name = "chkFark"
        Me.chkFark.Properties.Caption = "Yanlızca Fark Olanlar"
        Me.chkFark.Size = New System.Drawing.Size(161, 20)
        Me.chkFark.TabIndex = 3
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton1.ImageOptions.Image = CType(resources.GetObject("SimpleButton1.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton1.Location = New System.Drawing.Point(342, 58)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(161, 25)
        Me.SimpleButton1.TabIndex = 2
        Me.SimpleButton1.Text = "Listele"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(12, 64)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(10, 13)
        Me.LabelControl2.TabIndex = 1
        Me.LabelControl2.Text = "Yıl"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(159, 64)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl4.TabIndex = 1
        Me.LabelControl4.Text = "Hedef"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(159, 38)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(35, 13)
        Me.LabelControl3.TabIndex = 1
        Me.LabelControl3.Text = "Kaynak"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(12, 38)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(13, 13)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "Ay"
        '
        'txtYil
        '
        Me.txtYil.Location = New System.Drawing.Point(42, 61)
        Me.txtYil.Name = "txtYil"
        Me.txtYil.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtYil.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtYil.Size = New System.Drawing.Size(100, 20)
        Me.txtYil.TabIndex = 0
        '
        'txtHedef
        '
        Me.txtHedef.Location = New System.Drawing.Point(213, 61)
        Me.txtHedef.Name = "txtHedef"
        Me.txtHedef.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.White
        Me.txtHedef.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtHedef.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtHedef.Properties.ReadOnly = True
        Me.txtHedef.Size = New System.Drawing.Size(114, 20)
        Me.txtHedef.TabIndex = 0
        '
        'txtKaynak
        '
        Me.txtKaynak.Location = New System.Drawing.Point(213, 35)
        Me.txtKaynak.Name = "txtKaynak"
        Me.txtKaynak.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtKaynak.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtKaynak.Size = New System.Drawing.Size(114, 20)
        Me.txtKaynak.TabIndex = 0
        '
        'txtAy
        '
        Me.txtAy.Location = New System.Drawing.Point(42, 35)
        Me.txtAy.Name = "txtAy"
        Me.txtAy.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtAy.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtAy.Size = New System.Drawing.Size(100, 20)
        Me.txtAy.TabIndex = 0
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(0, 93)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(658, 290)
        Me.GridControl1.TabIndex = 1
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.GridView1.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridView1.ColumnPanelRowHeight = 35
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridView1.OptionsView.RowAutoHeight = True
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.OptionsView.ShowIndicator = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Kod"
        Me.GridColumn1.FieldName = "KOD"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "KOD", "{0}")})
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Ünvan"
        Me.GridColumn2.FieldName = "UNVAN"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        Me.GridColumn2.Width = 324
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Kaynak Bakiye"
        Me.GridColumn3.DisplayFormat.FormatString = "n2"
        Me.GridColumn3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn3.FieldName = "BAKIYE1"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 2
        Me.GridColumn3.Width = 93
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Hedef Bakiye"
        Me.GridColumn4.DisplayFormat.FormatString = "n2"
        Me.GridColumn4.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn4.FieldName = "BAKIYE2"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 3
        Me.GridColumn4.Width = 78
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Bakiye Farkı"
        Me.GridColumn5.DisplayFormat.FormatString = "n2"
        Me.GridColumn5.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn5.FieldName = "FARK"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 4
        '
        'FrmFarkList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(658, 383)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.PanelControl1)
        Me.Name = "FrmFarkList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmFarkList"
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.chkDonem.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFark.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYil.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHedef.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKaynak.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtYil As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtAy As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents chkFark As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents chkDonem As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtHedef As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtKaynak As DevExpress.XtraEditors.ComboBoxEdit
End Class

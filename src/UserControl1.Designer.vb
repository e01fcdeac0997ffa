Namespace Global.ZalvoVanUI
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
    Partial Class UserControl1
        Inherits System.Windows.Forms.UserControl

        'UserControl overrides dispose to clean up the component list.
        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            Try
                If disposing AndAlso components IsNot Nothing Then
                    components.Dispose()
                End If
            Finally
                MyBase.Dispose(disposing)
            End Try
        End Sub

        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        <System.Diagnostics.DebuggerStepThrough()>
        Private Sub InitializeComponent()
            Me.components = New System.ComponentModel.Container()
            Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
            Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
            Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
            Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
            Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
            Me.GridControl2 = New DevExpress.XtraGrid.GridControl()
            Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
            Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
            Me.lstHata = New System.Windows.Forms.ListBox()
            Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
            CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SplitContainerControl1.SuspendLayout()
            CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.GroupControl1.SuspendLayout()
            CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.GroupControl2.SuspendLayout()
            CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.GroupControl3.SuspendLayout()
            Me.SuspendLayout()
            '
            'SplitContainerControl1
            '
            Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
            Me.SplitContainerControl1.Horizontal = False
            Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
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
            Me.SplitContainerControl1.Size = New System.Drawing.Size(900, 430)
            Me.SplitContainerControl1.SplitterPosition = 230
            Me.SplitContainerControl1.TabIndex = 0
            Me.SplitContainerControl1.Text = "SplitContainerControl1"
            '
            'GroupControl1
            '
            Me.GroupControl1.Controls.Add(Me.GridControl1)
            Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
            Me.GroupControl1.Location = New System.Drawing.Point(0, 0)
            Me.GroupControl1.Name = "GroupControl1"
            Me.GroupControl1.Size = New System.Drawing.Size(900, 230)
            Me.GroupControl1.TabIndex = 0
            Me.GroupControl1.Text = "Günlük Aktarımlar"
            '
            'GridControl1
            '
            Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
            Me.GridControl1.Location = New System.Drawing.Point(2, 23)
            Me.GridControl1.MainView = Me.GridView1
            Me.GridControl1.Name = "GridControl1"
            Me.GridControl1.Size = New System.Drawing.Size(896, 205)
            Me.GridControl1.TabIndex = 0
            Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
            '
            'GridView1
            '
            Me.GridView1.GridControl = Me.GridControl1
            Me.GridView1.Name = "GridView1"
            Me.GridView1.OptionsBehavior.Editable = False
            Me.GridView1.OptionsView.ShowGroupPanel = False
            '
            'GroupControl2
            '
            Me.GroupControl2.Controls.Add(Me.GridControl2)
            Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Fill
            Me.GroupControl2.Location = New System.Drawing.Point(0, 0)
            Me.GroupControl2.Name = "GroupControl2"
            Me.GroupControl2.Size = New System.Drawing.Size(900, 195)
            Me.GroupControl2.TabIndex = 0
            Me.GroupControl2.Text = "Bekleyen Fişler"
            '
            'GridControl2
            '
            Me.GridControl2.Dock = System.Windows.Forms.DockStyle.Fill
            Me.GridControl2.Location = New System.Drawing.Point(2, 23)
            Me.GridControl2.MainView = Me.GridView2
            Me.GridControl2.Name = "GridControl2"
            Me.GridControl2.Size = New System.Drawing.Size(896, 170)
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
            'GroupControl3
            '
            Me.GroupControl3.Controls.Add(Me.lstHata)
            Me.GroupControl3.Dock = System.Windows.Forms.DockStyle.Bottom
            Me.GroupControl3.Location = New System.Drawing.Point(0, 430)
            Me.GroupControl3.Name = "GroupControl3"
            Me.GroupControl3.Size = New System.Drawing.Size(900, 110)
            Me.GroupControl3.TabIndex = 1
            Me.GroupControl3.Text = "Hatalar"
            Me.GroupControl3.Visible = False
            '
            'lstHata
            '
            Me.lstHata.Dock = System.Windows.Forms.DockStyle.Fill
            Me.lstHata.ForeColor = System.Drawing.Color.DarkRed
            Me.lstHata.HorizontalScrollbar = True
            Me.lstHata.IntegralHeight = False
            Me.lstHata.Location = New System.Drawing.Point(2, 23)
            Me.lstHata.Name = "lstHata"
            Me.lstHata.Size = New System.Drawing.Size(896, 85)
            Me.lstHata.TabIndex = 0
            '
            'Timer1
            '
            Me.Timer1.Interval = 5000
            '
            'UserControl1
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.Controls.Add(Me.SplitContainerControl1)
            Me.Controls.Add(Me.GroupControl3)
            Me.Name = "UserControl1"
            Me.Size = New System.Drawing.Size(900, 540)
            CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
            Me.SplitContainerControl1.ResumeLayout(False)
            CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
            Me.GroupControl1.ResumeLayout(False)
            CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
            Me.GroupControl2.ResumeLayout(False)
            CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
            Me.GroupControl3.ResumeLayout(False)
            Me.ResumeLayout(False)

        End Sub

        Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
        Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
        Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
        Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
        Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
        Friend WithEvents GridControl2 As DevExpress.XtraGrid.GridControl
        Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
        Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
        Friend WithEvents lstHata As System.Windows.Forms.ListBox
        Friend WithEvents Timer1 As System.Windows.Forms.Timer
    End Class
End Namespace

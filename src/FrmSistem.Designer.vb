<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSistem
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions4 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject13 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject15 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject16 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions5 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject17 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject18 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject19 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject20 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions6 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject21 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject22 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject23 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject24 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSistem))
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsirket2 = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.txtObredexSql = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtsirket1 = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.txtsifre = New DevExpress.XtraEditors.TextEdit()
        Me.txtkullanici = New DevExpress.XtraEditors.TextEdit()
        Me.txtmaster = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtservername = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtObredexVt = New DevExpress.XtraEditors.ButtonEdit()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.txtsirket2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtObredexSql.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtsirket1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtsifre.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtkullanici.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtmaster.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtservername.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtObredexVt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(20, 233)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(59, 13)
        Me.LabelControl11.TabIndex = 13
        Me.LabelControl11.Text = "Hedef Şirket"
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(20, 181)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(33, 13)
        Me.LabelControl9.TabIndex = 3
        Me.LabelControl9.Text = "Master"
        '
        'txtsirket2
        '
        Me.txtsirket2.EnterMoveNextControl = True
        Me.txtsirket2.Location = New System.Drawing.Point(164, 230)
        Me.txtsirket2.Name = "txtsirket2"
        Me.txtsirket2.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.txtsirket2.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtsirket2.Properties.Appearance.Options.UseBackColor = True
        Me.txtsirket2.Properties.Appearance.Options.UseForeColor = True
        Me.txtsirket2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", 25, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton Or System.Windows.Forms.Keys.Back Or System.Windows.Forms.Keys.Alt), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtsirket2.Size = New System.Drawing.Size(264, 20)
        Me.txtsirket2.TabIndex = 5
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(20, 124)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(22, 13)
        Me.LabelControl7.TabIndex = 2
        Me.LabelControl7.Text = "Şifre"
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(20, 207)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl8.TabIndex = 3
        Me.LabelControl8.Text = "Kaynak Şirket"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(20, 301)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(72, 13)
        Me.LabelControl4.TabIndex = 2
        Me.LabelControl4.Text = "VeriTabanı SQL"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(20, 98)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl6.TabIndex = 1
        Me.LabelControl6.Text = "Kullanıcı Adı"
        '
        'txtObredexSql
        '
        Me.txtObredexSql.EnterMoveNextControl = True
        Me.txtObredexSql.Location = New System.Drawing.Point(164, 298)
        Me.txtObredexSql.Name = "txtObredexSql"
        Me.txtObredexSql.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.txtObredexSql.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtObredexSql.Properties.Appearance.Options.UseBackColor = True
        Me.txtObredexSql.Properties.Appearance.Options.UseForeColor = True
        Me.txtObredexSql.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", 25, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton Or System.Windows.Forms.Keys.Back Or System.Windows.Forms.Keys.Alt), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtObredexSql.Size = New System.Drawing.Size(264, 20)
        Me.txtObredexSql.TabIndex = 6
        '
        'txtsirket1
        '
        Me.txtsirket1.EnterMoveNextControl = True
        Me.txtsirket1.Location = New System.Drawing.Point(164, 204)
        Me.txtsirket1.Name = "txtsirket1"
        Me.txtsirket1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.txtsirket1.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtsirket1.Properties.Appearance.Options.UseBackColor = True
        Me.txtsirket1.Properties.Appearance.Options.UseForeColor = True
        Me.txtsirket1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", 25, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton Or System.Windows.Forms.Keys.Back Or System.Windows.Forms.Keys.Alt), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtsirket1.Size = New System.Drawing.Size(264, 20)
        Me.txtsirket1.TabIndex = 4
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(20, 72)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(62, 13)
        Me.LabelControl5.TabIndex = 1
        Me.LabelControl5.Text = "Server Name"
        '
        'txtsifre
        '
        Me.txtsifre.EnterMoveNextControl = True
        Me.txtsifre.Location = New System.Drawing.Point(164, 121)
        Me.txtsifre.Name = "txtsifre"
        Me.txtsifre.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtsifre.Size = New System.Drawing.Size(264, 20)
        Me.txtsifre.TabIndex = 2
        '
        'txtkullanici
        '
        Me.txtkullanici.EnterMoveNextControl = True
        Me.txtkullanici.Location = New System.Drawing.Point(164, 95)
        Me.txtkullanici.Name = "txtkullanici"
        Me.txtkullanici.Size = New System.Drawing.Size(264, 20)
        Me.txtkullanici.TabIndex = 1
        '
        'txtmaster
        '
        Me.txtmaster.EnterMoveNextControl = True
        Me.txtmaster.Location = New System.Drawing.Point(164, 178)
        Me.txtmaster.Name = "txtmaster"
        Me.txtmaster.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.txtmaster.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtmaster.Properties.Appearance.Options.UseBackColor = True
        Me.txtmaster.Properties.Appearance.Options.UseForeColor = True
        Me.txtmaster.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", 25, True, True, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton Or System.Windows.Forms.Keys.Back Or System.Windows.Forms.Keys.Alt), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtmaster.Size = New System.Drawing.Size(264, 20)
        Me.txtmaster.TabIndex = 3
        '
        'txtservername
        '
        Me.txtservername.EnterMoveNextControl = True
        Me.txtservername.Location = New System.Drawing.Point(164, 69)
        Me.txtservername.Name = "txtservername"
        Me.txtservername.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", 25, True, True, False, EditorButtonImageOptions5, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtservername.Size = New System.Drawing.Size(264, 20)
        Me.txtservername.TabIndex = 0
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(20, 327)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(84, 13)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "Veritabanı Access"
        '
        'txtObredexVt
        '
        Me.txtObredexVt.Enabled = False
        Me.txtObredexVt.EnterMoveNextControl = True
        Me.txtObredexVt.Location = New System.Drawing.Point(164, 324)
        Me.txtObredexVt.Name = "txtObredexVt"
        Me.txtObredexVt.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.txtObredexVt.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtObredexVt.Properties.Appearance.Options.UseBackColor = True
        Me.txtObredexVt.Properties.Appearance.Options.UseForeColor = True
        Me.txtObredexVt.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", 25, True, True, False, EditorButtonImageOptions6, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton Or System.Windows.Forms.Keys.Back Or System.Windows.Forms.Keys.Alt), SerializableAppearanceObject21, SerializableAppearanceObject22, SerializableAppearanceObject23, SerializableAppearanceObject24, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtObredexVt.Size = New System.Drawing.Size(264, 20)
        Me.txtObredexVt.TabIndex = 6
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.SimpleButton3.ImageOptions.Image = CType(resources.GetObject("SimpleButton3.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton3.Location = New System.Drawing.Point(353, 386)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(75, 35)
        Me.SimpleButton3.TabIndex = 13
        Me.SimpleButton3.Text = "Kapat"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton2.ImageOptions.Image = CType(resources.GetObject("SimpleButton2.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton2.Location = New System.Drawing.Point(272, 386)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(75, 35)
        Me.SimpleButton2.TabIndex = 14
        Me.SimpleButton2.Text = "Kaydet"
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.SeparatorControl1)
        Me.PanelControl1.Controls.Add(Me.LabelControl10)
        Me.PanelControl1.Controls.Add(Me.LabelControl3)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(440, 63)
        Me.PanelControl1.TabIndex = 17
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SeparatorControl1.Location = New System.Drawing.Point(0, 45)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(440, 18)
        Me.SeparatorControl1.TabIndex = 2
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(38, 31)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(285, 13)
        Me.LabelControl10.TabIndex = 1
        Me.LabelControl10.Text = "* Kayıt İşleminden Sonra Program Yeniden Başlatılacaktır ..."
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Calibri", 9.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(12, 12)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(83, 14)
        Me.LabelControl3.TabIndex = 1
        Me.LabelControl3.Text = "Bağlantı Ayarları"
        '
        'FrmSistem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.SimpleButton3
        Me.ClientSize = New System.Drawing.Size(440, 433)
        Me.Controls.Add(Me.LabelControl11)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.LabelControl9)
        Me.Controls.Add(Me.txtsirket2)
        Me.Controls.Add(Me.SimpleButton3)
        Me.Controls.Add(Me.LabelControl7)
        Me.Controls.Add(Me.SimpleButton2)
        Me.Controls.Add(Me.LabelControl8)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.txtservername)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.txtmaster)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.txtkullanici)
        Me.Controls.Add(Me.txtObredexVt)
        Me.Controls.Add(Me.txtsifre)
        Me.Controls.Add(Me.txtObredexSql)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.txtsirket1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.IconOptions.Icon = CType(resources.GetObject("FrmSistem.IconOptions.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSistem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bağlantı Ayarları"
        CType(Me.txtsirket2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtObredexSql.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtsirket1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtsifre.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtkullanici.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtmaster.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtservername.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtObredexVt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Public WithEvents txtservername As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Public WithEvents txtsirket2 As DevExpress.XtraEditors.ButtonEdit
    Public WithEvents txtObredexSql As DevExpress.XtraEditors.ButtonEdit
    Public WithEvents txtsirket1 As DevExpress.XtraEditors.ButtonEdit
    Public WithEvents txtsifre As DevExpress.XtraEditors.TextEdit
    Public WithEvents txtkullanici As DevExpress.XtraEditors.TextEdit
    Public WithEvents txtmaster As DevExpress.XtraEditors.ButtonEdit
    Public WithEvents txtObredexVt As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
End Class

Partial Class FrmParametreler
    Inherits DevExpress.XtraEditors.XtraForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmParametreler))
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.txtfatdeger = New DevExpress.XtraEditors.TextEdit()
        Me.txtfatsaha = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtsirket1 = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtsirket2 = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.txtcabavt = New DevExpress.XtraEditors.ButtonEdit()
        Me.chkkayit1 = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.kaybilkulkod = New DevExpress.XtraEditors.ButtonEdit()
        Me.chkkayit2 = New DevExpress.XtraEditors.CheckEdit()
        Me.grpfatura = New System.Windows.Forms.GroupBox()
        Me.chkfatdurum = New DevExpress.XtraEditors.ToggleSwitch()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.grpmuhfis = New System.Windows.Forms.GroupBox()
        Me.chkmuhdurum = New DevExpress.XtraEditors.ToggleSwitch()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.txtmuhdeger = New DevExpress.XtraEditors.TextEdit()
        Me.txtmuhsaha = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.chksevno2 = New DevExpress.XtraEditors.CheckEdit()
        Me.chksevno1 = New DevExpress.XtraEditors.CheckEdit()
        Me.sevno = New DevExpress.XtraEditors.ButtonEdit()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.chkoto0 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkoto1 = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.LabelControl71 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.chkbankartSil = New DevExpress.XtraEditors.CheckEdit()
        Me.chkstkkartsil = New DevExpress.XtraEditors.CheckEdit()
        Me.chkcarkartsil = New DevExpress.XtraEditors.CheckEdit()
        Me.chkcsnkartSil = New DevExpress.XtraEditors.CheckEdit()
        Me.chkhizkartSil = New DevExpress.XtraEditors.CheckEdit()
        Me.chkkaskartSil = New DevExpress.XtraEditors.CheckEdit()
        Me.chkmuhkartSil = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl40 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.chkbankartdegistir = New DevExpress.XtraEditors.CheckEdit()
        Me.chkstkkartdegistir = New DevExpress.XtraEditors.CheckEdit()
        Me.chkcarkartdegistir = New DevExpress.XtraEditors.CheckEdit()
        Me.chkcsnkartdegistir = New DevExpress.XtraEditors.CheckEdit()
        Me.chkhizkartdegistir = New DevExpress.XtraEditors.CheckEdit()
        Me.chkkaskartdegistir = New DevExpress.XtraEditors.CheckEdit()
        Me.chkmuhkartdegistir = New DevExpress.XtraEditors.CheckEdit()
        Me.chkbankartdurum = New DevExpress.XtraEditors.ToggleSwitch()
        Me.chkstkkartdurum = New DevExpress.XtraEditors.ToggleSwitch()
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl35 = New DevExpress.XtraEditors.LabelControl()
        Me.chkcarkartdurum = New DevExpress.XtraEditors.ToggleSwitch()
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl()
        Me.chkkaskartdurum = New DevExpress.XtraEditors.ToggleSwitch()
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl()
        Me.chkhizkartdurum = New DevExpress.XtraEditors.ToggleSwitch()
        Me.LabelControl34 = New DevExpress.XtraEditors.LabelControl()
        Me.chkcsnkartdurum = New DevExpress.XtraEditors.ToggleSwitch()
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl69 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl()
        Me.chkmuhkartdurum = New DevExpress.XtraEditors.ToggleSwitch()
        Me.LabelControl33 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl68 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl32 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl31 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.LabelControl37 = New DevExpress.XtraEditors.LabelControl()
        Me.kartkayitbilkulkod = New DevExpress.XtraEditors.ButtonEdit()
        Me.chkkartkayit2 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkkartkayit1 = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.chkkartsevno2 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkkartsevno1 = New DevExpress.XtraEditors.CheckEdit()
        Me.kartsevno = New DevExpress.XtraEditors.ButtonEdit()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.grpbanfis = New System.Windows.Forms.GroupBox()
        Me.chkbandurum = New DevExpress.XtraEditors.ToggleSwitch()
        Me.LabelControl48 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl49 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl50 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl51 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl52 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl53 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl54 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl55 = New DevExpress.XtraEditors.LabelControl()
        Me.txtbandeger = New DevExpress.XtraEditors.TextEdit()
        Me.txtbansaha = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.grpcarfis = New System.Windows.Forms.GroupBox()
        Me.chkcarfisdurum = New DevExpress.XtraEditors.ToggleSwitch()
        Me.LabelControl38 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl39 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl63 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl64 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl65 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl66 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl67 = New DevExpress.XtraEditors.LabelControl()
        Me.txtcarfisdeger = New DevExpress.XtraEditors.TextEdit()
        Me.txtcarfissaha = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.grpcsnfis = New System.Windows.Forms.GroupBox()
        Me.chkcsndurum = New DevExpress.XtraEditors.ToggleSwitch()
        Me.LabelControl41 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl42 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl43 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl44 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl45 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl46 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl47 = New DevExpress.XtraEditors.LabelControl()
        Me.txtcsndeger = New DevExpress.XtraEditors.TextEdit()
        Me.txtcsnsaha = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.grpkasfis = New System.Windows.Forms.GroupBox()
        Me.chkkasdurum = New DevExpress.XtraEditors.ToggleSwitch()
        Me.LabelControl56 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl57 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl58 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl59 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl60 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl61 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl62 = New DevExpress.XtraEditors.LabelControl()
        Me.txtkasdeger = New DevExpress.XtraEditors.TextEdit()
        Me.txtkassaha = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        CType(Me.txtfatdeger.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtfatsaha.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtsirket1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtsirket2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.txtcabavt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkkayit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.kaybilkulkod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkkayit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpfatura.SuspendLayout()
        CType(Me.chkfatdurum.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpmuhfis.SuspendLayout()
        CType(Me.chkmuhdurum.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtmuhdeger.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtmuhsaha.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.chksevno2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chksevno1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sevno.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.chkoto0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkoto1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.chkbankartSil.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkstkkartsil.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkcarkartsil.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkcsnkartSil.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkhizkartSil.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkkaskartSil.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkmuhkartSil.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.chkbankartdegistir.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkstkkartdegistir.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkcarkartdegistir.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkcsnkartdegistir.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkhizkartdegistir.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkkaskartdegistir.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkmuhkartdegistir.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkbankartdurum.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkstkkartdurum.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkcarkartdurum.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkkaskartdurum.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkhizkartdurum.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkcsnkartdurum.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkmuhkartdurum.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        CType(Me.kartkayitbilkulkod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkkartkayit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkkartkayit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox11.SuspendLayout()
        CType(Me.chkkartsevno2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkkartsevno1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.kartsevno.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        Me.grpbanfis.SuspendLayout()
        CType(Me.chkbandurum.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtbandeger.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtbansaha.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpcarfis.SuspendLayout()
        CType(Me.chkcarfisdurum.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarfisdeger.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarfissaha.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpcsnfis.SuspendLayout()
        CType(Me.chkcsndurum.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcsndeger.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcsnsaha.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpkasfis.SuspendLayout()
        CType(Me.chkkasdurum.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtkasdeger.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtkassaha.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(15, 48)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(63, 13)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "Sahası Seçimi"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(108, 48)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(4, 13)
        Me.LabelControl2.TabIndex = 1
        Me.LabelControl2.Text = ":"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(15, 48)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl3.TabIndex = 1
        Me.LabelControl3.Text = "Değer"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(108, 74)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(4, 13)
        Me.LabelControl4.TabIndex = 1
        Me.LabelControl4.Text = ":"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Calibri", 7.5!)
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(15, 97)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(175, 13)
        Me.LabelControl5.TabIndex = 2
        Me.LabelControl5.Text = "*Aktarım Yapılacak Faturaların Kriter Bilgileri"
        '
        'txtfatdeger
        '
        Me.txtfatdeger.EnterMoveNextControl = True
        Me.txtfatdeger.Location = New System.Drawing.Point(118, 71)
        Me.txtfatdeger.Name = "txtfatdeger"
        Me.txtfatdeger.Size = New System.Drawing.Size(141, 20)
        Me.txtfatdeger.TabIndex = 3
        '
        'txtfatsaha
        '
        Me.txtfatsaha.EditValue = "Özel Kod 1"
        Me.txtfatsaha.EnterMoveNextControl = True
        Me.txtfatsaha.Location = New System.Drawing.Point(118, 45)
        Me.txtfatsaha.Name = "txtfatsaha"
        Me.txtfatsaha.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtfatsaha.Properties.Items.AddRange(New Object() {"Özel Kod 1", "Özel Kod 2", "Özel Kod 3", "Açıklama 1", "Açıklama 2", "Açıklama 3"})
        Me.txtfatsaha.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtfatsaha.Size = New System.Drawing.Size(141, 20)
        Me.txtfatsaha.TabIndex = 4
        '
        'txtsirket1
        '
        Me.txtsirket1.EnterMoveNextControl = True
        Me.txtsirket1.Location = New System.Drawing.Point(108, 24)
        Me.txtsirket1.Name = "txtsirket1"
        Me.txtsirket1.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
        Me.txtsirket1.Properties.Appearance.Options.UseBackColor = True
        Me.txtsirket1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton Or System.Windows.Forms.Keys.Back Or System.Windows.Forms.Keys.Alt), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtsirket1.Properties.ReadOnly = True
        Me.txtsirket1.Size = New System.Drawing.Size(186, 20)
        Me.txtsirket1.TabIndex = 5
        '
        'txtsirket2
        '
        Me.txtsirket2.EnterMoveNextControl = True
        Me.txtsirket2.Location = New System.Drawing.Point(108, 50)
        Me.txtsirket2.Name = "txtsirket2"
        Me.txtsirket2.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
        Me.txtsirket2.Properties.Appearance.Options.UseBackColor = True
        Me.txtsirket2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton Or System.Windows.Forms.Keys.Back Or System.Windows.Forms.Keys.Alt), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtsirket2.Properties.ReadOnly = True
        Me.txtsirket2.Size = New System.Drawing.Size(186, 20)
        Me.txtsirket2.TabIndex = 5
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(98, 27)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(4, 13)
        Me.LabelControl7.TabIndex = 1
        Me.LabelControl7.Text = ":"
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(6, 53)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(59, 13)
        Me.LabelControl8.TabIndex = 1
        Me.LabelControl8.Text = "Hedef Şirket"
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(98, 53)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(4, 13)
        Me.LabelControl9.TabIndex = 1
        Me.LabelControl9.Text = ":"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LabelControl6)
        Me.GroupBox1.Controls.Add(Me.txtsirket2)
        Me.GroupBox1.Controls.Add(Me.LabelControl8)
        Me.GroupBox1.Controls.Add(Me.txtsirket1)
        Me.GroupBox1.Controls.Add(Me.LabelControl7)
        Me.GroupBox1.Controls.Add(Me.LabelControl9)
        Me.GroupBox1.Location = New System.Drawing.Point(690, 93)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(300, 86)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Şirket Seçimi"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(6, 27)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl6.TabIndex = 1
        Me.LabelControl6.Text = "Kaynak Şirket"
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(788, 212)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(4, 13)
        Me.LabelControl10.TabIndex = 1
        Me.LabelControl10.Text = ":"
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(696, 212)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(92, 13)
        Me.LabelControl11.TabIndex = 1
        Me.LabelControl11.Text = "Aktarım Veri Tabanı"
        '
        'txtcabavt
        '
        Me.txtcabavt.EnterMoveNextControl = True
        Me.txtcabavt.Location = New System.Drawing.Point(798, 209)
        Me.txtcabavt.Name = "txtcabavt"
        Me.txtcabavt.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
        Me.txtcabavt.Properties.Appearance.Options.UseBackColor = True
        Me.txtcabavt.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton Or System.Windows.Forms.Keys.Back Or System.Windows.Forms.Keys.Alt), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtcabavt.Properties.ReadOnly = True
        Me.txtcabavt.Size = New System.Drawing.Size(186, 20)
        Me.txtcabavt.TabIndex = 5
        '
        'chkkayit1
        '
        Me.chkkayit1.EditValue = True
        Me.chkkayit1.EnterMoveNextControl = True
        Me.chkkayit1.Location = New System.Drawing.Point(6, 20)
        Me.chkkayit1.Name = "chkkayit1"
        Me.chkkayit1.Properties.Caption = "Ekrandaki Bilgiyi Kullan"
        Me.chkkayit1.Size = New System.Drawing.Size(137, 20)
        Me.chkkayit1.TabIndex = 8
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.LabelControl23)
        Me.GroupBox2.Controls.Add(Me.LabelControl22)
        Me.GroupBox2.Controls.Add(Me.kaybilkulkod)
        Me.GroupBox2.Controls.Add(Me.chkkayit2)
        Me.GroupBox2.Controls.Add(Me.chkkayit1)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 24)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(323, 105)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Kayıt Bilgisi"
        '
        'LabelControl23
        '
        Me.LabelControl23.Appearance.Font = New System.Drawing.Font("Calibri", 7.5!)
        Me.LabelControl23.Appearance.Options.UseFont = True
        Me.LabelControl23.Location = New System.Drawing.Point(171, 52)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(147, 13)
        Me.LabelControl23.TabIndex = 10
        Me.LabelControl23.Text = "*Tarih ve Saat Sistemden Kullanılır ..."
        '
        'LabelControl22
        '
        Me.LabelControl22.Location = New System.Drawing.Point(6, 50)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(49, 13)
        Me.LabelControl22.TabIndex = 10
        Me.LabelControl22.Text = "Pers.Kodu"
        '
        'kaybilkulkod
        '
        Me.kaybilkulkod.EnterMoveNextControl = True
        Me.kaybilkulkod.Location = New System.Drawing.Point(66, 47)
        Me.kaybilkulkod.Name = "kaybilkulkod"
        Me.kaybilkulkod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton Or System.Windows.Forms.Keys.Back Or System.Windows.Forms.Keys.Alt), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.kaybilkulkod.Size = New System.Drawing.Size(100, 20)
        Me.kaybilkulkod.TabIndex = 9
        '
        'chkkayit2
        '
        Me.chkkayit2.EnterMoveNextControl = True
        Me.chkkayit2.Location = New System.Drawing.Point(6, 75)
        Me.chkkayit2.Name = "chkkayit2"
        Me.chkkayit2.Properties.Caption = "Kaynak Fişten Al"
        Me.chkkayit2.Size = New System.Drawing.Size(129, 20)
        Me.chkkayit2.TabIndex = 8
        '
        'grpfatura
        '
        Me.grpfatura.Controls.Add(Me.chkfatdurum)
        Me.grpfatura.Controls.Add(Me.LabelControl20)
        Me.grpfatura.Controls.Add(Me.LabelControl1)
        Me.grpfatura.Controls.Add(Me.LabelControl21)
        Me.grpfatura.Controls.Add(Me.LabelControl3)
        Me.grpfatura.Controls.Add(Me.LabelControl2)
        Me.grpfatura.Controls.Add(Me.LabelControl19)
        Me.grpfatura.Controls.Add(Me.LabelControl4)
        Me.grpfatura.Controls.Add(Me.LabelControl5)
        Me.grpfatura.Controls.Add(Me.txtfatdeger)
        Me.grpfatura.Controls.Add(Me.txtfatsaha)
        Me.grpfatura.Location = New System.Drawing.Point(4, 10)
        Me.grpfatura.Name = "grpfatura"
        Me.grpfatura.Size = New System.Drawing.Size(292, 118)
        Me.grpfatura.TabIndex = 10
        Me.grpfatura.TabStop = False
        Me.grpfatura.Text = "Fatura Aktarım Bilgisi"
        '
        'chkfatdurum
        '
        Me.chkfatdurum.EnterMoveNextControl = True
        Me.chkfatdurum.Location = New System.Drawing.Point(118, 18)
        Me.chkfatdurum.Name = "chkfatdurum"
        Me.chkfatdurum.Properties.OffText = "Pasif"
        Me.chkfatdurum.Properties.OnText = "Aktif"
        Me.chkfatdurum.Size = New System.Drawing.Size(141, 18)
        Me.chkfatdurum.TabIndex = 5
        '
        'LabelControl20
        '
        Me.LabelControl20.Location = New System.Drawing.Point(15, 23)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl20.TabIndex = 1
        Me.LabelControl20.Text = "Durumu"
        '
        'LabelControl21
        '
        Me.LabelControl21.Location = New System.Drawing.Point(15, 74)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl21.TabIndex = 1
        Me.LabelControl21.Text = "Değer"
        '
        'LabelControl19
        '
        Me.LabelControl19.Location = New System.Drawing.Point(108, 23)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(4, 13)
        Me.LabelControl19.TabIndex = 1
        Me.LabelControl19.Text = ":"
        '
        'grpmuhfis
        '
        Me.grpmuhfis.Controls.Add(Me.chkmuhdurum)
        Me.grpmuhfis.Controls.Add(Me.LabelControl18)
        Me.grpmuhfis.Controls.Add(Me.LabelControl12)
        Me.grpmuhfis.Controls.Add(Me.LabelControl13)
        Me.grpmuhfis.Controls.Add(Me.LabelControl17)
        Me.grpmuhfis.Controls.Add(Me.LabelControl14)
        Me.grpmuhfis.Controls.Add(Me.LabelControl15)
        Me.grpmuhfis.Controls.Add(Me.LabelControl16)
        Me.grpmuhfis.Controls.Add(Me.txtmuhdeger)
        Me.grpmuhfis.Controls.Add(Me.txtmuhsaha)
        Me.grpmuhfis.Location = New System.Drawing.Point(5, 132)
        Me.grpmuhfis.Name = "grpmuhfis"
        Me.grpmuhfis.Size = New System.Drawing.Size(292, 115)
        Me.grpmuhfis.TabIndex = 10
        Me.grpmuhfis.TabStop = False
        Me.grpmuhfis.Text = "Muhasebe Aktarım Bilgisi"
        '
        'chkmuhdurum
        '
        Me.chkmuhdurum.EnterMoveNextControl = True
        Me.chkmuhdurum.Location = New System.Drawing.Point(117, 17)
        Me.chkmuhdurum.Name = "chkmuhdurum"
        Me.chkmuhdurum.Properties.OffText = "Pasif"
        Me.chkmuhdurum.Properties.OnText = "Aktif"
        Me.chkmuhdurum.Size = New System.Drawing.Size(141, 18)
        Me.chkmuhdurum.TabIndex = 5
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(14, 22)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl18.TabIndex = 1
        Me.LabelControl18.Text = "Durumu"
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(14, 47)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(63, 13)
        Me.LabelControl12.TabIndex = 1
        Me.LabelControl12.Text = "Sahası Seçimi"
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(14, 73)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl13.TabIndex = 1
        Me.LabelControl13.Text = "Değer"
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(107, 22)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(4, 13)
        Me.LabelControl17.TabIndex = 1
        Me.LabelControl17.Text = ":"
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(107, 47)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(4, 13)
        Me.LabelControl14.TabIndex = 1
        Me.LabelControl14.Text = ":"
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(107, 73)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(4, 13)
        Me.LabelControl15.TabIndex = 1
        Me.LabelControl15.Text = ":"
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("Calibri", 7.5!)
        Me.LabelControl16.Appearance.Options.UseFont = True
        Me.LabelControl16.Location = New System.Drawing.Point(14, 96)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(188, 13)
        Me.LabelControl16.TabIndex = 2
        Me.LabelControl16.Text = "*Aktarım Yapılacak Muhasebe Fiş Kriter Bilgileri"
        '
        'txtmuhdeger
        '
        Me.txtmuhdeger.EnterMoveNextControl = True
        Me.txtmuhdeger.Location = New System.Drawing.Point(117, 70)
        Me.txtmuhdeger.Name = "txtmuhdeger"
        Me.txtmuhdeger.Size = New System.Drawing.Size(141, 20)
        Me.txtmuhdeger.TabIndex = 3
        '
        'txtmuhsaha
        '
        Me.txtmuhsaha.EditValue = "Özel Kod 1"
        Me.txtmuhsaha.EnterMoveNextControl = True
        Me.txtmuhsaha.Location = New System.Drawing.Point(117, 44)
        Me.txtmuhsaha.Name = "txtmuhsaha"
        Me.txtmuhsaha.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtmuhsaha.Properties.Items.AddRange(New Object() {"Özel Kod 1", "Özel Kod 2", "Özel Kod 3"})
        Me.txtmuhsaha.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtmuhsaha.Size = New System.Drawing.Size(141, 20)
        Me.txtmuhsaha.TabIndex = 4
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.chksevno2)
        Me.GroupBox5.Controls.Add(Me.chksevno1)
        Me.GroupBox5.Controls.Add(Me.sevno)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 145)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(323, 86)
        Me.GroupBox5.TabIndex = 9
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Seviye No"
        '
        'chksevno2
        '
        Me.chksevno2.EnterMoveNextControl = True
        Me.chksevno2.Location = New System.Drawing.Point(6, 48)
        Me.chksevno2.Name = "chksevno2"
        Me.chksevno2.Properties.Caption = "Kaynak Fişten Al"
        Me.chksevno2.Size = New System.Drawing.Size(129, 20)
        Me.chksevno2.TabIndex = 8
        '
        'chksevno1
        '
        Me.chksevno1.Location = New System.Drawing.Point(6, 22)
        Me.chksevno1.Name = "chksevno1"
        Me.chksevno1.Properties.Caption = "Ekrandaki Bilgiyi Kullan"
        Me.chksevno1.Size = New System.Drawing.Size(137, 20)
        Me.chksevno1.TabIndex = 8
        '
        'sevno
        '
        Me.sevno.EnterMoveNextControl = True
        Me.sevno.Location = New System.Drawing.Point(149, 22)
        Me.sevno.Name = "sevno"
        Me.sevno.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, EditorButtonImageOptions5, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton Or System.Windows.Forms.Keys.Back Or System.Windows.Forms.Keys.Alt), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.sevno.Properties.Mask.BeepOnError = True
        Me.sevno.Properties.Mask.EditMask = "d"
        Me.sevno.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.sevno.Properties.NullText = "1"
        Me.sevno.Size = New System.Drawing.Size(72, 20)
        Me.sevno.TabIndex = 3
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.GroupBox2)
        Me.GroupBox6.Controls.Add(Me.GroupBox5)
        Me.GroupBox6.Location = New System.Drawing.Point(311, 253)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(336, 237)
        Me.GroupBox6.TabIndex = 11
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Hedef Fiş"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.chkoto0)
        Me.GroupBox7.Controls.Add(Me.chkoto1)
        Me.GroupBox7.Location = New System.Drawing.Point(690, 33)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(300, 54)
        Me.GroupBox7.TabIndex = 9
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Açılışta Otomatik Çalış"
        '
        'chkoto0
        '
        Me.chkoto0.EnterMoveNextControl = True
        Me.chkoto0.Location = New System.Drawing.Point(151, 22)
        Me.chkoto0.Name = "chkoto0"
        Me.chkoto0.Properties.Caption = "Hayır"
        Me.chkoto0.Size = New System.Drawing.Size(95, 20)
        Me.chkoto0.TabIndex = 8
        '
        'chkoto1
        '
        Me.chkoto1.EditValue = True
        Me.chkoto1.EnterMoveNextControl = True
        Me.chkoto1.Location = New System.Drawing.Point(10, 22)
        Me.chkoto1.Name = "chkoto1"
        Me.chkoto1.Properties.Caption = "Evet"
        Me.chkoto1.Size = New System.Drawing.Size(106, 20)
        Me.chkoto1.TabIndex = 8
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.LabelControl71)
        Me.GroupBox8.Controls.Add(Me.PanelControl2)
        Me.GroupBox8.Controls.Add(Me.LabelControl40)
        Me.GroupBox8.Controls.Add(Me.PanelControl1)
        Me.GroupBox8.Controls.Add(Me.chkbankartdurum)
        Me.GroupBox8.Controls.Add(Me.chkstkkartdurum)
        Me.GroupBox8.Controls.Add(Me.LabelControl24)
        Me.GroupBox8.Controls.Add(Me.LabelControl35)
        Me.GroupBox8.Controls.Add(Me.chkcarkartdurum)
        Me.GroupBox8.Controls.Add(Me.LabelControl25)
        Me.GroupBox8.Controls.Add(Me.LabelControl28)
        Me.GroupBox8.Controls.Add(Me.chkkaskartdurum)
        Me.GroupBox8.Controls.Add(Me.LabelControl29)
        Me.GroupBox8.Controls.Add(Me.chkhizkartdurum)
        Me.GroupBox8.Controls.Add(Me.LabelControl34)
        Me.GroupBox8.Controls.Add(Me.chkcsnkartdurum)
        Me.GroupBox8.Controls.Add(Me.LabelControl27)
        Me.GroupBox8.Controls.Add(Me.LabelControl69)
        Me.GroupBox8.Controls.Add(Me.LabelControl26)
        Me.GroupBox8.Controls.Add(Me.chkmuhkartdurum)
        Me.GroupBox8.Controls.Add(Me.LabelControl33)
        Me.GroupBox8.Controls.Add(Me.LabelControl68)
        Me.GroupBox8.Controls.Add(Me.LabelControl32)
        Me.GroupBox8.Controls.Add(Me.LabelControl31)
        Me.GroupBox8.Controls.Add(Me.LabelControl30)
        Me.GroupBox8.Location = New System.Drawing.Point(11, 13)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(351, 277)
        Me.GroupBox8.TabIndex = 12
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Kart Aktarım Bilgisi"
        '
        'LabelControl71
        '
        Me.LabelControl71.Location = New System.Drawing.Point(300, 13)
        Me.LabelControl71.Name = "LabelControl71"
        Me.LabelControl71.Size = New System.Drawing.Size(10, 13)
        Me.LabelControl71.TabIndex = 7
        Me.LabelControl71.Text = "Sil"
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.chkbankartSil)
        Me.PanelControl2.Controls.Add(Me.chkstkkartsil)
        Me.PanelControl2.Controls.Add(Me.chkcarkartsil)
        Me.PanelControl2.Controls.Add(Me.chkcsnkartSil)
        Me.PanelControl2.Controls.Add(Me.chkhizkartSil)
        Me.PanelControl2.Controls.Add(Me.chkkaskartSil)
        Me.PanelControl2.Controls.Add(Me.chkmuhkartSil)
        Me.PanelControl2.Location = New System.Drawing.Point(270, 21)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(74, 247)
        Me.PanelControl2.TabIndex = 8
        '
        'chkbankartSil
        '
        Me.chkbankartSil.EnterMoveNextControl = True
        Me.chkbankartSil.Location = New System.Drawing.Point(5, 177)
        Me.chkbankartSil.Name = "chkbankartSil"
        Me.chkbankartSil.Properties.Caption = "Uygula"
        Me.chkbankartSil.Size = New System.Drawing.Size(64, 20)
        Me.chkbankartSil.TabIndex = 8
        '
        'chkstkkartsil
        '
        Me.chkstkkartsil.EnterMoveNextControl = True
        Me.chkstkkartsil.Location = New System.Drawing.Point(5, 8)
        Me.chkstkkartsil.Name = "chkstkkartsil"
        Me.chkstkkartsil.Properties.Caption = "Uygula"
        Me.chkstkkartsil.Size = New System.Drawing.Size(64, 20)
        Me.chkstkkartsil.TabIndex = 8
        '
        'chkcarkartsil
        '
        Me.chkcarkartsil.EnterMoveNextControl = True
        Me.chkcarkartsil.Location = New System.Drawing.Point(5, 41)
        Me.chkcarkartsil.Name = "chkcarkartsil"
        Me.chkcarkartsil.Properties.Caption = "Uygula"
        Me.chkcarkartsil.Size = New System.Drawing.Size(64, 20)
        Me.chkcarkartsil.TabIndex = 8
        '
        'chkcsnkartSil
        '
        Me.chkcsnkartSil.EnterMoveNextControl = True
        Me.chkcsnkartSil.Location = New System.Drawing.Point(5, 109)
        Me.chkcsnkartSil.Name = "chkcsnkartSil"
        Me.chkcsnkartSil.Properties.Caption = "Uygula"
        Me.chkcsnkartSil.Size = New System.Drawing.Size(64, 20)
        Me.chkcsnkartSil.TabIndex = 8
        '
        'chkhizkartSil
        '
        Me.chkhizkartSil.EnterMoveNextControl = True
        Me.chkhizkartSil.Location = New System.Drawing.Point(5, 212)
        Me.chkhizkartSil.Name = "chkhizkartSil"
        Me.chkhizkartSil.Properties.Caption = "Uygula"
        Me.chkhizkartSil.Size = New System.Drawing.Size(64, 20)
        Me.chkhizkartSil.TabIndex = 8
        '
        'chkkaskartSil
        '
        Me.chkkaskartSil.EnterMoveNextControl = True
        Me.chkkaskartSil.Location = New System.Drawing.Point(5, 143)
        Me.chkkaskartSil.Name = "chkkaskartSil"
        Me.chkkaskartSil.Properties.Caption = "Uygula"
        Me.chkkaskartSil.Size = New System.Drawing.Size(64, 20)
        Me.chkkaskartSil.TabIndex = 8
        '
        'chkmuhkartSil
        '
        Me.chkmuhkartSil.EnterMoveNextControl = True
        Me.chkmuhkartSil.Location = New System.Drawing.Point(5, 75)
        Me.chkmuhkartSil.Name = "chkmuhkartSil"
        Me.chkmuhkartSil.Properties.Caption = "Uygula"
        Me.chkmuhkartSil.Size = New System.Drawing.Size(64, 20)
        Me.chkmuhkartSil.TabIndex = 8
        '
        'LabelControl40
        '
        Me.LabelControl40.Location = New System.Drawing.Point(210, 13)
        Me.LabelControl40.Name = "LabelControl40"
        Me.LabelControl40.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl40.TabIndex = 0
        Me.LabelControl40.Text = "Değişiklik"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.chkbankartdegistir)
        Me.PanelControl1.Controls.Add(Me.chkstkkartdegistir)
        Me.PanelControl1.Controls.Add(Me.chkcarkartdegistir)
        Me.PanelControl1.Controls.Add(Me.chkcsnkartdegistir)
        Me.PanelControl1.Controls.Add(Me.chkhizkartdegistir)
        Me.PanelControl1.Controls.Add(Me.chkkaskartdegistir)
        Me.PanelControl1.Controls.Add(Me.chkmuhkartdegistir)
        Me.PanelControl1.Location = New System.Drawing.Point(193, 21)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(74, 247)
        Me.PanelControl1.TabIndex = 6
        '
        'chkbankartdegistir
        '
        Me.chkbankartdegistir.EnterMoveNextControl = True
        Me.chkbankartdegistir.Location = New System.Drawing.Point(5, 177)
        Me.chkbankartdegistir.Name = "chkbankartdegistir"
        Me.chkbankartdegistir.Properties.Caption = "Uygula"
        Me.chkbankartdegistir.Size = New System.Drawing.Size(64, 20)
        Me.chkbankartdegistir.TabIndex = 8
        '
        'chkstkkartdegistir
        '
        Me.chkstkkartdegistir.EnterMoveNextControl = True
        Me.chkstkkartdegistir.Location = New System.Drawing.Point(5, 8)
        Me.chkstkkartdegistir.Name = "chkstkkartdegistir"
        Me.chkstkkartdegistir.Properties.Caption = "Uygula"
        Me.chkstkkartdegistir.Size = New System.Drawing.Size(64, 20)
        Me.chkstkkartdegistir.TabIndex = 8
        '
        'chkcarkartdegistir
        '
        Me.chkcarkartdegistir.EnterMoveNextControl = True
        Me.chkcarkartdegistir.Location = New System.Drawing.Point(5, 41)
        Me.chkcarkartdegistir.Name = "chkcarkartdegistir"
        Me.chkcarkartdegistir.Properties.Caption = "Uygula"
        Me.chkcarkartdegistir.Size = New System.Drawing.Size(64, 20)
        Me.chkcarkartdegistir.TabIndex = 8
        '
        'chkcsnkartdegistir
        '
        Me.chkcsnkartdegistir.EnterMoveNextControl = True
        Me.chkcsnkartdegistir.Location = New System.Drawing.Point(5, 109)
        Me.chkcsnkartdegistir.Name = "chkcsnkartdegistir"
        Me.chkcsnkartdegistir.Properties.Caption = "Uygula"
        Me.chkcsnkartdegistir.Size = New System.Drawing.Size(64, 20)
        Me.chkcsnkartdegistir.TabIndex = 8
        '
        'chkhizkartdegistir
        '
        Me.chkhizkartdegistir.EnterMoveNextControl = True
        Me.chkhizkartdegistir.Location = New System.Drawing.Point(5, 212)
        Me.chkhizkartdegistir.Name = "chkhizkartdegistir"
        Me.chkhizkartdegistir.Properties.Caption = "Uygula"
        Me.chkhizkartdegistir.Size = New System.Drawing.Size(64, 20)
        Me.chkhizkartdegistir.TabIndex = 8
        '
        'chkkaskartdegistir
        '
        Me.chkkaskartdegistir.EnterMoveNextControl = True
        Me.chkkaskartdegistir.Location = New System.Drawing.Point(5, 143)
        Me.chkkaskartdegistir.Name = "chkkaskartdegistir"
        Me.chkkaskartdegistir.Properties.Caption = "Uygula"
        Me.chkkaskartdegistir.Size = New System.Drawing.Size(64, 20)
        Me.chkkaskartdegistir.TabIndex = 8
        '
        'chkmuhkartdegistir
        '
        Me.chkmuhkartdegistir.EnterMoveNextControl = True
        Me.chkmuhkartdegistir.Location = New System.Drawing.Point(5, 75)
        Me.chkmuhkartdegistir.Name = "chkmuhkartdegistir"
        Me.chkmuhkartdegistir.Properties.Caption = "Uygula"
        Me.chkmuhkartdegistir.Size = New System.Drawing.Size(64, 20)
        Me.chkmuhkartdegistir.TabIndex = 8
        '
        'chkbankartdurum
        '
        Me.chkbankartdurum.EnterMoveNextControl = True
        Me.chkbankartdurum.Location = New System.Drawing.Point(108, 199)
        Me.chkbankartdurum.Name = "chkbankartdurum"
        Me.chkbankartdurum.Properties.OffText = "Pasif"
        Me.chkbankartdurum.Properties.OnText = "Aktif"
        Me.chkbankartdurum.Size = New System.Drawing.Size(95, 18)
        Me.chkbankartdurum.TabIndex = 5
        '
        'chkstkkartdurum
        '
        Me.chkstkkartdurum.EnterMoveNextControl = True
        Me.chkstkkartdurum.Location = New System.Drawing.Point(108, 30)
        Me.chkstkkartdurum.Name = "chkstkkartdurum"
        Me.chkstkkartdurum.Properties.OffText = "Pasif"
        Me.chkstkkartdurum.Properties.OnText = "Aktif"
        Me.chkstkkartdurum.Size = New System.Drawing.Size(95, 18)
        Me.chkstkkartdurum.TabIndex = 5
        '
        'LabelControl24
        '
        Me.LabelControl24.Location = New System.Drawing.Point(9, 35)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(46, 13)
        Me.LabelControl24.TabIndex = 0
        Me.LabelControl24.Text = "Stok Kartı"
        '
        'LabelControl35
        '
        Me.LabelControl35.Location = New System.Drawing.Point(9, 204)
        Me.LabelControl35.Name = "LabelControl35"
        Me.LabelControl35.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl35.TabIndex = 0
        Me.LabelControl35.Text = "Banka Kartı"
        '
        'chkcarkartdurum
        '
        Me.chkcarkartdurum.EnterMoveNextControl = True
        Me.chkcarkartdurum.Location = New System.Drawing.Point(108, 63)
        Me.chkcarkartdurum.Name = "chkcarkartdurum"
        Me.chkcarkartdurum.Properties.OffText = "Pasif"
        Me.chkcarkartdurum.Properties.OnText = "Aktif"
        Me.chkcarkartdurum.Size = New System.Drawing.Size(95, 18)
        Me.chkcarkartdurum.TabIndex = 5
        '
        'LabelControl25
        '
        Me.LabelControl25.Location = New System.Drawing.Point(98, 35)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(4, 13)
        Me.LabelControl25.TabIndex = 1
        Me.LabelControl25.Text = ":"
        '
        'LabelControl28
        '
        Me.LabelControl28.Location = New System.Drawing.Point(98, 68)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(4, 13)
        Me.LabelControl28.TabIndex = 1
        Me.LabelControl28.Text = ":"
        '
        'chkkaskartdurum
        '
        Me.chkkaskartdurum.EnterMoveNextControl = True
        Me.chkkaskartdurum.Location = New System.Drawing.Point(108, 165)
        Me.chkkaskartdurum.Name = "chkkaskartdurum"
        Me.chkkaskartdurum.Properties.OffText = "Pasif"
        Me.chkkaskartdurum.Properties.OnText = "Aktif"
        Me.chkkaskartdurum.Size = New System.Drawing.Size(95, 18)
        Me.chkkaskartdurum.TabIndex = 5
        '
        'LabelControl29
        '
        Me.LabelControl29.Location = New System.Drawing.Point(9, 68)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl29.TabIndex = 0
        Me.LabelControl29.Text = "Cari Kartı"
        '
        'chkhizkartdurum
        '
        Me.chkhizkartdurum.EnterMoveNextControl = True
        Me.chkhizkartdurum.Location = New System.Drawing.Point(108, 234)
        Me.chkhizkartdurum.Name = "chkhizkartdurum"
        Me.chkhizkartdurum.Properties.OffText = "Pasif"
        Me.chkhizkartdurum.Properties.OnText = "Aktif"
        Me.chkhizkartdurum.Size = New System.Drawing.Size(95, 18)
        Me.chkhizkartdurum.TabIndex = 5
        '
        'LabelControl34
        '
        Me.LabelControl34.Location = New System.Drawing.Point(9, 170)
        Me.LabelControl34.Name = "LabelControl34"
        Me.LabelControl34.Size = New System.Drawing.Size(48, 13)
        Me.LabelControl34.TabIndex = 0
        Me.LabelControl34.Text = "Kasa Kartı"
        '
        'chkcsnkartdurum
        '
        Me.chkcsnkartdurum.EnterMoveNextControl = True
        Me.chkcsnkartdurum.Location = New System.Drawing.Point(108, 131)
        Me.chkcsnkartdurum.Name = "chkcsnkartdurum"
        Me.chkcsnkartdurum.Properties.OffText = "Pasif"
        Me.chkcsnkartdurum.Properties.OnText = "Aktif"
        Me.chkcsnkartdurum.Size = New System.Drawing.Size(95, 18)
        Me.chkcsnkartdurum.TabIndex = 5
        '
        'LabelControl27
        '
        Me.LabelControl27.Location = New System.Drawing.Point(9, 239)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl27.TabIndex = 0
        Me.LabelControl27.Text = "Hizmet Kartı"
        '
        'LabelControl69
        '
        Me.LabelControl69.Location = New System.Drawing.Point(9, 136)
        Me.LabelControl69.Name = "LabelControl69"
        Me.LabelControl69.Size = New System.Drawing.Size(75, 13)
        Me.LabelControl69.TabIndex = 0
        Me.LabelControl69.Text = "Çek/Senet Kartı"
        '
        'LabelControl26
        '
        Me.LabelControl26.Location = New System.Drawing.Point(98, 239)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(4, 13)
        Me.LabelControl26.TabIndex = 1
        Me.LabelControl26.Text = ":"
        '
        'chkmuhkartdurum
        '
        Me.chkmuhkartdurum.EnterMoveNextControl = True
        Me.chkmuhkartdurum.Location = New System.Drawing.Point(108, 97)
        Me.chkmuhkartdurum.Name = "chkmuhkartdurum"
        Me.chkmuhkartdurum.Properties.OffText = "Pasif"
        Me.chkmuhkartdurum.Properties.OnText = "Aktif"
        Me.chkmuhkartdurum.Size = New System.Drawing.Size(95, 18)
        Me.chkmuhkartdurum.TabIndex = 5
        '
        'LabelControl33
        '
        Me.LabelControl33.Location = New System.Drawing.Point(98, 204)
        Me.LabelControl33.Name = "LabelControl33"
        Me.LabelControl33.Size = New System.Drawing.Size(4, 13)
        Me.LabelControl33.TabIndex = 1
        Me.LabelControl33.Text = ":"
        '
        'LabelControl68
        '
        Me.LabelControl68.Location = New System.Drawing.Point(98, 136)
        Me.LabelControl68.Name = "LabelControl68"
        Me.LabelControl68.Size = New System.Drawing.Size(4, 13)
        Me.LabelControl68.TabIndex = 1
        Me.LabelControl68.Text = ":"
        '
        'LabelControl32
        '
        Me.LabelControl32.Location = New System.Drawing.Point(98, 170)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(4, 13)
        Me.LabelControl32.TabIndex = 1
        Me.LabelControl32.Text = ":"
        '
        'LabelControl31
        '
        Me.LabelControl31.Location = New System.Drawing.Point(9, 102)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(84, 13)
        Me.LabelControl31.TabIndex = 0
        Me.LabelControl31.Text = "Muhasebe Hesabı"
        '
        'LabelControl30
        '
        Me.LabelControl30.Location = New System.Drawing.Point(98, 102)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(4, 13)
        Me.LabelControl30.TabIndex = 1
        Me.LabelControl30.Text = ":"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.GroupBox10)
        Me.GroupBox9.Controls.Add(Me.GroupBox11)
        Me.GroupBox9.Location = New System.Drawing.Point(366, 13)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(300, 277)
        Me.GroupBox9.TabIndex = 11
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Hedef Kart"
        Me.GroupBox9.Visible = False
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.LabelControl37)
        Me.GroupBox10.Controls.Add(Me.kartkayitbilkulkod)
        Me.GroupBox10.Controls.Add(Me.chkkartkayit2)
        Me.GroupBox10.Controls.Add(Me.chkkartkayit1)
        Me.GroupBox10.Location = New System.Drawing.Point(6, 24)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(323, 105)
        Me.GroupBox10.TabIndex = 9
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Kayıt Bilgisi"
        '
        'LabelControl37
        '
        Me.LabelControl37.Location = New System.Drawing.Point(6, 50)
        Me.LabelControl37.Name = "LabelControl37"
        Me.LabelControl37.Size = New System.Drawing.Size(49, 13)
        Me.LabelControl37.TabIndex = 10
        Me.LabelControl37.Text = "Pers.Kodu"
        '
        'kartkayitbilkulkod
        '
        Me.kartkayitbilkulkod.EnterMoveNextControl = True
        Me.kartkayitbilkulkod.Location = New System.Drawing.Point(66, 47)
        Me.kartkayitbilkulkod.Name = "kartkayitbilkulkod"
        Me.kartkayitbilkulkod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.kartkayitbilkulkod.Size = New System.Drawing.Size(155, 20)
        Me.kartkayitbilkulkod.TabIndex = 9
        '
        'chkkartkayit2
        '
        Me.chkkartkayit2.EnterMoveNextControl = True
        Me.chkkartkayit2.Location = New System.Drawing.Point(6, 75)
        Me.chkkartkayit2.Name = "chkkartkayit2"
        Me.chkkartkayit2.Properties.Caption = "Kaynak Fişten Al"
        Me.chkkartkayit2.Size = New System.Drawing.Size(129, 20)
        Me.chkkartkayit2.TabIndex = 8
        '
        'chkkartkayit1
        '
        Me.chkkartkayit1.EditValue = True
        Me.chkkartkayit1.EnterMoveNextControl = True
        Me.chkkartkayit1.Location = New System.Drawing.Point(6, 20)
        Me.chkkartkayit1.Name = "chkkartkayit1"
        Me.chkkartkayit1.Properties.Caption = "Ekrandaki Bilgiyi Kullan"
        Me.chkkartkayit1.Size = New System.Drawing.Size(137, 20)
        Me.chkkartkayit1.TabIndex = 8
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.chkkartsevno2)
        Me.GroupBox11.Controls.Add(Me.chkkartsevno1)
        Me.GroupBox11.Controls.Add(Me.kartsevno)
        Me.GroupBox11.Location = New System.Drawing.Point(6, 183)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(323, 86)
        Me.GroupBox11.TabIndex = 9
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Seviye No"
        '
        'chkkartsevno2
        '
        Me.chkkartsevno2.EnterMoveNextControl = True
        Me.chkkartsevno2.Location = New System.Drawing.Point(6, 48)
        Me.chkkartsevno2.Name = "chkkartsevno2"
        Me.chkkartsevno2.Properties.Caption = "Kaynak Fişten Al"
        Me.chkkartsevno2.Size = New System.Drawing.Size(129, 20)
        Me.chkkartsevno2.TabIndex = 8
        '
        'chkkartsevno1
        '
        Me.chkkartsevno1.Location = New System.Drawing.Point(6, 22)
        Me.chkkartsevno1.Name = "chkkartsevno1"
        Me.chkkartsevno1.Properties.Caption = "Ekrandaki Bilgiyi Kullan"
        Me.chkkartsevno1.Size = New System.Drawing.Size(137, 20)
        Me.chkkartsevno1.TabIndex = 8
        '
        'kartsevno
        '
        Me.kartsevno.EnterMoveNextControl = True
        Me.kartsevno.Location = New System.Drawing.Point(149, 22)
        Me.kartsevno.Name = "kartsevno"
        Me.kartsevno.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.kartsevno.Properties.Mask.BeepOnError = True
        Me.kartsevno.Properties.Mask.EditMask = "d"
        Me.kartsevno.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.kartsevno.Properties.NullText = "1"
        Me.kartsevno.Size = New System.Drawing.Size(72, 20)
        Me.kartsevno.TabIndex = 3
        '
        'SimpleButton2
        '
        Me.SimpleButton2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.SimpleButton2.ImageOptions.Image = CType(resources.GetObject("SimpleButton2.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton2.Location = New System.Drawing.Point(804, 504)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(101, 34)
        Me.SimpleButton2.TabIndex = 7
        Me.SimpleButton2.Text = "Kapat"
        '
        'PictureEdit1
        '
        Me.PictureEdit1.EditValue = My.Resources.Resources.ayarlar64
        Me.PictureEdit1.Location = New System.Drawing.Point(911, 430)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.AllowFocused = False
        Me.PictureEdit1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PictureEdit1.Properties.Appearance.Options.UseBackColor = True
        Me.PictureEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit1.Properties.ReadOnly = True
        Me.PictureEdit1.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.PictureEdit1.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Squeeze
        Me.PictureEdit1.Size = New System.Drawing.Size(93, 111)
        Me.PictureEdit1.TabIndex = 13
        '
        'SimpleButton1
        '
        Me.SimpleButton1.ImageOptions.Image = CType(resources.GetObject("SimpleButton1.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton1.Location = New System.Drawing.Point(697, 504)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(101, 34)
        Me.SimpleButton1.TabIndex = 7
        Me.SimpleButton1.Text = "Kaydet"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Location = New System.Drawing.Point(12, 10)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(672, 531)
        Me.XtraTabControl1.TabIndex = 14
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.grpbanfis)
        Me.XtraTabPage1.Controls.Add(Me.grpcarfis)
        Me.XtraTabPage1.Controls.Add(Me.grpcsnfis)
        Me.XtraTabPage1.Controls.Add(Me.grpfatura)
        Me.XtraTabPage1.Controls.Add(Me.grpkasfis)
        Me.XtraTabPage1.Controls.Add(Me.grpmuhfis)
        Me.XtraTabPage1.Controls.Add(Me.GroupBox6)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(670, 506)
        Me.XtraTabPage1.Text = "Fiş Bilgileri"
        '
        'grpbanfis
        '
        Me.grpbanfis.Controls.Add(Me.chkbandurum)
        Me.grpbanfis.Controls.Add(Me.LabelControl48)
        Me.grpbanfis.Controls.Add(Me.LabelControl49)
        Me.grpbanfis.Controls.Add(Me.LabelControl50)
        Me.grpbanfis.Controls.Add(Me.LabelControl51)
        Me.grpbanfis.Controls.Add(Me.LabelControl52)
        Me.grpbanfis.Controls.Add(Me.LabelControl53)
        Me.grpbanfis.Controls.Add(Me.LabelControl54)
        Me.grpbanfis.Controls.Add(Me.LabelControl55)
        Me.grpbanfis.Controls.Add(Me.txtbandeger)
        Me.grpbanfis.Controls.Add(Me.txtbansaha)
        Me.grpbanfis.Enabled = False
        Me.grpbanfis.Location = New System.Drawing.Point(5, 374)
        Me.grpbanfis.Name = "grpbanfis"
        Me.grpbanfis.Size = New System.Drawing.Size(292, 118)
        Me.grpbanfis.TabIndex = 10
        Me.grpbanfis.TabStop = False
        Me.grpbanfis.Text = "Banka Aktarım Bilgisi"
        '
        'chkbandurum
        '
        Me.chkbandurum.EnterMoveNextControl = True
        Me.chkbandurum.Location = New System.Drawing.Point(118, 18)
        Me.chkbandurum.Name = "chkbandurum"
        Me.chkbandurum.Properties.OffText = "Pasif"
        Me.chkbandurum.Properties.OnText = "Aktif"
        Me.chkbandurum.Size = New System.Drawing.Size(141, 18)
        Me.chkbandurum.TabIndex = 5
        '
        'LabelControl48
        '
        Me.LabelControl48.Location = New System.Drawing.Point(15, 23)
        Me.LabelControl48.Name = "LabelControl48"
        Me.LabelControl48.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl48.TabIndex = 1
        Me.LabelControl48.Text = "Durumu"
        '
        'LabelControl49
        '
        Me.LabelControl49.Location = New System.Drawing.Point(15, 48)
        Me.LabelControl49.Name = "LabelControl49"
        Me.LabelControl49.Size = New System.Drawing.Size(63, 13)
        Me.LabelControl49.TabIndex = 1
        Me.LabelControl49.Text = "Sahası Seçimi"
        '
        'LabelControl50
        '
        Me.LabelControl50.Location = New System.Drawing.Point(15, 74)
        Me.LabelControl50.Name = "LabelControl50"
        Me.LabelControl50.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl50.TabIndex = 1
        Me.LabelControl50.Text = "Değer"
        '
        'LabelControl51
        '
        Me.LabelControl51.Location = New System.Drawing.Point(15, 48)
        Me.LabelControl51.Name = "LabelControl51"
        Me.LabelControl51.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl51.TabIndex = 1
        Me.LabelControl51.Text = "Değer"
        '
        'LabelControl52
        '
        Me.LabelControl52.Location = New System.Drawing.Point(108, 48)
        Me.LabelControl52.Name = "LabelControl52"
        Me.LabelControl52.Size = New System.Drawing.Size(4, 13)
        Me.LabelControl52.TabIndex = 1
        Me.LabelControl52.Text = ":"
        '
        'LabelControl53
        '
        Me.LabelControl53.Location = New System.Drawing.Point(108, 23)
        Me.LabelControl53.Name = "LabelControl53"
        Me.LabelControl53.Size = New System.Drawing.Size(4, 13)
        Me.LabelControl53.TabIndex = 1
        Me.LabelControl53.Text = ":"
        '
        'LabelControl54
        '
        Me.LabelControl54.Location = New System.Drawing.Point(108, 74)
        Me.LabelControl54.Name = "LabelControl54"
        Me.LabelControl54.Size = New System.Drawing.Size(4, 13)
        Me.LabelControl54.TabIndex = 1
        Me.LabelControl54.Text = ":"
        '
        'LabelControl55
        '
        Me.LabelControl55.Appearance.Font = New System.Drawing.Font("Calibri", 7.5!)
        Me.LabelControl55.Appearance.Options.UseFont = True
        Me.LabelControl55.Location = New System.Drawing.Point(15, 97)
        Me.LabelControl55.Name = "LabelControl55"
        Me.LabelControl55.Size = New System.Drawing.Size(170, 13)
        Me.LabelControl55.TabIndex = 2
        Me.LabelControl55.Text = "*Aktarım Yapılacak Banka Fiş Kriter Bilgileri"
        '
        'txtbandeger
        '
        Me.txtbandeger.EnterMoveNextControl = True
        Me.txtbandeger.Location = New System.Drawing.Point(118, 71)
        Me.txtbandeger.Name = "txtbandeger"
        Me.txtbandeger.Size = New System.Drawing.Size(141, 20)
        Me.txtbandeger.TabIndex = 3
        '
        'txtbansaha
        '
        Me.txtbansaha.EditValue = "Özel Kod 1"
        Me.txtbansaha.EnterMoveNextControl = True
        Me.txtbansaha.Location = New System.Drawing.Point(118, 45)
        Me.txtbansaha.Name = "txtbansaha"
        Me.txtbansaha.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtbansaha.Properties.Items.AddRange(New Object() {"Özel Kod 1", "Özel Kod 2", "Özel Kod 3", "Açıklama 1", "Açıklama 2", "Açıklama 3"})
        Me.txtbansaha.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtbansaha.Size = New System.Drawing.Size(141, 20)
        Me.txtbansaha.TabIndex = 4
        '
        'grpcarfis
        '
        Me.grpcarfis.Controls.Add(Me.chkcarfisdurum)
        Me.grpcarfis.Controls.Add(Me.LabelControl38)
        Me.grpcarfis.Controls.Add(Me.LabelControl39)
        Me.grpcarfis.Controls.Add(Me.LabelControl63)
        Me.grpcarfis.Controls.Add(Me.LabelControl64)
        Me.grpcarfis.Controls.Add(Me.LabelControl65)
        Me.grpcarfis.Controls.Add(Me.LabelControl66)
        Me.grpcarfis.Controls.Add(Me.LabelControl67)
        Me.grpcarfis.Controls.Add(Me.txtcarfisdeger)
        Me.grpcarfis.Controls.Add(Me.txtcarfissaha)
        Me.grpcarfis.Enabled = False
        Me.grpcarfis.Location = New System.Drawing.Point(310, 132)
        Me.grpcarfis.Name = "grpcarfis"
        Me.grpcarfis.Size = New System.Drawing.Size(292, 115)
        Me.grpcarfis.TabIndex = 10
        Me.grpcarfis.TabStop = False
        Me.grpcarfis.Text = "Cari Aktarım Bilgisi"
        '
        'chkcarfisdurum
        '
        Me.chkcarfisdurum.EnterMoveNextControl = True
        Me.chkcarfisdurum.Location = New System.Drawing.Point(117, 17)
        Me.chkcarfisdurum.Name = "chkcarfisdurum"
        Me.chkcarfisdurum.Properties.OffText = "Pasif"
        Me.chkcarfisdurum.Properties.OnText = "Aktif"
        Me.chkcarfisdurum.Size = New System.Drawing.Size(141, 18)
        Me.chkcarfisdurum.TabIndex = 5
        '
        'LabelControl38
        '
        Me.LabelControl38.Location = New System.Drawing.Point(14, 22)
        Me.LabelControl38.Name = "LabelControl38"
        Me.LabelControl38.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl38.TabIndex = 1
        Me.LabelControl38.Text = "Durumu"
        '
        'LabelControl39
        '
        Me.LabelControl39.Location = New System.Drawing.Point(14, 47)
        Me.LabelControl39.Name = "LabelControl39"
        Me.LabelControl39.Size = New System.Drawing.Size(63, 13)
        Me.LabelControl39.TabIndex = 1
        Me.LabelControl39.Text = "Sahası Seçimi"
        '
        'LabelControl63
        '
        Me.LabelControl63.Location = New System.Drawing.Point(14, 73)
        Me.LabelControl63.Name = "LabelControl63"
        Me.LabelControl63.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl63.TabIndex = 1
        Me.LabelControl63.Text = "Değer"
        '
        'LabelControl64
        '
        Me.LabelControl64.Location = New System.Drawing.Point(107, 22)
        Me.LabelControl64.Name = "LabelControl64"
        Me.LabelControl64.Size = New System.Drawing.Size(4, 13)
        Me.LabelControl64.TabIndex = 1
        Me.LabelControl64.Text = ":"
        '
        'LabelControl65
        '
        Me.LabelControl65.Location = New System.Drawing.Point(107, 47)
        Me.LabelControl65.Name = "LabelControl65"
        Me.LabelControl65.Size = New System.Drawing.Size(4, 13)
        Me.LabelControl65.TabIndex = 1
        Me.LabelControl65.Text = ":"
        '
        'LabelControl66
        '
        Me.LabelControl66.Location = New System.Drawing.Point(107, 73)
        Me.LabelControl66.Name = "LabelControl66"
        Me.LabelControl66.Size = New System.Drawing.Size(4, 13)
        Me.LabelControl66.TabIndex = 1
        Me.LabelControl66.Text = ":"
        '
        'LabelControl67
        '
        Me.LabelControl67.Appearance.Font = New System.Drawing.Font("Calibri", 7.5!)
        Me.LabelControl67.Appearance.Options.UseFont = True
        Me.LabelControl67.Location = New System.Drawing.Point(14, 96)
        Me.LabelControl67.Name = "LabelControl67"
        Me.LabelControl67.Size = New System.Drawing.Size(160, 13)
        Me.LabelControl67.TabIndex = 2
        Me.LabelControl67.Text = "*Aktarım Yapılacak Cari Fiş Kriter Bilgileri"
        '
        'txtcarfisdeger
        '
        Me.txtcarfisdeger.EnterMoveNextControl = True
        Me.txtcarfisdeger.Location = New System.Drawing.Point(117, 70)
        Me.txtcarfisdeger.Name = "txtcarfisdeger"
        Me.txtcarfisdeger.Size = New System.Drawing.Size(141, 20)
        Me.txtcarfisdeger.TabIndex = 3
        '
        'txtcarfissaha
        '
        Me.txtcarfissaha.EditValue = "Özel Kod 1"
        Me.txtcarfissaha.EnterMoveNextControl = True
        Me.txtcarfissaha.Location = New System.Drawing.Point(117, 44)
        Me.txtcarfissaha.Name = "txtcarfissaha"
        Me.txtcarfissaha.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtcarfissaha.Properties.Items.AddRange(New Object() {"Özel Kod 1", "Özel Kod 2", "Özel Kod 3", "Açıklama 1", "Açıklama 2", "Açıklama 3"})
        Me.txtcarfissaha.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtcarfissaha.Size = New System.Drawing.Size(141, 20)
        Me.txtcarfissaha.TabIndex = 4
        '
        'grpcsnfis
        '
        Me.grpcsnfis.Controls.Add(Me.chkcsndurum)
        Me.grpcsnfis.Controls.Add(Me.LabelControl41)
        Me.grpcsnfis.Controls.Add(Me.LabelControl42)
        Me.grpcsnfis.Controls.Add(Me.LabelControl43)
        Me.grpcsnfis.Controls.Add(Me.LabelControl44)
        Me.grpcsnfis.Controls.Add(Me.LabelControl45)
        Me.grpcsnfis.Controls.Add(Me.LabelControl46)
        Me.grpcsnfis.Controls.Add(Me.LabelControl47)
        Me.grpcsnfis.Controls.Add(Me.txtcsndeger)
        Me.grpcsnfis.Controls.Add(Me.txtcsnsaha)
        Me.grpcsnfis.Enabled = False
        Me.grpcsnfis.Location = New System.Drawing.Point(310, 10)
        Me.grpcsnfis.Name = "grpcsnfis"
        Me.grpcsnfis.Size = New System.Drawing.Size(292, 115)
        Me.grpcsnfis.TabIndex = 10
        Me.grpcsnfis.TabStop = False
        Me.grpcsnfis.Text = "Çek/Senet Aktarım Bilgisi"
        '
        'chkcsndurum
        '
        Me.chkcsndurum.EnterMoveNextControl = True
        Me.chkcsndurum.Location = New System.Drawing.Point(117, 17)
        Me.chkcsndurum.Name = "chkcsndurum"
        Me.chkcsndurum.Properties.OffText = "Pasif"
        Me.chkcsndurum.Properties.OnText = "Aktif"
        Me.chkcsndurum.Size = New System.Drawing.Size(141, 18)
        Me.chkcsndurum.TabIndex = 5
        '
        'LabelControl41
        '
        Me.LabelControl41.Location = New System.Drawing.Point(14, 22)
        Me.LabelControl41.Name = "LabelControl41"
        Me.LabelControl41.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl41.TabIndex = 1
        Me.LabelControl41.Text = "Durumu"
        '
        'LabelControl42
        '
        Me.LabelControl42.Location = New System.Drawing.Point(14, 47)
        Me.LabelControl42.Name = "LabelControl42"
        Me.LabelControl42.Size = New System.Drawing.Size(63, 13)
        Me.LabelControl42.TabIndex = 1
        Me.LabelControl42.Text = "Sahası Seçimi"
        '
        'LabelControl43
        '
        Me.LabelControl43.Location = New System.Drawing.Point(14, 73)
        Me.LabelControl43.Name = "LabelControl43"
        Me.LabelControl43.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl43.TabIndex = 1
        Me.LabelControl43.Text = "Değer"
        '
        'LabelControl44
        '
        Me.LabelControl44.Location = New System.Drawing.Point(107, 22)
        Me.LabelControl44.Name = "LabelControl44"
        Me.LabelControl44.Size = New System.Drawing.Size(4, 13)
        Me.LabelControl44.TabIndex = 1
        Me.LabelControl44.Text = ":"
        '
        'LabelControl45
        '
        Me.LabelControl45.Location = New System.Drawing.Point(107, 47)
        Me.LabelControl45.Name = "LabelControl45"
        Me.LabelControl45.Size = New System.Drawing.Size(4, 13)
        Me.LabelControl45.TabIndex = 1
        Me.LabelControl45.Text = ":"
        '
        'LabelControl46
        '
        Me.LabelControl46.Location = New System.Drawing.Point(107, 73)
        Me.LabelControl46.Name = "LabelControl46"
        Me.LabelControl46.Size = New System.Drawing.Size(4, 13)
        Me.LabelControl46.TabIndex = 1
        Me.LabelControl46.Text = ":"
        '
        'LabelControl47
        '
        Me.LabelControl47.Appearance.Font = New System.Drawing.Font("Calibri", 7.5!)
        Me.LabelControl47.Appearance.Options.UseFont = True
        Me.LabelControl47.Location = New System.Drawing.Point(14, 96)
        Me.LabelControl47.Name = "LabelControl47"
        Me.LabelControl47.Size = New System.Drawing.Size(187, 13)
        Me.LabelControl47.TabIndex = 2
        Me.LabelControl47.Text = "*Aktarım Yapılacak Çek/Senet Fiş Kriter Bilgileri"
        '
        'txtcsndeger
        '
        Me.txtcsndeger.EnterMoveNextControl = True
        Me.txtcsndeger.Location = New System.Drawing.Point(117, 70)
        Me.txtcsndeger.Name = "txtcsndeger"
        Me.txtcsndeger.Size = New System.Drawing.Size(141, 20)
        Me.txtcsndeger.TabIndex = 3
        '
        'txtcsnsaha
        '
        Me.txtcsnsaha.EditValue = "Özel Kod 1"
        Me.txtcsnsaha.EnterMoveNextControl = True
        Me.txtcsnsaha.Location = New System.Drawing.Point(117, 44)
        Me.txtcsnsaha.Name = "txtcsnsaha"
        Me.txtcsnsaha.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtcsnsaha.Properties.Items.AddRange(New Object() {"Özel Kod 1", "Özel Kod 2", "Özel Kod 3", "Açıklama 1", "Açıklama 2", "Açıklama 3"})
        Me.txtcsnsaha.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtcsnsaha.Size = New System.Drawing.Size(141, 20)
        Me.txtcsnsaha.TabIndex = 4
        '
        'grpkasfis
        '
        Me.grpkasfis.Controls.Add(Me.chkkasdurum)
        Me.grpkasfis.Controls.Add(Me.LabelControl56)
        Me.grpkasfis.Controls.Add(Me.LabelControl57)
        Me.grpkasfis.Controls.Add(Me.LabelControl58)
        Me.grpkasfis.Controls.Add(Me.LabelControl59)
        Me.grpkasfis.Controls.Add(Me.LabelControl60)
        Me.grpkasfis.Controls.Add(Me.LabelControl61)
        Me.grpkasfis.Controls.Add(Me.LabelControl62)
        Me.grpkasfis.Controls.Add(Me.txtkasdeger)
        Me.grpkasfis.Controls.Add(Me.txtkassaha)
        Me.grpkasfis.Enabled = False
        Me.grpkasfis.Location = New System.Drawing.Point(5, 253)
        Me.grpkasfis.Name = "grpkasfis"
        Me.grpkasfis.Size = New System.Drawing.Size(292, 115)
        Me.grpkasfis.TabIndex = 10
        Me.grpkasfis.TabStop = False
        Me.grpkasfis.Text = "Kasa Aktarım Bilgisi"
        '
        'chkkasdurum
        '
        Me.chkkasdurum.EnterMoveNextControl = True
        Me.chkkasdurum.Location = New System.Drawing.Point(117, 17)
        Me.chkkasdurum.Name = "chkkasdurum"
        Me.chkkasdurum.Properties.OffText = "Pasif"
        Me.chkkasdurum.Properties.OnText = "Aktif"
        Me.chkkasdurum.Size = New System.Drawing.Size(141, 18)
        Me.chkkasdurum.TabIndex = 5
        '
        'LabelControl56
        '
        Me.LabelControl56.Location = New System.Drawing.Point(14, 22)
        Me.LabelControl56.Name = "LabelControl56"
        Me.LabelControl56.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl56.TabIndex = 1
        Me.LabelControl56.Text = "Durumu"
        '
        'LabelControl57
        '
        Me.LabelControl57.Location = New System.Drawing.Point(14, 47)
        Me.LabelControl57.Name = "LabelControl57"
        Me.LabelControl57.Size = New System.Drawing.Size(63, 13)
        Me.LabelControl57.TabIndex = 1
        Me.LabelControl57.Text = "Sahası Seçimi"
        '
        'LabelControl58
        '
        Me.LabelControl58.Location = New System.Drawing.Point(14, 73)
        Me.LabelControl58.Name = "LabelControl58"
        Me.LabelControl58.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl58.TabIndex = 1
        Me.LabelControl58.Text = "Değer"
        '
        'LabelControl59
        '
        Me.LabelControl59.Location = New System.Drawing.Point(107, 22)
        Me.LabelControl59.Name = "LabelControl59"
        Me.LabelControl59.Size = New System.Drawing.Size(4, 13)
        Me.LabelControl59.TabIndex = 1
        Me.LabelControl59.Text = ":"
        '
        'LabelControl60
        '
        Me.LabelControl60.Location = New System.Drawing.Point(107, 47)
        Me.LabelControl60.Name = "LabelControl60"
        Me.LabelControl60.Size = New System.Drawing.Size(4, 13)
        Me.LabelControl60.TabIndex = 1
        Me.LabelControl60.Text = ":"
        '
        'LabelControl61
        '
        Me.LabelControl61.Location = New System.Drawing.Point(107, 73)
        Me.LabelControl61.Name = "LabelControl61"
        Me.LabelControl61.Size = New System.Drawing.Size(4, 13)
        Me.LabelControl61.TabIndex = 1
        Me.LabelControl61.Text = ":"
        '
        'LabelControl62
        '
        Me.LabelControl62.Appearance.Font = New System.Drawing.Font("Calibri", 7.5!)
        Me.LabelControl62.Appearance.Options.UseFont = True
        Me.LabelControl62.Location = New System.Drawing.Point(14, 96)
        Me.LabelControl62.Name = "LabelControl62"
        Me.LabelControl62.Size = New System.Drawing.Size(164, 13)
        Me.LabelControl62.TabIndex = 2
        Me.LabelControl62.Text = "*Aktarım Yapılacak Kasa Fiş Kriter Bilgileri"
        '
        'txtkasdeger
        '
        Me.txtkasdeger.EnterMoveNextControl = True
        Me.txtkasdeger.Location = New System.Drawing.Point(117, 70)
        Me.txtkasdeger.Name = "txtkasdeger"
        Me.txtkasdeger.Size = New System.Drawing.Size(141, 20)
        Me.txtkasdeger.TabIndex = 3
        '
        'txtkassaha
        '
        Me.txtkassaha.EditValue = "Özel Kod 1"
        Me.txtkassaha.EnterMoveNextControl = True
        Me.txtkassaha.Location = New System.Drawing.Point(117, 44)
        Me.txtkassaha.Name = "txtkassaha"
        Me.txtkassaha.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtkassaha.Properties.Items.AddRange(New Object() {"Özel Kod 1", "Özel Kod 2", "Özel Kod 3"})
        Me.txtkassaha.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtkassaha.Size = New System.Drawing.Size(141, 20)
        Me.txtkassaha.TabIndex = 4
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.GroupBox8)
        Me.XtraTabPage2.Controls.Add(Me.GroupBox9)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(670, 506)
        Me.XtraTabPage2.Text = "Kart Bilgileri"
        '
        'FrmParametreler
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.SimpleButton2
        Me.ClientSize = New System.Drawing.Size(1007, 549)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.SimpleButton2)
        Me.Controls.Add(Me.txtcabavt)
        Me.Controls.Add(Me.LabelControl11)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.LabelControl10)
        Me.Controls.Add(Me.PictureEdit1)
        Me.FormBorderEffect = DevExpress.XtraEditors.FormBorderEffect.Shadow
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.IconOptions.Icon = CType(resources.GetObject("FrmParametreler.IconOptions.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmParametreler"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Parametreler"
        CType(Me.txtfatdeger.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtfatsaha.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtsirket1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtsirket2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.txtcabavt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkkayit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.kaybilkulkod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkkayit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpfatura.ResumeLayout(False)
        Me.grpfatura.PerformLayout()
        CType(Me.chkfatdurum.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpmuhfis.ResumeLayout(False)
        Me.grpmuhfis.PerformLayout()
        CType(Me.chkmuhdurum.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtmuhdeger.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtmuhsaha.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.chksevno2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chksevno1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sevno.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        CType(Me.chkoto0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkoto1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.chkbankartSil.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkstkkartsil.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkcarkartsil.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkcsnkartSil.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkhizkartSil.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkkaskartSil.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkmuhkartSil.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.chkbankartdegistir.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkstkkartdegistir.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkcarkartdegistir.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkcsnkartdegistir.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkhizkartdegistir.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkkaskartdegistir.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkmuhkartdegistir.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkbankartdurum.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkstkkartdurum.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkcarkartdurum.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkkaskartdurum.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkhizkartdurum.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkcsnkartdurum.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkmuhkartdurum.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        CType(Me.kartkayitbilkulkod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkkartkayit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkkartkayit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox11.ResumeLayout(False)
        CType(Me.chkkartsevno2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkkartsevno1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.kartsevno.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.grpbanfis.ResumeLayout(False)
        Me.grpbanfis.PerformLayout()
        CType(Me.chkbandurum.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtbandeger.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtbansaha.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpcarfis.ResumeLayout(False)
        Me.grpcarfis.PerformLayout()
        CType(Me.chkcarfisdurum.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarfisdeger.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarfissaha.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpcsnfis.ResumeLayout(False)
        Me.grpcsnfis.PerformLayout()
        CType(Me.chkcsndurum.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcsndeger.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcsnsaha.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpkasfis.ResumeLayout(False)
        Me.grpkasfis.PerformLayout()
        CType(Me.chkkasdurum.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtkasdeger.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtkassaha.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

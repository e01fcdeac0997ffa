<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDevir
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
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtKaynak = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtHedef = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtYil = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.txtKaynak.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHedef.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYil.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(15, 18)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(35, 13)
        Me.LabelControl1.TabIndex = 10
        Me.LabelControl1.Text = "Kaynak"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(15, 44)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl2.TabIndex = 11
        Me.LabelControl2.Text = "Hedef"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(15, 70)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(10, 13)
        Me.LabelControl3.TabIndex = 12
        Me.LabelControl3.Text = "Yıl"
        '
        'txtKaynak
        '
        Me.txtKaynak.Location = New System.Drawing.Point(70, 15)
        Me.txtKaynak.Name = "txtKaynak"
        Me.txtKaynak.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtKaynak.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtKaynak.Size = New System.Drawing.Size(160, 20)
        Me.txtKaynak.TabIndex = 0
        '
        'txtHedef
        '
        Me.txtHedef.Location = New System.Drawing.Point(70, 41)
        Me.txtHedef.Name = "txtHedef"
        Me.txtHedef.Properties.AppearanceReadOnly.BackColor = System.Drawing.Color.White
        Me.txtHedef.Properties.AppearanceReadOnly.Options.UseBackColor = True
        Me.txtHedef.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtHedef.Properties.ReadOnly = True
        Me.txtHedef.Size = New System.Drawing.Size(160, 20)
        Me.txtHedef.TabIndex = 1
        '
        'txtYil
        '
        Me.txtYil.Location = New System.Drawing.Point(70, 67)
        Me.txtYil.Name = "txtYil"
        Me.txtYil.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtYil.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtYil.Size = New System.Drawing.Size(160, 20)
        Me.txtYil.TabIndex = 2
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton1.Location = New System.Drawing.Point(70, 100)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(160, 25)
        Me.SimpleButton1.TabIndex = 3
        Me.SimpleButton1.Text = "Devret"
        '
        'FrmDevir
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(250, 140)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.txtYil)
        Me.Controls.Add(Me.txtHedef)
        Me.Controls.Add(Me.txtKaynak)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmDevir"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dönem Devri"
        CType(Me.txtKaynak.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHedef.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYil.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtKaynak As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtHedef As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtYil As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
End Class

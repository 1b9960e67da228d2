Partial Class frmTreatmentWork
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents checkFill As System.Windows.Forms.CheckBox
    Friend WithEvents cboBrush As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ultraPosostoDiafanias As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboDashStyle As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chPerigrama As System.Windows.Forms.CheckBox
    Friend WithEvents ultraPosostoDiafaniasPerigramma As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents cboYparxousaPerigrammaColor As ColorPickerCombo.ColorPickerCombo
    Friend WithEvents UltraBrushDashColorTransparency As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents cboDesignStyle As System.Windows.Forms.ComboBox
    Friend WithEvents cboSxedioPerigrammaColor As ColorPickerCombo.ColorPickerCombo
    Friend WithEvents cboXrwmaYparxousa As ColorPickerCombo.ColorPickerCombo
    Friend WithEvents cboYparxousaBrushDashColor As ColorPickerCombo.ColorPickerCombo
    Friend WithEvents cboXrwmaSxedio As ColorPickerCombo.ColorPickerCombo
    Friend WithEvents cboSxedioBrushDashColor As ColorPickerCombo.ColorPickerCombo
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cboAllouPerigrammaColor As ColorPickerCombo.ColorPickerCombo
    Friend WithEvents cboXrwmaAllou As ColorPickerCombo.ColorPickerCombo
    Friend WithEvents cboAllouBrushDashColor As ColorPickerCombo.ColorPickerCombo
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents gbDesign As System.Windows.Forms.GroupBox
    Friend WithEvents cboCategory As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chAllwaysVisible As System.Windows.Forms.CheckBox
    Friend WithEvents chErgasiaFragmou As System.Windows.Forms.CheckBox
    Friend WithEvents chSxediasiTouEvrousDontiwn As System.Windows.Forms.CheckBox
    Friend WithEvents chEmfanisiStoEvrosDontiwn As System.Windows.Forms.CheckBox
    Friend WithEvents chImplantInfo As System.Windows.Forms.CheckBox
    Friend WithEvents chDefaultForInvoice As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents gbLeptomeries As System.Windows.Forms.GroupBox
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents CheckEikona As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPrice As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents checkXrewsi As System.Windows.Forms.CheckBox
    Friend WithEvents picPreviewSxedio As System.Windows.Forms.PictureBox
    Friend WithEvents picPreviewYparx As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents chEpilogiEvrousDontiwn As System.Windows.Forms.CheckBox
    Friend WithEvents picPreviewAllou As System.Windows.Forms.PictureBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTreatmentWork))
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.gbLeptomeries = New System.Windows.Forms.GroupBox
        Me.chDefaultForInvoice = New System.Windows.Forms.CheckBox
        Me.chImplantInfo = New System.Windows.Forms.CheckBox
        Me.chSxediasiTouEvrousDontiwn = New System.Windows.Forms.CheckBox
        Me.chEmfanisiStoEvrosDontiwn = New System.Windows.Forms.CheckBox
        Me.chErgasiaFragmou = New System.Windows.Forms.CheckBox
        Me.cboCategory = New DevExpress.XtraEditors.ComboBoxEdit
        Me.checkXrewsi = New System.Windows.Forms.CheckBox
        Me.txtPrice = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.CheckEikona = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.chEpilogiEvrousDontiwn = New System.Windows.Forms.CheckBox
        Me.chAllwaysVisible = New System.Windows.Forms.CheckBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.checkFill = New System.Windows.Forms.CheckBox
        Me.cboBrush = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ultraPosostoDiafanias = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboDashStyle = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.chPerigrama = New System.Windows.Forms.CheckBox
        Me.ultraPosostoDiafaniasPerigramma = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.UltraBrushDashColorTransparency = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.cboDesignStyle = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.gbDesign = New System.Windows.Forms.GroupBox
        Me.cboAllouBrushDashColor = New ColorPickerCombo.ColorPickerCombo
        Me.cboXrwmaAllou = New ColorPickerCombo.ColorPickerCombo
        Me.cboAllouPerigrammaColor = New ColorPickerCombo.ColorPickerCombo
        Me.cboSxedioBrushDashColor = New ColorPickerCombo.ColorPickerCombo
        Me.cboXrwmaSxedio = New ColorPickerCombo.ColorPickerCombo
        Me.cboYparxousaBrushDashColor = New ColorPickerCombo.ColorPickerCombo
        Me.cboXrwmaYparxousa = New ColorPickerCombo.ColorPickerCombo
        Me.cboSxedioPerigrammaColor = New ColorPickerCombo.ColorPickerCombo
        Me.cboYparxousaPerigrammaColor = New ColorPickerCombo.ColorPickerCombo
        Me.picPreviewAllou = New System.Windows.Forms.PictureBox
        Me.picPreviewYparx = New System.Windows.Forms.PictureBox
        Me.picPreviewSxedio = New System.Windows.Forms.PictureBox
        Me.gbLeptomeries.SuspendLayout()
        CType(Me.cboCategory.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.ultraPosostoDiafanias, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ultraPosostoDiafaniasPerigramma, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraBrushDashColorTransparency, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbDesign.SuspendLayout()
        CType(Me.picPreviewAllou, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPreviewYparx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPreviewSxedio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gbLeptomeries
        '
        resources.ApplyResources(Me.gbLeptomeries, "gbLeptomeries")
        Me.gbLeptomeries.Controls.Add(Me.chDefaultForInvoice)
        Me.gbLeptomeries.Controls.Add(Me.chImplantInfo)
        Me.gbLeptomeries.Controls.Add(Me.chSxediasiTouEvrousDontiwn)
        Me.gbLeptomeries.Controls.Add(Me.chEmfanisiStoEvrosDontiwn)
        Me.gbLeptomeries.Controls.Add(Me.chErgasiaFragmou)
        Me.gbLeptomeries.Controls.Add(Me.cboCategory)
        Me.gbLeptomeries.Controls.Add(Me.checkXrewsi)
        Me.gbLeptomeries.Controls.Add(Me.txtPrice)
        Me.gbLeptomeries.Controls.Add(Me.CheckEikona)
        Me.gbLeptomeries.Controls.Add(Me.Label2)
        Me.gbLeptomeries.Controls.Add(Me.Label1)
        Me.gbLeptomeries.Controls.Add(Me.txtDescription)
        Me.gbLeptomeries.Controls.Add(Me.Label3)
        Me.gbLeptomeries.Controls.Add(Me.chEpilogiEvrousDontiwn)
        Me.gbLeptomeries.Controls.Add(Me.chAllwaysVisible)
        Me.gbLeptomeries.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.gbLeptomeries.Name = "gbLeptomeries"
        Me.gbLeptomeries.TabStop = False
        Me.ToolTip.SetToolTip(Me.gbLeptomeries, resources.GetString("gbLeptomeries.ToolTip"))
        '
        'chDefaultForInvoice
        '
        resources.ApplyResources(Me.chDefaultForInvoice, "chDefaultForInvoice")
        Me.chDefaultForInvoice.Name = "chDefaultForInvoice"
        Me.ToolTip.SetToolTip(Me.chDefaultForInvoice, resources.GetString("chDefaultForInvoice.ToolTip"))
        '
        'chImplantInfo
        '
        resources.ApplyResources(Me.chImplantInfo, "chImplantInfo")
        Me.chImplantInfo.Name = "chImplantInfo"
        Me.ToolTip.SetToolTip(Me.chImplantInfo, resources.GetString("chImplantInfo.ToolTip"))
        '
        'chSxediasiTouEvrousDontiwn
        '
        resources.ApplyResources(Me.chSxediasiTouEvrousDontiwn, "chSxediasiTouEvrousDontiwn")
        Me.chSxediasiTouEvrousDontiwn.Name = "chSxediasiTouEvrousDontiwn"
        Me.ToolTip.SetToolTip(Me.chSxediasiTouEvrousDontiwn, resources.GetString("chSxediasiTouEvrousDontiwn.ToolTip"))
        '
        'chEmfanisiStoEvrosDontiwn
        '
        resources.ApplyResources(Me.chEmfanisiStoEvrosDontiwn, "chEmfanisiStoEvrosDontiwn")
        Me.chEmfanisiStoEvrosDontiwn.Name = "chEmfanisiStoEvrosDontiwn"
        Me.ToolTip.SetToolTip(Me.chEmfanisiStoEvrosDontiwn, resources.GetString("chEmfanisiStoEvrosDontiwn.ToolTip"))
        '
        'chErgasiaFragmou
        '
        resources.ApplyResources(Me.chErgasiaFragmou, "chErgasiaFragmou")
        Me.chErgasiaFragmou.Name = "chErgasiaFragmou"
        Me.ToolTip.SetToolTip(Me.chErgasiaFragmou, resources.GetString("chErgasiaFragmou.ToolTip"))
        '
        'cboCategory
        '
        resources.ApplyResources(Me.cboCategory, "cboCategory")
        Me.cboCategory.Name = "cboCategory"
        Me.cboCategory.Properties.AccessibleDescription = resources.GetString("cboCategory.Properties.AccessibleDescription")
        Me.cboCategory.Properties.AccessibleName = resources.GetString("cboCategory.Properties.AccessibleName")
        Me.cboCategory.Properties.ActionButtonIndex = 1
        Me.cboCategory.Properties.AutoHeight = CType(resources.GetObject("cboCategory.Properties.AutoHeight"), Boolean)
        Me.cboCategory.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton, New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("cboCategory.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.cboCategory.Properties.DropDownRows = 10
        Me.cboCategory.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.cboCategory.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.cboCategory.Properties.NullValuePrompt = resources.GetString("cboCategory.Properties.NullValuePrompt")
        Me.cboCategory.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("cboCategory.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.cboCategory.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ToolTip.SetToolTip(Me.cboCategory, resources.GetString("cboCategory.ToolTip1"))
        '
        'checkXrewsi
        '
        resources.ApplyResources(Me.checkXrewsi, "checkXrewsi")
        Me.checkXrewsi.Name = "checkXrewsi"
        Me.ToolTip.SetToolTip(Me.checkXrewsi, resources.GetString("checkXrewsi.ToolTip"))
        '
        'txtPrice
        '
        resources.ApplyResources(Me.txtPrice, "txtPrice")
        Appearance2.FontData.Bold = CType(resources.GetObject("resource.Bold"), Infragistics.Win.DefaultableBoolean)
        Appearance2.FontData.Italic = CType(resources.GetObject("resource.Italic"), Infragistics.Win.DefaultableBoolean)
        Appearance2.FontData.Name = resources.GetString("resource.Name")
        Appearance2.FontData.SizeInPoints = CType(resources.GetObject("resource.SizeInPoints"), Single)
        Appearance2.FontData.Strikeout = CType(resources.GetObject("resource.Strikeout"), Infragistics.Win.DefaultableBoolean)
        Appearance2.FontData.Underline = CType(resources.GetObject("resource.Underline"), Infragistics.Win.DefaultableBoolean)
        Me.txtPrice.Appearance = Appearance2
        Me.txtPrice.FormatString = ""
        Me.txtPrice.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        Me.txtPrice.MaskInput = ""
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ToolTip.SetToolTip(Me.txtPrice, resources.GetString("txtPrice.ToolTip"))
        '
        'CheckEikona
        '
        resources.ApplyResources(Me.CheckEikona, "CheckEikona")
        Me.CheckEikona.Name = "CheckEikona"
        Me.ToolTip.SetToolTip(Me.CheckEikona, resources.GetString("CheckEikona.ToolTip"))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.ToolTip.SetToolTip(Me.Label2, resources.GetString("Label2.ToolTip"))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.ToolTip.SetToolTip(Me.Label1, resources.GetString("Label1.ToolTip"))
        '
        'txtDescription
        '
        resources.ApplyResources(Me.txtDescription, "txtDescription")
        Me.txtDescription.Name = "txtDescription"
        Me.ToolTip.SetToolTip(Me.txtDescription, resources.GetString("txtDescription.ToolTip"))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.ToolTip.SetToolTip(Me.Label3, resources.GetString("Label3.ToolTip"))
        '
        'chEpilogiEvrousDontiwn
        '
        resources.ApplyResources(Me.chEpilogiEvrousDontiwn, "chEpilogiEvrousDontiwn")
        Me.chEpilogiEvrousDontiwn.Name = "chEpilogiEvrousDontiwn"
        Me.ToolTip.SetToolTip(Me.chEpilogiEvrousDontiwn, resources.GetString("chEpilogiEvrousDontiwn.ToolTip"))
        '
        'chAllwaysVisible
        '
        resources.ApplyResources(Me.chAllwaysVisible, "chAllwaysVisible")
        Me.chAllwaysVisible.Name = "chAllwaysVisible"
        Me.ToolTip.SetToolTip(Me.chAllwaysVisible, resources.GetString("chAllwaysVisible.ToolTip"))
        '
        'btnClose
        '
        resources.ApplyResources(Me.btnClose, "btnClose")
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Name = "btnClose"
        Me.ToolTip.SetToolTip(Me.btnClose, resources.GetString("btnClose.ToolTip"))
        '
        'btnDelete
        '
        resources.ApplyResources(Me.btnDelete, "btnDelete")
        Me.btnDelete.Name = "btnDelete"
        Me.ToolTip.SetToolTip(Me.btnDelete, resources.GetString("btnDelete.ToolTip"))
        '
        'btnSave
        '
        resources.ApplyResources(Me.btnSave, "btnSave")
        Me.btnSave.Name = "btnSave"
        Me.ToolTip.SetToolTip(Me.btnSave, resources.GetString("btnSave.ToolTip"))
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.picPreviewAllou)
        Me.GroupBox1.Controls.Add(Me.picPreviewYparx)
        Me.GroupBox1.Controls.Add(Me.picPreviewSxedio)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        Me.ToolTip.SetToolTip(Me.GroupBox1, resources.GetString("GroupBox1.ToolTip"))
        '
        'ToolTip
        '
        Me.ToolTip.AutomaticDelay = 10
        Me.ToolTip.AutoPopDelay = 30000
        Me.ToolTip.InitialDelay = 10
        Me.ToolTip.ReshowDelay = 2
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        Me.ToolTip.SetToolTip(Me.Label13, resources.GetString("Label13.ToolTip"))
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        Me.ToolTip.SetToolTip(Me.Label12, resources.GetString("Label12.ToolTip"))
        '
        'checkFill
        '
        resources.ApplyResources(Me.checkFill, "checkFill")
        Me.checkFill.Name = "checkFill"
        Me.ToolTip.SetToolTip(Me.checkFill, resources.GetString("checkFill.ToolTip"))
        '
        'cboBrush
        '
        resources.ApplyResources(Me.cboBrush, "cboBrush")
        Appearance3.FontData.Bold = CType(resources.GetObject("resource.Bold1"), Infragistics.Win.DefaultableBoolean)
        Appearance3.FontData.Italic = CType(resources.GetObject("resource.Italic1"), Infragistics.Win.DefaultableBoolean)
        Appearance3.FontData.Name = resources.GetString("resource.Name1")
        Appearance3.FontData.SizeInPoints = CType(resources.GetObject("resource.SizeInPoints1"), Single)
        Appearance3.FontData.Strikeout = CType(resources.GetObject("resource.Strikeout1"), Infragistics.Win.DefaultableBoolean)
        Appearance3.FontData.Underline = CType(resources.GetObject("resource.Underline1"), Infragistics.Win.DefaultableBoolean)
        Me.cboBrush.Appearance = Appearance3
        Me.cboBrush.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboBrush.Name = "cboBrush"
        Me.ToolTip.SetToolTip(Me.cboBrush, resources.GetString("cboBrush.ToolTip"))
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        Me.ToolTip.SetToolTip(Me.Label11, resources.GetString("Label11.ToolTip"))
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        Me.ToolTip.SetToolTip(Me.Label10, resources.GetString("Label10.ToolTip"))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        Me.ToolTip.SetToolTip(Me.Label6, resources.GetString("Label6.ToolTip"))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.ToolTip.SetToolTip(Me.Label4, resources.GetString("Label4.ToolTip"))
        '
        'ultraPosostoDiafanias
        '
        resources.ApplyResources(Me.ultraPosostoDiafanias, "ultraPosostoDiafanias")
        Appearance4.FontData.Bold = CType(resources.GetObject("resource.Bold2"), Infragistics.Win.DefaultableBoolean)
        Appearance4.FontData.Italic = CType(resources.GetObject("resource.Italic2"), Infragistics.Win.DefaultableBoolean)
        Appearance4.FontData.Name = resources.GetString("resource.Name2")
        Appearance4.FontData.SizeInPoints = CType(resources.GetObject("resource.SizeInPoints2"), Single)
        Appearance4.FontData.Strikeout = CType(resources.GetObject("resource.Strikeout2"), Infragistics.Win.DefaultableBoolean)
        Appearance4.FontData.Underline = CType(resources.GetObject("resource.Underline2"), Infragistics.Win.DefaultableBoolean)
        Me.ultraPosostoDiafanias.Appearance = Appearance4
        Me.ultraPosostoDiafanias.FormatString = ""
        Me.ultraPosostoDiafanias.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsWithPadding
        Me.ultraPosostoDiafanias.MaskInput = "nnn"
        Me.ultraPosostoDiafanias.MaxValue = 999
        Me.ultraPosostoDiafanias.MinValue = -999
        Me.ultraPosostoDiafanias.Name = "ultraPosostoDiafanias"
        Me.ultraPosostoDiafanias.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ultraPosostoDiafanias.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.ToolTip.SetToolTip(Me.ultraPosostoDiafanias, resources.GetString("ultraPosostoDiafanias.ToolTip"))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        Me.ToolTip.SetToolTip(Me.Label7, resources.GetString("Label7.ToolTip"))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        Me.ToolTip.SetToolTip(Me.Label5, resources.GetString("Label5.ToolTip"))
        '
        'cboDashStyle
        '
        resources.ApplyResources(Me.cboDashStyle, "cboDashStyle")
        Appearance5.FontData.Bold = CType(resources.GetObject("resource.Bold3"), Infragistics.Win.DefaultableBoolean)
        Appearance5.FontData.Italic = CType(resources.GetObject("resource.Italic3"), Infragistics.Win.DefaultableBoolean)
        Appearance5.FontData.Name = resources.GetString("resource.Name3")
        Appearance5.FontData.SizeInPoints = CType(resources.GetObject("resource.SizeInPoints3"), Single)
        Appearance5.FontData.Strikeout = CType(resources.GetObject("resource.Strikeout3"), Infragistics.Win.DefaultableBoolean)
        Appearance5.FontData.Underline = CType(resources.GetObject("resource.Underline3"), Infragistics.Win.DefaultableBoolean)
        Me.cboDashStyle.Appearance = Appearance5
        Me.cboDashStyle.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboDashStyle.Name = "cboDashStyle"
        Me.ToolTip.SetToolTip(Me.cboDashStyle, resources.GetString("cboDashStyle.ToolTip"))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        Me.ToolTip.SetToolTip(Me.Label9, resources.GetString("Label9.ToolTip"))
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        Me.ToolTip.SetToolTip(Me.Label8, resources.GetString("Label8.ToolTip"))
        '
        'chPerigrama
        '
        resources.ApplyResources(Me.chPerigrama, "chPerigrama")
        Me.chPerigrama.Name = "chPerigrama"
        Me.ToolTip.SetToolTip(Me.chPerigrama, resources.GetString("chPerigrama.ToolTip"))
        '
        'ultraPosostoDiafaniasPerigramma
        '
        resources.ApplyResources(Me.ultraPosostoDiafaniasPerigramma, "ultraPosostoDiafaniasPerigramma")
        Appearance6.FontData.Bold = CType(resources.GetObject("resource.Bold4"), Infragistics.Win.DefaultableBoolean)
        Appearance6.FontData.Italic = CType(resources.GetObject("resource.Italic4"), Infragistics.Win.DefaultableBoolean)
        Appearance6.FontData.Name = resources.GetString("resource.Name4")
        Appearance6.FontData.SizeInPoints = CType(resources.GetObject("resource.SizeInPoints4"), Single)
        Appearance6.FontData.Strikeout = CType(resources.GetObject("resource.Strikeout4"), Infragistics.Win.DefaultableBoolean)
        Appearance6.FontData.Underline = CType(resources.GetObject("resource.Underline4"), Infragistics.Win.DefaultableBoolean)
        Me.ultraPosostoDiafaniasPerigramma.Appearance = Appearance6
        Me.ultraPosostoDiafaniasPerigramma.FormatString = ""
        Me.ultraPosostoDiafaniasPerigramma.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsWithPadding
        Me.ultraPosostoDiafaniasPerigramma.MaskInput = "nnn"
        Me.ultraPosostoDiafaniasPerigramma.MaxValue = 999
        Me.ultraPosostoDiafaniasPerigramma.MinValue = -999
        Me.ultraPosostoDiafaniasPerigramma.Name = "ultraPosostoDiafaniasPerigramma"
        Me.ultraPosostoDiafaniasPerigramma.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ultraPosostoDiafaniasPerigramma.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.ToolTip.SetToolTip(Me.ultraPosostoDiafaniasPerigramma, resources.GetString("ultraPosostoDiafaniasPerigramma.ToolTip"))
        '
        'UltraBrushDashColorTransparency
        '
        resources.ApplyResources(Me.UltraBrushDashColorTransparency, "UltraBrushDashColorTransparency")
        Appearance1.FontData.Bold = CType(resources.GetObject("resource.Bold5"), Infragistics.Win.DefaultableBoolean)
        Appearance1.FontData.Italic = CType(resources.GetObject("resource.Italic5"), Infragistics.Win.DefaultableBoolean)
        Appearance1.FontData.Name = resources.GetString("resource.Name5")
        Appearance1.FontData.SizeInPoints = CType(resources.GetObject("resource.SizeInPoints5"), Single)
        Appearance1.FontData.Strikeout = CType(resources.GetObject("resource.Strikeout5"), Infragistics.Win.DefaultableBoolean)
        Appearance1.FontData.Underline = CType(resources.GetObject("resource.Underline5"), Infragistics.Win.DefaultableBoolean)
        Me.UltraBrushDashColorTransparency.Appearance = Appearance1
        Me.UltraBrushDashColorTransparency.FormatString = ""
        Me.UltraBrushDashColorTransparency.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsWithPadding
        Me.UltraBrushDashColorTransparency.MaskInput = "nnn"
        Me.UltraBrushDashColorTransparency.MaxValue = 999
        Me.UltraBrushDashColorTransparency.MinValue = -999
        Me.UltraBrushDashColorTransparency.Name = "UltraBrushDashColorTransparency"
        Me.UltraBrushDashColorTransparency.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.UltraBrushDashColorTransparency.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.ToolTip.SetToolTip(Me.UltraBrushDashColorTransparency, resources.GetString("UltraBrushDashColorTransparency.ToolTip"))
        Me.UltraBrushDashColorTransparency.Value = 250
        '
        'cboDesignStyle
        '
        resources.ApplyResources(Me.cboDesignStyle, "cboDesignStyle")
        Me.cboDesignStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDesignStyle.Name = "cboDesignStyle"
        Me.ToolTip.SetToolTip(Me.cboDesignStyle, resources.GetString("cboDesignStyle.ToolTip"))
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label14.Name = "Label14"
        Me.ToolTip.SetToolTip(Me.Label14, resources.GetString("Label14.ToolTip"))
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label15.Name = "Label15"
        Me.ToolTip.SetToolTip(Me.Label15, resources.GetString("Label15.ToolTip"))
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        Me.ToolTip.SetToolTip(Me.Label19, resources.GetString("Label19.ToolTip"))
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        Me.ToolTip.SetToolTip(Me.Label18, resources.GetString("Label18.ToolTip"))
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        Me.ToolTip.SetToolTip(Me.Label17, resources.GetString("Label17.ToolTip"))
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label16.Name = "Label16"
        Me.ToolTip.SetToolTip(Me.Label16, resources.GetString("Label16.ToolTip"))
        '
        'gbDesign
        '
        resources.ApplyResources(Me.gbDesign, "gbDesign")
        Me.gbDesign.Controls.Add(Me.Label16)
        Me.gbDesign.Controls.Add(Me.cboAllouBrushDashColor)
        Me.gbDesign.Controls.Add(Me.cboXrwmaAllou)
        Me.gbDesign.Controls.Add(Me.cboAllouPerigrammaColor)
        Me.gbDesign.Controls.Add(Me.Label17)
        Me.gbDesign.Controls.Add(Me.Label18)
        Me.gbDesign.Controls.Add(Me.Label19)
        Me.gbDesign.Controls.Add(Me.Label15)
        Me.gbDesign.Controls.Add(Me.Label14)
        Me.gbDesign.Controls.Add(Me.cboSxedioBrushDashColor)
        Me.gbDesign.Controls.Add(Me.cboXrwmaSxedio)
        Me.gbDesign.Controls.Add(Me.cboYparxousaBrushDashColor)
        Me.gbDesign.Controls.Add(Me.cboXrwmaYparxousa)
        Me.gbDesign.Controls.Add(Me.cboSxedioPerigrammaColor)
        Me.gbDesign.Controls.Add(Me.cboDesignStyle)
        Me.gbDesign.Controls.Add(Me.UltraBrushDashColorTransparency)
        Me.gbDesign.Controls.Add(Me.cboYparxousaPerigrammaColor)
        Me.gbDesign.Controls.Add(Me.ultraPosostoDiafaniasPerigramma)
        Me.gbDesign.Controls.Add(Me.chPerigrama)
        Me.gbDesign.Controls.Add(Me.Label8)
        Me.gbDesign.Controls.Add(Me.Label9)
        Me.gbDesign.Controls.Add(Me.cboDashStyle)
        Me.gbDesign.Controls.Add(Me.Label5)
        Me.gbDesign.Controls.Add(Me.Label7)
        Me.gbDesign.Controls.Add(Me.ultraPosostoDiafanias)
        Me.gbDesign.Controls.Add(Me.Label4)
        Me.gbDesign.Controls.Add(Me.Label6)
        Me.gbDesign.Controls.Add(Me.Label10)
        Me.gbDesign.Controls.Add(Me.Label11)
        Me.gbDesign.Controls.Add(Me.cboBrush)
        Me.gbDesign.Controls.Add(Me.checkFill)
        Me.gbDesign.Controls.Add(Me.Label12)
        Me.gbDesign.Controls.Add(Me.Label13)
        Me.gbDesign.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.gbDesign.Name = "gbDesign"
        Me.gbDesign.TabStop = False
        Me.ToolTip.SetToolTip(Me.gbDesign, resources.GetString("gbDesign.ToolTip"))
        '
        'cboAllouBrushDashColor
        '
        resources.ApplyResources(Me.cboAllouBrushDashColor, "cboAllouBrushDashColor")
        Me.cboAllouBrushDashColor.ColorType = ColorPickerCombo.ColorPickerCombo.ColorEnum.Brush
        Me.cboAllouBrushDashColor.FocusStyle = ColorPickerCombo.ColorPickerCombo.FocusStyleEnum.Standard
        Me.cboAllouBrushDashColor.Name = "cboAllouBrushDashColor"
        Me.cboAllouBrushDashColor.SelectedColor = System.Drawing.Color.LimeGreen
        Me.ToolTip.SetToolTip(Me.cboAllouBrushDashColor, resources.GetString("cboAllouBrushDashColor.ToolTip"))
        '
        'cboXrwmaAllou
        '
        resources.ApplyResources(Me.cboXrwmaAllou, "cboXrwmaAllou")
        Me.cboXrwmaAllou.ColorType = ColorPickerCombo.ColorPickerCombo.ColorEnum.Brush
        Me.cboXrwmaAllou.FocusStyle = ColorPickerCombo.ColorPickerCombo.FocusStyleEnum.Standard
        Me.cboXrwmaAllou.Name = "cboXrwmaAllou"
        Me.cboXrwmaAllou.SelectedColor = System.Drawing.Color.Green
        Me.ToolTip.SetToolTip(Me.cboXrwmaAllou, resources.GetString("cboXrwmaAllou.ToolTip"))
        '
        'cboAllouPerigrammaColor
        '
        resources.ApplyResources(Me.cboAllouPerigrammaColor, "cboAllouPerigrammaColor")
        Me.cboAllouPerigrammaColor.ColorType = ColorPickerCombo.ColorPickerCombo.ColorEnum.Brush
        Me.cboAllouPerigrammaColor.FocusStyle = ColorPickerCombo.ColorPickerCombo.FocusStyleEnum.Standard
        Me.cboAllouPerigrammaColor.Name = "cboAllouPerigrammaColor"
        Me.cboAllouPerigrammaColor.SelectedColor = System.Drawing.Color.Green
        Me.ToolTip.SetToolTip(Me.cboAllouPerigrammaColor, resources.GetString("cboAllouPerigrammaColor.ToolTip"))
        '
        'cboSxedioBrushDashColor
        '
        resources.ApplyResources(Me.cboSxedioBrushDashColor, "cboSxedioBrushDashColor")
        Me.cboSxedioBrushDashColor.ColorType = ColorPickerCombo.ColorPickerCombo.ColorEnum.Brush
        Me.cboSxedioBrushDashColor.FocusStyle = ColorPickerCombo.ColorPickerCombo.FocusStyleEnum.Standard
        Me.cboSxedioBrushDashColor.Name = "cboSxedioBrushDashColor"
        Me.cboSxedioBrushDashColor.SelectedColor = System.Drawing.Color.LightSalmon
        Me.ToolTip.SetToolTip(Me.cboSxedioBrushDashColor, resources.GetString("cboSxedioBrushDashColor.ToolTip"))
        '
        'cboXrwmaSxedio
        '
        resources.ApplyResources(Me.cboXrwmaSxedio, "cboXrwmaSxedio")
        Me.cboXrwmaSxedio.ColorType = ColorPickerCombo.ColorPickerCombo.ColorEnum.Brush
        Me.cboXrwmaSxedio.FocusStyle = ColorPickerCombo.ColorPickerCombo.FocusStyleEnum.Standard
        Me.cboXrwmaSxedio.Name = "cboXrwmaSxedio"
        Me.cboXrwmaSxedio.SelectedColor = System.Drawing.Color.Red
        Me.ToolTip.SetToolTip(Me.cboXrwmaSxedio, resources.GetString("cboXrwmaSxedio.ToolTip"))
        '
        'cboYparxousaBrushDashColor
        '
        resources.ApplyResources(Me.cboYparxousaBrushDashColor, "cboYparxousaBrushDashColor")
        Me.cboYparxousaBrushDashColor.ColorType = ColorPickerCombo.ColorPickerCombo.ColorEnum.Brush
        Me.cboYparxousaBrushDashColor.FocusStyle = ColorPickerCombo.ColorPickerCombo.FocusStyleEnum.Standard
        Me.cboYparxousaBrushDashColor.Name = "cboYparxousaBrushDashColor"
        Me.cboYparxousaBrushDashColor.SelectedColor = System.Drawing.Color.LightSteelBlue
        Me.ToolTip.SetToolTip(Me.cboYparxousaBrushDashColor, resources.GetString("cboYparxousaBrushDashColor.ToolTip"))
        '
        'cboXrwmaYparxousa
        '
        resources.ApplyResources(Me.cboXrwmaYparxousa, "cboXrwmaYparxousa")
        Me.cboXrwmaYparxousa.ColorType = ColorPickerCombo.ColorPickerCombo.ColorEnum.Brush
        Me.cboXrwmaYparxousa.FocusStyle = ColorPickerCombo.ColorPickerCombo.FocusStyleEnum.Standard
        Me.cboXrwmaYparxousa.Name = "cboXrwmaYparxousa"
        Me.cboXrwmaYparxousa.SelectedColor = System.Drawing.Color.Blue
        Me.ToolTip.SetToolTip(Me.cboXrwmaYparxousa, resources.GetString("cboXrwmaYparxousa.ToolTip"))
        '
        'cboSxedioPerigrammaColor
        '
        resources.ApplyResources(Me.cboSxedioPerigrammaColor, "cboSxedioPerigrammaColor")
        Me.cboSxedioPerigrammaColor.ColorType = ColorPickerCombo.ColorPickerCombo.ColorEnum.Brush
        Me.cboSxedioPerigrammaColor.FocusStyle = ColorPickerCombo.ColorPickerCombo.FocusStyleEnum.Standard
        Me.cboSxedioPerigrammaColor.Name = "cboSxedioPerigrammaColor"
        Me.cboSxedioPerigrammaColor.SelectedColor = System.Drawing.Color.Red
        Me.ToolTip.SetToolTip(Me.cboSxedioPerigrammaColor, resources.GetString("cboSxedioPerigrammaColor.ToolTip"))
        '
        'cboYparxousaPerigrammaColor
        '
        resources.ApplyResources(Me.cboYparxousaPerigrammaColor, "cboYparxousaPerigrammaColor")
        Me.cboYparxousaPerigrammaColor.ColorType = ColorPickerCombo.ColorPickerCombo.ColorEnum.Brush
        Me.cboYparxousaPerigrammaColor.FocusStyle = ColorPickerCombo.ColorPickerCombo.FocusStyleEnum.Standard
        Me.cboYparxousaPerigrammaColor.Name = "cboYparxousaPerigrammaColor"
        Me.cboYparxousaPerigrammaColor.SelectedColor = System.Drawing.Color.Blue
        Me.ToolTip.SetToolTip(Me.cboYparxousaPerigrammaColor, resources.GetString("cboYparxousaPerigrammaColor.ToolTip"))
        '
        'picPreviewAllou
        '
        resources.ApplyResources(Me.picPreviewAllou, "picPreviewAllou")
        Me.picPreviewAllou.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPreviewAllou.Name = "picPreviewAllou"
        Me.picPreviewAllou.TabStop = False
        Me.ToolTip.SetToolTip(Me.picPreviewAllou, resources.GetString("picPreviewAllou.ToolTip"))
        '
        'picPreviewYparx
        '
        resources.ApplyResources(Me.picPreviewYparx, "picPreviewYparx")
        Me.picPreviewYparx.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPreviewYparx.Name = "picPreviewYparx"
        Me.picPreviewYparx.TabStop = False
        Me.ToolTip.SetToolTip(Me.picPreviewYparx, resources.GetString("picPreviewYparx.ToolTip"))
        '
        'picPreviewSxedio
        '
        resources.ApplyResources(Me.picPreviewSxedio, "picPreviewSxedio")
        Me.picPreviewSxedio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPreviewSxedio.Name = "picPreviewSxedio"
        Me.picPreviewSxedio.TabStop = False
        Me.ToolTip.SetToolTip(Me.picPreviewSxedio, resources.GetString("picPreviewSxedio.ToolTip"))
        '
        'frmTreatmentWork
        '
        Me.AcceptButton = Me.btnSave
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.gbDesign)
        Me.Controls.Add(Me.gbLeptomeries)
        Me.Name = "frmTreatmentWork"
        Me.ShowInTaskbar = False
        Me.ToolTip.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.gbLeptomeries.ResumeLayout(False)
        Me.gbLeptomeries.PerformLayout()
        CType(Me.cboCategory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.ultraPosostoDiafanias, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ultraPosostoDiafaniasPerigramma, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraBrushDashColorTransparency, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbDesign.ResumeLayout(False)
        CType(Me.picPreviewAllou, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPreviewYparx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPreviewSxedio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class

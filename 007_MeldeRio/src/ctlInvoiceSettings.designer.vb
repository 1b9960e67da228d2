<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlInvoiceSettings
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlInvoiceSettings))
        Me.LayoutControlRoot = New DevExpress.XtraLayout.LayoutControl()
        Me.TextEditInvoiceEmailBody = New DevExpress.XtraEditors.MemoEdit()
        Me.TextEditInvoiceEmailSubject = New DevExpress.XtraEditors.TextEdit()
        Me.TextEditFooterLeft = New DevExpress.XtraEditors.TextEdit()
        Me.btnPrintPreview = New DevExpress.XtraEditors.SimpleButton()
        Me.CtlPicEditLogo = New MeldeRio.ctlPicEdit()
        Me.TextEditFooterCenter = New DevExpress.XtraEditors.TextEdit()
        Me.MemoEditGrandTotalInfo = New DevExpress.XtraEditors.MemoEdit()
        Me.MemoEditPrintNotes = New DevExpress.XtraEditors.MemoEdit()
        Me.txtPrintLine4 = New DevExpress.XtraEditors.TextEdit()
        Me.txtPrintLine3 = New DevExpress.XtraEditors.TextEdit()
        Me.txtPrintLine2 = New DevExpress.XtraEditors.TextEdit()
        Me.txtPrintLine1 = New DevExpress.XtraEditors.TextEdit()
        Me.txtPrintLine5 = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup7 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem18 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem19 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.XtraTabControlContainer = New DevExpress.XtraTab.XtraTabControl()
        Me.TabPrint = New DevExpress.XtraTab.XtraTabPage()
        Me.TabIssue = New DevExpress.XtraTab.XtraTabPage()
        Me.LayoutControlIssueRoot = New DevExpress.XtraLayout.LayoutControl()
        Me.SimpleButtonRegisterToMyData = New DevExpress.XtraEditors.SimpleButton()
        Me.CheckEditEInvoiceSandbox = New DevExpress.XtraEditors.CheckEdit()
        Me.CtlListSeries1 = New MeldeRio.ctlListSeries()
        Me.SimpleButtonCheckMyDataConnection = New DevExpress.XtraEditors.SimpleButton()
        Me.TextEditEInvoiceApiToken = New DevExpress.XtraEditors.TextEdit()
        Me.TextEditEInvoiceUserName = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit8 = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup4 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup6 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem15 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItemCheckEditTestingApi = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem16 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup5 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem17 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.LayoutControlRoot, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlRoot.SuspendLayout()
        CType(Me.TextEditInvoiceEmailBody.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEditInvoiceEmailSubject.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEditFooterLeft.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEditFooterCenter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MemoEditGrandTotalInfo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MemoEditPrintNotes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrintLine4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrintLine3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrintLine2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrintLine1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrintLine5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControlContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControlContainer.SuspendLayout()
        Me.TabPrint.SuspendLayout()
        Me.TabIssue.SuspendLayout()
        CType(Me.LayoutControlIssueRoot, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlIssueRoot.SuspendLayout()
        CType(Me.CheckEditEInvoiceSandbox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEditEInvoiceApiToken.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEditEInvoiceUserName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItemCheckEditTestingApi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControlRoot
        '
        resources.ApplyResources(Me.LayoutControlRoot, "LayoutControlRoot")
        Me.LayoutControlRoot.Appearance.DisabledLayoutGroupCaption.GradientMode = CType(resources.GetObject("LayoutControlRoot.Appearance.DisabledLayoutGroupCaption.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LayoutControlRoot.Appearance.DisabledLayoutGroupCaption.Image = CType(resources.GetObject("LayoutControlRoot.Appearance.DisabledLayoutGroupCaption.Image"), System.Drawing.Image)
        Me.LayoutControlRoot.Appearance.DisabledLayoutItem.GradientMode = CType(resources.GetObject("LayoutControlRoot.Appearance.DisabledLayoutItem.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LayoutControlRoot.Appearance.DisabledLayoutItem.Image = CType(resources.GetObject("LayoutControlRoot.Appearance.DisabledLayoutItem.Image"), System.Drawing.Image)
        Me.LayoutControlRoot.Controls.Add(Me.TextEditInvoiceEmailBody)
        Me.LayoutControlRoot.Controls.Add(Me.TextEditInvoiceEmailSubject)
        Me.LayoutControlRoot.Controls.Add(Me.TextEditFooterLeft)
        Me.LayoutControlRoot.Controls.Add(Me.btnPrintPreview)
        Me.LayoutControlRoot.Controls.Add(Me.CtlPicEditLogo)
        Me.LayoutControlRoot.Controls.Add(Me.TextEditFooterCenter)
        Me.LayoutControlRoot.Controls.Add(Me.MemoEditGrandTotalInfo)
        Me.LayoutControlRoot.Controls.Add(Me.MemoEditPrintNotes)
        Me.LayoutControlRoot.Controls.Add(Me.txtPrintLine4)
        Me.LayoutControlRoot.Controls.Add(Me.txtPrintLine3)
        Me.LayoutControlRoot.Controls.Add(Me.txtPrintLine2)
        Me.LayoutControlRoot.Controls.Add(Me.txtPrintLine1)
        Me.LayoutControlRoot.Controls.Add(Me.txtPrintLine5)
        Me.LayoutControlRoot.Name = "LayoutControlRoot"
        Me.LayoutControlRoot.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(1323, 283, 369, 380)
        Me.LayoutControlRoot.Root = Me.LayoutControlGroup1
        '
        'TextEditInvoiceEmailBody
        '
        resources.ApplyResources(Me.TextEditInvoiceEmailBody, "TextEditInvoiceEmailBody")
        Me.TextEditInvoiceEmailBody.Name = "TextEditInvoiceEmailBody"
        Me.TextEditInvoiceEmailBody.Properties.AccessibleDescription = resources.GetString("TextEditInvoiceEmailBody.Properties.AccessibleDescription")
        Me.TextEditInvoiceEmailBody.Properties.AccessibleName = resources.GetString("TextEditInvoiceEmailBody.Properties.AccessibleName")
        Me.TextEditInvoiceEmailBody.Properties.NullText = resources.GetString("TextEditInvoiceEmailBody.Properties.NullText")
        Me.TextEditInvoiceEmailBody.Properties.NullValuePrompt = resources.GetString("TextEditInvoiceEmailBody.Properties.NullValuePrompt")
        Me.TextEditInvoiceEmailBody.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("TextEditInvoiceEmailBody.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.TextEditInvoiceEmailBody.StyleController = Me.LayoutControlRoot
        '
        'TextEditInvoiceEmailSubject
        '
        resources.ApplyResources(Me.TextEditInvoiceEmailSubject, "TextEditInvoiceEmailSubject")
        Me.TextEditInvoiceEmailSubject.Name = "TextEditInvoiceEmailSubject"
        Me.TextEditInvoiceEmailSubject.Properties.AccessibleDescription = resources.GetString("TextEditInvoiceEmailSubject.Properties.AccessibleDescription")
        Me.TextEditInvoiceEmailSubject.Properties.AccessibleName = resources.GetString("TextEditInvoiceEmailSubject.Properties.AccessibleName")
        Me.TextEditInvoiceEmailSubject.Properties.AutoHeight = CType(resources.GetObject("TextEditInvoiceEmailSubject.Properties.AutoHeight"), Boolean)
        Me.TextEditInvoiceEmailSubject.Properties.Mask.AutoComplete = CType(resources.GetObject("TextEditInvoiceEmailSubject.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.TextEditInvoiceEmailSubject.Properties.Mask.BeepOnError = CType(resources.GetObject("TextEditInvoiceEmailSubject.Properties.Mask.BeepOnError"), Boolean)
        Me.TextEditInvoiceEmailSubject.Properties.Mask.EditMask = resources.GetString("TextEditInvoiceEmailSubject.Properties.Mask.EditMask")
        Me.TextEditInvoiceEmailSubject.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("TextEditInvoiceEmailSubject.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.TextEditInvoiceEmailSubject.Properties.Mask.MaskType = CType(resources.GetObject("TextEditInvoiceEmailSubject.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.TextEditInvoiceEmailSubject.Properties.Mask.PlaceHolder = CType(resources.GetObject("TextEditInvoiceEmailSubject.Properties.Mask.PlaceHolder"), Char)
        Me.TextEditInvoiceEmailSubject.Properties.Mask.SaveLiteral = CType(resources.GetObject("TextEditInvoiceEmailSubject.Properties.Mask.SaveLiteral"), Boolean)
        Me.TextEditInvoiceEmailSubject.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("TextEditInvoiceEmailSubject.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.TextEditInvoiceEmailSubject.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("TextEditInvoiceEmailSubject.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.TextEditInvoiceEmailSubject.Properties.NullValuePrompt = resources.GetString("TextEditInvoiceEmailSubject.Properties.NullValuePrompt")
        Me.TextEditInvoiceEmailSubject.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("TextEditInvoiceEmailSubject.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.TextEditInvoiceEmailSubject.StyleController = Me.LayoutControlRoot
        '
        'TextEditFooterLeft
        '
        resources.ApplyResources(Me.TextEditFooterLeft, "TextEditFooterLeft")
        Me.TextEditFooterLeft.Name = "TextEditFooterLeft"
        Me.TextEditFooterLeft.Properties.AccessibleDescription = resources.GetString("TextEditFooterLeft.Properties.AccessibleDescription")
        Me.TextEditFooterLeft.Properties.AccessibleName = resources.GetString("TextEditFooterLeft.Properties.AccessibleName")
        Me.TextEditFooterLeft.Properties.AutoHeight = CType(resources.GetObject("TextEditFooterLeft.Properties.AutoHeight"), Boolean)
        Me.TextEditFooterLeft.Properties.Mask.AutoComplete = CType(resources.GetObject("TextEditFooterLeft.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.TextEditFooterLeft.Properties.Mask.BeepOnError = CType(resources.GetObject("TextEditFooterLeft.Properties.Mask.BeepOnError"), Boolean)
        Me.TextEditFooterLeft.Properties.Mask.EditMask = resources.GetString("TextEditFooterLeft.Properties.Mask.EditMask")
        Me.TextEditFooterLeft.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("TextEditFooterLeft.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.TextEditFooterLeft.Properties.Mask.MaskType = CType(resources.GetObject("TextEditFooterLeft.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.TextEditFooterLeft.Properties.Mask.PlaceHolder = CType(resources.GetObject("TextEditFooterLeft.Properties.Mask.PlaceHolder"), Char)
        Me.TextEditFooterLeft.Properties.Mask.SaveLiteral = CType(resources.GetObject("TextEditFooterLeft.Properties.Mask.SaveLiteral"), Boolean)
        Me.TextEditFooterLeft.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("TextEditFooterLeft.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.TextEditFooterLeft.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("TextEditFooterLeft.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.TextEditFooterLeft.Properties.NullValuePrompt = resources.GetString("TextEditFooterLeft.Properties.NullValuePrompt")
        Me.TextEditFooterLeft.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("TextEditFooterLeft.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.TextEditFooterLeft.StyleController = Me.LayoutControlRoot
        '
        'btnPrintPreview
        '
        resources.ApplyResources(Me.btnPrintPreview, "btnPrintPreview")
        Me.btnPrintPreview.Name = "btnPrintPreview"
        Me.btnPrintPreview.StyleController = Me.LayoutControlRoot
        '
        'CtlPicEditLogo
        '
        Me.CtlPicEditLogo.AcceptOnlyImages = False
        resources.ApplyResources(Me.CtlPicEditLogo, "CtlPicEditLogo")
        Me.CtlPicEditLogo.isImage = True
        Me.CtlPicEditLogo.Name = "CtlPicEditLogo"
        Me.CtlPicEditLogo.SelectedFile = Nothing
        '
        'TextEditFooterCenter
        '
        resources.ApplyResources(Me.TextEditFooterCenter, "TextEditFooterCenter")
        Me.TextEditFooterCenter.Name = "TextEditFooterCenter"
        Me.TextEditFooterCenter.Properties.AccessibleDescription = resources.GetString("TextEditFooterCenter.Properties.AccessibleDescription")
        Me.TextEditFooterCenter.Properties.AccessibleName = resources.GetString("TextEditFooterCenter.Properties.AccessibleName")
        Me.TextEditFooterCenter.Properties.AutoHeight = CType(resources.GetObject("TextEditFooterCenter.Properties.AutoHeight"), Boolean)
        Me.TextEditFooterCenter.Properties.Mask.AutoComplete = CType(resources.GetObject("TextEditFooterCenter.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.TextEditFooterCenter.Properties.Mask.BeepOnError = CType(resources.GetObject("TextEditFooterCenter.Properties.Mask.BeepOnError"), Boolean)
        Me.TextEditFooterCenter.Properties.Mask.EditMask = resources.GetString("TextEditFooterCenter.Properties.Mask.EditMask")
        Me.TextEditFooterCenter.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("TextEditFooterCenter.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.TextEditFooterCenter.Properties.Mask.MaskType = CType(resources.GetObject("TextEditFooterCenter.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.TextEditFooterCenter.Properties.Mask.PlaceHolder = CType(resources.GetObject("TextEditFooterCenter.Properties.Mask.PlaceHolder"), Char)
        Me.TextEditFooterCenter.Properties.Mask.SaveLiteral = CType(resources.GetObject("TextEditFooterCenter.Properties.Mask.SaveLiteral"), Boolean)
        Me.TextEditFooterCenter.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("TextEditFooterCenter.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.TextEditFooterCenter.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("TextEditFooterCenter.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.TextEditFooterCenter.Properties.NullValuePrompt = resources.GetString("TextEditFooterCenter.Properties.NullValuePrompt")
        Me.TextEditFooterCenter.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("TextEditFooterCenter.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.TextEditFooterCenter.StyleController = Me.LayoutControlRoot
        '
        'MemoEditGrandTotalInfo
        '
        resources.ApplyResources(Me.MemoEditGrandTotalInfo, "MemoEditGrandTotalInfo")
        Me.MemoEditGrandTotalInfo.Name = "MemoEditGrandTotalInfo"
        Me.MemoEditGrandTotalInfo.Properties.AccessibleDescription = resources.GetString("MemoEditGrandTotalInfo.Properties.AccessibleDescription")
        Me.MemoEditGrandTotalInfo.Properties.AccessibleName = resources.GetString("MemoEditGrandTotalInfo.Properties.AccessibleName")
        Me.MemoEditGrandTotalInfo.Properties.NullValuePrompt = resources.GetString("MemoEditGrandTotalInfo.Properties.NullValuePrompt")
        Me.MemoEditGrandTotalInfo.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("MemoEditGrandTotalInfo.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.MemoEditGrandTotalInfo.StyleController = Me.LayoutControlRoot
        '
        'MemoEditPrintNotes
        '
        resources.ApplyResources(Me.MemoEditPrintNotes, "MemoEditPrintNotes")
        Me.MemoEditPrintNotes.Name = "MemoEditPrintNotes"
        Me.MemoEditPrintNotes.Properties.AccessibleDescription = resources.GetString("MemoEditPrintNotes.Properties.AccessibleDescription")
        Me.MemoEditPrintNotes.Properties.AccessibleName = resources.GetString("MemoEditPrintNotes.Properties.AccessibleName")
        Me.MemoEditPrintNotes.Properties.NullValuePrompt = resources.GetString("MemoEditPrintNotes.Properties.NullValuePrompt")
        Me.MemoEditPrintNotes.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("MemoEditPrintNotes.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.MemoEditPrintNotes.StyleController = Me.LayoutControlRoot
        '
        'txtPrintLine4
        '
        resources.ApplyResources(Me.txtPrintLine4, "txtPrintLine4")
        Me.txtPrintLine4.Name = "txtPrintLine4"
        Me.txtPrintLine4.Properties.AccessibleDescription = resources.GetString("txtPrintLine4.Properties.AccessibleDescription")
        Me.txtPrintLine4.Properties.AccessibleName = resources.GetString("txtPrintLine4.Properties.AccessibleName")
        Me.txtPrintLine4.Properties.AutoHeight = CType(resources.GetObject("txtPrintLine4.Properties.AutoHeight"), Boolean)
        Me.txtPrintLine4.Properties.Mask.AutoComplete = CType(resources.GetObject("txtPrintLine4.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.txtPrintLine4.Properties.Mask.BeepOnError = CType(resources.GetObject("txtPrintLine4.Properties.Mask.BeepOnError"), Boolean)
        Me.txtPrintLine4.Properties.Mask.EditMask = resources.GetString("txtPrintLine4.Properties.Mask.EditMask")
        Me.txtPrintLine4.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("txtPrintLine4.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.txtPrintLine4.Properties.Mask.MaskType = CType(resources.GetObject("txtPrintLine4.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.txtPrintLine4.Properties.Mask.PlaceHolder = CType(resources.GetObject("txtPrintLine4.Properties.Mask.PlaceHolder"), Char)
        Me.txtPrintLine4.Properties.Mask.SaveLiteral = CType(resources.GetObject("txtPrintLine4.Properties.Mask.SaveLiteral"), Boolean)
        Me.txtPrintLine4.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("txtPrintLine4.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.txtPrintLine4.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("txtPrintLine4.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.txtPrintLine4.Properties.MaxLength = 55
        Me.txtPrintLine4.Properties.NullValuePrompt = resources.GetString("txtPrintLine4.Properties.NullValuePrompt")
        Me.txtPrintLine4.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("txtPrintLine4.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.txtPrintLine4.StyleController = Me.LayoutControlRoot
        '
        'txtPrintLine3
        '
        resources.ApplyResources(Me.txtPrintLine3, "txtPrintLine3")
        Me.txtPrintLine3.Name = "txtPrintLine3"
        Me.txtPrintLine3.Properties.AccessibleDescription = resources.GetString("txtPrintLine3.Properties.AccessibleDescription")
        Me.txtPrintLine3.Properties.AccessibleName = resources.GetString("txtPrintLine3.Properties.AccessibleName")
        Me.txtPrintLine3.Properties.AutoHeight = CType(resources.GetObject("txtPrintLine3.Properties.AutoHeight"), Boolean)
        Me.txtPrintLine3.Properties.Mask.AutoComplete = CType(resources.GetObject("txtPrintLine3.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.txtPrintLine3.Properties.Mask.BeepOnError = CType(resources.GetObject("txtPrintLine3.Properties.Mask.BeepOnError"), Boolean)
        Me.txtPrintLine3.Properties.Mask.EditMask = resources.GetString("txtPrintLine3.Properties.Mask.EditMask")
        Me.txtPrintLine3.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("txtPrintLine3.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.txtPrintLine3.Properties.Mask.MaskType = CType(resources.GetObject("txtPrintLine3.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.txtPrintLine3.Properties.Mask.PlaceHolder = CType(resources.GetObject("txtPrintLine3.Properties.Mask.PlaceHolder"), Char)
        Me.txtPrintLine3.Properties.Mask.SaveLiteral = CType(resources.GetObject("txtPrintLine3.Properties.Mask.SaveLiteral"), Boolean)
        Me.txtPrintLine3.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("txtPrintLine3.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.txtPrintLine3.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("txtPrintLine3.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.txtPrintLine3.Properties.MaxLength = 55
        Me.txtPrintLine3.Properties.NullValuePrompt = resources.GetString("txtPrintLine3.Properties.NullValuePrompt")
        Me.txtPrintLine3.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("txtPrintLine3.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.txtPrintLine3.StyleController = Me.LayoutControlRoot
        '
        'txtPrintLine2
        '
        resources.ApplyResources(Me.txtPrintLine2, "txtPrintLine2")
        Me.txtPrintLine2.Name = "txtPrintLine2"
        Me.txtPrintLine2.Properties.AccessibleDescription = resources.GetString("txtPrintLine2.Properties.AccessibleDescription")
        Me.txtPrintLine2.Properties.AccessibleName = resources.GetString("txtPrintLine2.Properties.AccessibleName")
        Me.txtPrintLine2.Properties.AutoHeight = CType(resources.GetObject("txtPrintLine2.Properties.AutoHeight"), Boolean)
        Me.txtPrintLine2.Properties.Mask.AutoComplete = CType(resources.GetObject("txtPrintLine2.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.txtPrintLine2.Properties.Mask.BeepOnError = CType(resources.GetObject("txtPrintLine2.Properties.Mask.BeepOnError"), Boolean)
        Me.txtPrintLine2.Properties.Mask.EditMask = resources.GetString("txtPrintLine2.Properties.Mask.EditMask")
        Me.txtPrintLine2.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("txtPrintLine2.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.txtPrintLine2.Properties.Mask.MaskType = CType(resources.GetObject("txtPrintLine2.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.txtPrintLine2.Properties.Mask.PlaceHolder = CType(resources.GetObject("txtPrintLine2.Properties.Mask.PlaceHolder"), Char)
        Me.txtPrintLine2.Properties.Mask.SaveLiteral = CType(resources.GetObject("txtPrintLine2.Properties.Mask.SaveLiteral"), Boolean)
        Me.txtPrintLine2.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("txtPrintLine2.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.txtPrintLine2.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("txtPrintLine2.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.txtPrintLine2.Properties.MaxLength = 55
        Me.txtPrintLine2.Properties.NullValuePrompt = resources.GetString("txtPrintLine2.Properties.NullValuePrompt")
        Me.txtPrintLine2.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("txtPrintLine2.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.txtPrintLine2.StyleController = Me.LayoutControlRoot
        '
        'txtPrintLine1
        '
        resources.ApplyResources(Me.txtPrintLine1, "txtPrintLine1")
        Me.txtPrintLine1.Name = "txtPrintLine1"
        Me.txtPrintLine1.Properties.AccessibleDescription = resources.GetString("txtPrintLine1.Properties.AccessibleDescription")
        Me.txtPrintLine1.Properties.AccessibleName = resources.GetString("txtPrintLine1.Properties.AccessibleName")
        Me.txtPrintLine1.Properties.AutoHeight = CType(resources.GetObject("txtPrintLine1.Properties.AutoHeight"), Boolean)
        Me.txtPrintLine1.Properties.Mask.AutoComplete = CType(resources.GetObject("txtPrintLine1.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.txtPrintLine1.Properties.Mask.BeepOnError = CType(resources.GetObject("txtPrintLine1.Properties.Mask.BeepOnError"), Boolean)
        Me.txtPrintLine1.Properties.Mask.EditMask = resources.GetString("txtPrintLine1.Properties.Mask.EditMask")
        Me.txtPrintLine1.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("txtPrintLine1.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.txtPrintLine1.Properties.Mask.MaskType = CType(resources.GetObject("txtPrintLine1.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.txtPrintLine1.Properties.Mask.PlaceHolder = CType(resources.GetObject("txtPrintLine1.Properties.Mask.PlaceHolder"), Char)
        Me.txtPrintLine1.Properties.Mask.SaveLiteral = CType(resources.GetObject("txtPrintLine1.Properties.Mask.SaveLiteral"), Boolean)
        Me.txtPrintLine1.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("txtPrintLine1.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.txtPrintLine1.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("txtPrintLine1.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.txtPrintLine1.Properties.MaxLength = 55
        Me.txtPrintLine1.Properties.NullValuePrompt = resources.GetString("txtPrintLine1.Properties.NullValuePrompt")
        Me.txtPrintLine1.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("txtPrintLine1.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.txtPrintLine1.StyleController = Me.LayoutControlRoot
        '
        'txtPrintLine5
        '
        resources.ApplyResources(Me.txtPrintLine5, "txtPrintLine5")
        Me.txtPrintLine5.Name = "txtPrintLine5"
        Me.txtPrintLine5.Properties.AccessibleDescription = resources.GetString("txtPrintLine5.Properties.AccessibleDescription")
        Me.txtPrintLine5.Properties.AccessibleName = resources.GetString("txtPrintLine5.Properties.AccessibleName")
        Me.txtPrintLine5.Properties.AutoHeight = CType(resources.GetObject("txtPrintLine5.Properties.AutoHeight"), Boolean)
        Me.txtPrintLine5.Properties.Mask.AutoComplete = CType(resources.GetObject("txtPrintLine5.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.txtPrintLine5.Properties.Mask.BeepOnError = CType(resources.GetObject("txtPrintLine5.Properties.Mask.BeepOnError"), Boolean)
        Me.txtPrintLine5.Properties.Mask.EditMask = resources.GetString("txtPrintLine5.Properties.Mask.EditMask")
        Me.txtPrintLine5.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("txtPrintLine5.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.txtPrintLine5.Properties.Mask.MaskType = CType(resources.GetObject("txtPrintLine5.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.txtPrintLine5.Properties.Mask.PlaceHolder = CType(resources.GetObject("txtPrintLine5.Properties.Mask.PlaceHolder"), Char)
        Me.txtPrintLine5.Properties.Mask.SaveLiteral = CType(resources.GetObject("txtPrintLine5.Properties.Mask.SaveLiteral"), Boolean)
        Me.txtPrintLine5.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("txtPrintLine5.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.txtPrintLine5.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("txtPrintLine5.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.txtPrintLine5.Properties.MaxLength = 55
        Me.txtPrintLine5.Properties.NullValuePrompt = resources.GetString("txtPrintLine5.Properties.NullValuePrompt")
        Me.txtPrintLine5.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("txtPrintLine5.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.txtPrintLine5.StyleController = Me.LayoutControlRoot
        '
        'LayoutControlGroup1
        '
        resources.ApplyResources(Me.LayoutControlGroup1, "LayoutControlGroup1")
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[False]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup3, Me.LayoutControlGroup2, Me.LayoutControlItem11, Me.LayoutControlGroup7})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 10, 0)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(726, 624)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlGroup3
        '
        resources.ApplyResources(Me.LayoutControlGroup3, "LayoutControlGroup3")
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem7, Me.LayoutControlItem9, Me.LayoutControlItem8, Me.LayoutControlItem10})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 208)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(726, 232)
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.MemoEditGrandTotalInfo
        resources.ApplyResources(Me.LayoutControlItem7, "LayoutControlItem7")
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem7.MinSize = New System.Drawing.Size(122, 36)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(351, 140)
        Me.LayoutControlItem7.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem7.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(106, 13)
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.AppearanceItemCaption.GradientMode = CType(resources.GetObject("LayoutControlItem9.AppearanceItemCaption.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LayoutControlItem9.AppearanceItemCaption.Image = CType(resources.GetObject("LayoutControlItem9.AppearanceItemCaption.Image"), System.Drawing.Image)
        Me.LayoutControlItem9.AppearanceItemCaption.Options.UseTextOptions = True
        Me.LayoutControlItem9.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LayoutControlItem9.Control = Me.TextEditFooterCenter
        resources.ApplyResources(Me.LayoutControlItem9, "LayoutControlItem9")
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 164)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(702, 24)
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(106, 13)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.MemoEditPrintNotes
        resources.ApplyResources(Me.LayoutControlItem8, "LayoutControlItem8")
        Me.LayoutControlItem8.Location = New System.Drawing.Point(351, 0)
        Me.LayoutControlItem8.MinSize = New System.Drawing.Size(122, 36)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(351, 140)
        Me.LayoutControlItem8.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem8.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(106, 13)
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.AppearanceItemCaption.GradientMode = CType(resources.GetObject("LayoutControlItem10.AppearanceItemCaption.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LayoutControlItem10.AppearanceItemCaption.Image = CType(resources.GetObject("LayoutControlItem10.AppearanceItemCaption.Image"), System.Drawing.Image)
        Me.LayoutControlItem10.AppearanceItemCaption.Options.UseTextOptions = True
        Me.LayoutControlItem10.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LayoutControlItem10.Control = Me.TextEditFooterLeft
        resources.ApplyResources(Me.LayoutControlItem10, "LayoutControlItem10")
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 140)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(702, 24)
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(106, 13)
        '
        'LayoutControlGroup2
        '
        resources.ApplyResources(Me.LayoutControlGroup2, "LayoutControlGroup2")
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem5, Me.LayoutControlItem4, Me.LayoutControlItem3, Me.LayoutControlItem2, Me.LayoutControlItem6})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 32)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(726, 176)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.AppearanceItemCaption.GradientMode = CType(resources.GetObject("LayoutControlItem1.AppearanceItemCaption.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LayoutControlItem1.AppearanceItemCaption.Image = CType(resources.GetObject("LayoutControlItem1.AppearanceItemCaption.Image"), System.Drawing.Image)
        Me.LayoutControlItem1.AppearanceItemCaption.Options.UseTextOptions = True
        Me.LayoutControlItem1.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LayoutControlItem1.Control = Me.txtPrintLine5
        resources.ApplyResources(Me.LayoutControlItem1, "LayoutControlItem1")
        Me.LayoutControlItem1.Location = New System.Drawing.Point(354, 108)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(348, 24)
        Me.LayoutControlItem1.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(32, 13)
        Me.LayoutControlItem1.TextToControlDistance = 5
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.AppearanceItemCaption.GradientMode = CType(resources.GetObject("LayoutControlItem5.AppearanceItemCaption.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LayoutControlItem5.AppearanceItemCaption.Image = CType(resources.GetObject("LayoutControlItem5.AppearanceItemCaption.Image"), System.Drawing.Image)
        Me.LayoutControlItem5.AppearanceItemCaption.Options.UseTextOptions = True
        Me.LayoutControlItem5.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LayoutControlItem5.Control = Me.txtPrintLine4
        resources.ApplyResources(Me.LayoutControlItem5, "LayoutControlItem5")
        Me.LayoutControlItem5.Location = New System.Drawing.Point(354, 84)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(348, 24)
        Me.LayoutControlItem5.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(32, 13)
        Me.LayoutControlItem5.TextToControlDistance = 5
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.AppearanceItemCaption.GradientMode = CType(resources.GetObject("LayoutControlItem4.AppearanceItemCaption.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LayoutControlItem4.AppearanceItemCaption.Image = CType(resources.GetObject("LayoutControlItem4.AppearanceItemCaption.Image"), System.Drawing.Image)
        Me.LayoutControlItem4.AppearanceItemCaption.Options.UseTextOptions = True
        Me.LayoutControlItem4.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LayoutControlItem4.Control = Me.txtPrintLine3
        resources.ApplyResources(Me.LayoutControlItem4, "LayoutControlItem4")
        Me.LayoutControlItem4.Location = New System.Drawing.Point(354, 60)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(348, 24)
        Me.LayoutControlItem4.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(32, 13)
        Me.LayoutControlItem4.TextToControlDistance = 5
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.AppearanceItemCaption.GradientMode = CType(resources.GetObject("LayoutControlItem3.AppearanceItemCaption.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LayoutControlItem3.AppearanceItemCaption.Image = CType(resources.GetObject("LayoutControlItem3.AppearanceItemCaption.Image"), System.Drawing.Image)
        Me.LayoutControlItem3.AppearanceItemCaption.Options.UseTextOptions = True
        Me.LayoutControlItem3.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LayoutControlItem3.Control = Me.txtPrintLine2
        resources.ApplyResources(Me.LayoutControlItem3, "LayoutControlItem3")
        Me.LayoutControlItem3.Location = New System.Drawing.Point(354, 36)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(348, 24)
        Me.LayoutControlItem3.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(32, 13)
        Me.LayoutControlItem3.TextToControlDistance = 5
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.AppearanceItemCaption.GradientMode = CType(resources.GetObject("LayoutControlItem2.AppearanceItemCaption.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LayoutControlItem2.AppearanceItemCaption.Image = CType(resources.GetObject("LayoutControlItem2.AppearanceItemCaption.Image"), System.Drawing.Image)
        Me.LayoutControlItem2.AppearanceItemCaption.Options.UseTextOptions = True
        Me.LayoutControlItem2.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LayoutControlItem2.Control = Me.txtPrintLine1
        resources.ApplyResources(Me.LayoutControlItem2, "LayoutControlItem2")
        Me.LayoutControlItem2.Location = New System.Drawing.Point(354, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(348, 36)
        Me.LayoutControlItem2.Spacing = New DevExpress.XtraLayout.Utils.Padding(0, 0, 12, 0)
        Me.LayoutControlItem2.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(32, 13)
        Me.LayoutControlItem2.TextToControlDistance = 5
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.CtlPicEditLogo
        resources.ApplyResources(Me.LayoutControlItem6, "LayoutControlItem6")
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem6.MaxSize = New System.Drawing.Size(0, 131)
        Me.LayoutControlItem6.MinSize = New System.Drawing.Size(156, 131)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(354, 132)
        Me.LayoutControlItem6.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem6.Spacing = New DevExpress.XtraLayout.Utils.Padding(0, 10, 0, 0)
        Me.LayoutControlItem6.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(106, 13)
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.btnPrintPreview
        resources.ApplyResources(Me.LayoutControlItem11, "LayoutControlItem11")
        Me.LayoutControlItem11.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 8)
        Me.LayoutControlItem11.Size = New System.Drawing.Size(726, 32)
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem11.TextToControlDistance = 0
        Me.LayoutControlItem11.TextVisible = False
        '
        'LayoutControlGroup7
        '
        resources.ApplyResources(Me.LayoutControlGroup7, "LayoutControlGroup7")
        Me.LayoutControlGroup7.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem18, Me.LayoutControlItem19})
        Me.LayoutControlGroup7.Location = New System.Drawing.Point(0, 440)
        Me.LayoutControlGroup7.Name = "LayoutControlGroup7"
        Me.LayoutControlGroup7.Size = New System.Drawing.Size(726, 174)
        '
        'LayoutControlItem18
        '
        Me.LayoutControlItem18.AppearanceItemCaption.GradientMode = CType(resources.GetObject("LayoutControlItem18.AppearanceItemCaption.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LayoutControlItem18.AppearanceItemCaption.Image = CType(resources.GetObject("LayoutControlItem18.AppearanceItemCaption.Image"), System.Drawing.Image)
        Me.LayoutControlItem18.AppearanceItemCaption.Options.UseTextOptions = True
        Me.LayoutControlItem18.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LayoutControlItem18.Control = Me.TextEditInvoiceEmailSubject
        resources.ApplyResources(Me.LayoutControlItem18, "LayoutControlItem18")
        Me.LayoutControlItem18.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem18.Name = "LayoutControlItem18"
        Me.LayoutControlItem18.Size = New System.Drawing.Size(702, 24)
        Me.LayoutControlItem18.TextSize = New System.Drawing.Size(106, 13)
        '
        'LayoutControlItem19
        '
        Me.LayoutControlItem19.AppearanceItemCaption.GradientMode = CType(resources.GetObject("LayoutControlItem19.AppearanceItemCaption.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LayoutControlItem19.AppearanceItemCaption.Image = CType(resources.GetObject("LayoutControlItem19.AppearanceItemCaption.Image"), System.Drawing.Image)
        Me.LayoutControlItem19.AppearanceItemCaption.Options.UseTextOptions = True
        Me.LayoutControlItem19.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LayoutControlItem19.AppearanceItemCaption.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.LayoutControlItem19.Control = Me.TextEditInvoiceEmailBody
        resources.ApplyResources(Me.LayoutControlItem19, "LayoutControlItem19")
        Me.LayoutControlItem19.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem19.Name = "LayoutControlItem19"
        Me.LayoutControlItem19.Size = New System.Drawing.Size(702, 106)
        Me.LayoutControlItem19.TextSize = New System.Drawing.Size(106, 13)
        '
        'XtraTabControlContainer
        '
        resources.ApplyResources(Me.XtraTabControlContainer, "XtraTabControlContainer")
        Me.XtraTabControlContainer.Name = "XtraTabControlContainer"
        Me.XtraTabControlContainer.SelectedTabPage = Me.TabPrint
        Me.XtraTabControlContainer.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.TabPrint, Me.TabIssue})
        '
        'TabPrint
        '
        resources.ApplyResources(Me.TabPrint, "TabPrint")
        Me.TabPrint.Controls.Add(Me.LayoutControlRoot)
        Me.TabPrint.Name = "TabPrint"
        '
        'TabIssue
        '
        resources.ApplyResources(Me.TabIssue, "TabIssue")
        Me.TabIssue.Controls.Add(Me.LayoutControlIssueRoot)
        Me.TabIssue.Name = "TabIssue"
        '
        'LayoutControlIssueRoot
        '
        resources.ApplyResources(Me.LayoutControlIssueRoot, "LayoutControlIssueRoot")
        Me.LayoutControlIssueRoot.Appearance.DisabledLayoutGroupCaption.GradientMode = CType(resources.GetObject("LayoutControlIssueRoot.Appearance.DisabledLayoutGroupCaption.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LayoutControlIssueRoot.Appearance.DisabledLayoutGroupCaption.Image = CType(resources.GetObject("LayoutControlIssueRoot.Appearance.DisabledLayoutGroupCaption.Image"), System.Drawing.Image)
        Me.LayoutControlIssueRoot.Appearance.DisabledLayoutItem.GradientMode = CType(resources.GetObject("LayoutControlIssueRoot.Appearance.DisabledLayoutItem.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LayoutControlIssueRoot.Appearance.DisabledLayoutItem.Image = CType(resources.GetObject("LayoutControlIssueRoot.Appearance.DisabledLayoutItem.Image"), System.Drawing.Image)
        Me.LayoutControlIssueRoot.Controls.Add(Me.SimpleButtonRegisterToMyData)
        Me.LayoutControlIssueRoot.Controls.Add(Me.CheckEditEInvoiceSandbox)
        Me.LayoutControlIssueRoot.Controls.Add(Me.CtlListSeries1)
        Me.LayoutControlIssueRoot.Controls.Add(Me.SimpleButtonCheckMyDataConnection)
        Me.LayoutControlIssueRoot.Controls.Add(Me.TextEditEInvoiceApiToken)
        Me.LayoutControlIssueRoot.Controls.Add(Me.TextEditEInvoiceUserName)
        Me.LayoutControlIssueRoot.Controls.Add(Me.TextEdit8)
        Me.LayoutControlIssueRoot.Name = "LayoutControlIssueRoot"
        Me.LayoutControlIssueRoot.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(1011, 254, 250, 350)
        Me.LayoutControlIssueRoot.Root = Me.LayoutControlGroup4
        '
        'SimpleButtonRegisterToMyData
        '
        resources.ApplyResources(Me.SimpleButtonRegisterToMyData, "SimpleButtonRegisterToMyData")
        Me.SimpleButtonRegisterToMyData.Name = "SimpleButtonRegisterToMyData"
        Me.SimpleButtonRegisterToMyData.StyleController = Me.LayoutControlIssueRoot
        '
        'CheckEditEInvoiceSandbox
        '
        resources.ApplyResources(Me.CheckEditEInvoiceSandbox, "CheckEditEInvoiceSandbox")
        Me.CheckEditEInvoiceSandbox.Name = "CheckEditEInvoiceSandbox"
        Me.CheckEditEInvoiceSandbox.Properties.AccessibleDescription = resources.GetString("CheckEditEInvoiceSandbox.Properties.AccessibleDescription")
        Me.CheckEditEInvoiceSandbox.Properties.AccessibleName = resources.GetString("CheckEditEInvoiceSandbox.Properties.AccessibleName")
        Me.CheckEditEInvoiceSandbox.Properties.AutoHeight = CType(resources.GetObject("CheckEditEInvoiceSandbox.Properties.AutoHeight"), Boolean)
        Me.CheckEditEInvoiceSandbox.Properties.Caption = resources.GetString("CheckEditEInvoiceSandbox.Properties.Caption")
        Me.CheckEditEInvoiceSandbox.Properties.DisplayValueChecked = resources.GetString("CheckEditEInvoiceSandbox.Properties.DisplayValueChecked")
        Me.CheckEditEInvoiceSandbox.Properties.DisplayValueGrayed = resources.GetString("CheckEditEInvoiceSandbox.Properties.DisplayValueGrayed")
        Me.CheckEditEInvoiceSandbox.Properties.DisplayValueUnchecked = resources.GetString("CheckEditEInvoiceSandbox.Properties.DisplayValueUnchecked")
        Me.CheckEditEInvoiceSandbox.StyleController = Me.LayoutControlIssueRoot
        '
        'CtlListSeries1
        '
        resources.ApplyResources(Me.CtlListSeries1, "CtlListSeries1")
        Me.CtlListSeries1.CtlReady = False
        Me.CtlListSeries1.LoadingData = False
        Me.CtlListSeries1.Name = "CtlListSeries1"
        '
        'SimpleButtonCheckMyDataConnection
        '
        resources.ApplyResources(Me.SimpleButtonCheckMyDataConnection, "SimpleButtonCheckMyDataConnection")
        Me.SimpleButtonCheckMyDataConnection.Name = "SimpleButtonCheckMyDataConnection"
        Me.SimpleButtonCheckMyDataConnection.StyleController = Me.LayoutControlIssueRoot
        '
        'TextEditEInvoiceApiToken
        '
        resources.ApplyResources(Me.TextEditEInvoiceApiToken, "TextEditEInvoiceApiToken")
        Me.TextEditEInvoiceApiToken.Name = "TextEditEInvoiceApiToken"
        Me.TextEditEInvoiceApiToken.Properties.AccessibleDescription = resources.GetString("TextEditEInvoiceApiToken.Properties.AccessibleDescription")
        Me.TextEditEInvoiceApiToken.Properties.AccessibleName = resources.GetString("TextEditEInvoiceApiToken.Properties.AccessibleName")
        Me.TextEditEInvoiceApiToken.Properties.AutoHeight = CType(resources.GetObject("TextEditEInvoiceApiToken.Properties.AutoHeight"), Boolean)
        Me.TextEditEInvoiceApiToken.Properties.Mask.AutoComplete = CType(resources.GetObject("TextEditEInvoiceApiToken.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.TextEditEInvoiceApiToken.Properties.Mask.BeepOnError = CType(resources.GetObject("TextEditEInvoiceApiToken.Properties.Mask.BeepOnError"), Boolean)
        Me.TextEditEInvoiceApiToken.Properties.Mask.EditMask = resources.GetString("TextEditEInvoiceApiToken.Properties.Mask.EditMask")
        Me.TextEditEInvoiceApiToken.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("TextEditEInvoiceApiToken.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.TextEditEInvoiceApiToken.Properties.Mask.MaskType = CType(resources.GetObject("TextEditEInvoiceApiToken.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.TextEditEInvoiceApiToken.Properties.Mask.PlaceHolder = CType(resources.GetObject("TextEditEInvoiceApiToken.Properties.Mask.PlaceHolder"), Char)
        Me.TextEditEInvoiceApiToken.Properties.Mask.SaveLiteral = CType(resources.GetObject("TextEditEInvoiceApiToken.Properties.Mask.SaveLiteral"), Boolean)
        Me.TextEditEInvoiceApiToken.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("TextEditEInvoiceApiToken.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.TextEditEInvoiceApiToken.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("TextEditEInvoiceApiToken.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.TextEditEInvoiceApiToken.Properties.NullValuePrompt = resources.GetString("TextEditEInvoiceApiToken.Properties.NullValuePrompt")
        Me.TextEditEInvoiceApiToken.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("TextEditEInvoiceApiToken.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.TextEditEInvoiceApiToken.StyleController = Me.LayoutControlIssueRoot
        '
        'TextEditEInvoiceUserName
        '
        resources.ApplyResources(Me.TextEditEInvoiceUserName, "TextEditEInvoiceUserName")
        Me.TextEditEInvoiceUserName.Name = "TextEditEInvoiceUserName"
        Me.TextEditEInvoiceUserName.Properties.AccessibleDescription = resources.GetString("TextEditEInvoiceUserName.Properties.AccessibleDescription")
        Me.TextEditEInvoiceUserName.Properties.AccessibleName = resources.GetString("TextEditEInvoiceUserName.Properties.AccessibleName")
        Me.TextEditEInvoiceUserName.Properties.AutoHeight = CType(resources.GetObject("TextEditEInvoiceUserName.Properties.AutoHeight"), Boolean)
        Me.TextEditEInvoiceUserName.Properties.Mask.AutoComplete = CType(resources.GetObject("TextEditEInvoiceUserName.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.TextEditEInvoiceUserName.Properties.Mask.BeepOnError = CType(resources.GetObject("TextEditEInvoiceUserName.Properties.Mask.BeepOnError"), Boolean)
        Me.TextEditEInvoiceUserName.Properties.Mask.EditMask = resources.GetString("TextEditEInvoiceUserName.Properties.Mask.EditMask")
        Me.TextEditEInvoiceUserName.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("TextEditEInvoiceUserName.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.TextEditEInvoiceUserName.Properties.Mask.MaskType = CType(resources.GetObject("TextEditEInvoiceUserName.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.TextEditEInvoiceUserName.Properties.Mask.PlaceHolder = CType(resources.GetObject("TextEditEInvoiceUserName.Properties.Mask.PlaceHolder"), Char)
        Me.TextEditEInvoiceUserName.Properties.Mask.SaveLiteral = CType(resources.GetObject("TextEditEInvoiceUserName.Properties.Mask.SaveLiteral"), Boolean)
        Me.TextEditEInvoiceUserName.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("TextEditEInvoiceUserName.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.TextEditEInvoiceUserName.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("TextEditEInvoiceUserName.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.TextEditEInvoiceUserName.Properties.NullValuePrompt = resources.GetString("TextEditEInvoiceUserName.Properties.NullValuePrompt")
        Me.TextEditEInvoiceUserName.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("TextEditEInvoiceUserName.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.TextEditEInvoiceUserName.StyleController = Me.LayoutControlIssueRoot
        '
        'TextEdit8
        '
        resources.ApplyResources(Me.TextEdit8, "TextEdit8")
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.Properties.AccessibleDescription = resources.GetString("TextEdit8.Properties.AccessibleDescription")
        Me.TextEdit8.Properties.AccessibleName = resources.GetString("TextEdit8.Properties.AccessibleName")
        Me.TextEdit8.Properties.AutoHeight = CType(resources.GetObject("TextEdit8.Properties.AutoHeight"), Boolean)
        Me.TextEdit8.Properties.Mask.AutoComplete = CType(resources.GetObject("TextEdit8.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.TextEdit8.Properties.Mask.BeepOnError = CType(resources.GetObject("TextEdit8.Properties.Mask.BeepOnError"), Boolean)
        Me.TextEdit8.Properties.Mask.EditMask = resources.GetString("TextEdit8.Properties.Mask.EditMask")
        Me.TextEdit8.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("TextEdit8.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.TextEdit8.Properties.Mask.MaskType = CType(resources.GetObject("TextEdit8.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.TextEdit8.Properties.Mask.PlaceHolder = CType(resources.GetObject("TextEdit8.Properties.Mask.PlaceHolder"), Char)
        Me.TextEdit8.Properties.Mask.SaveLiteral = CType(resources.GetObject("TextEdit8.Properties.Mask.SaveLiteral"), Boolean)
        Me.TextEdit8.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("TextEdit8.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.TextEdit8.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("TextEdit8.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.TextEdit8.Properties.NullValuePrompt = resources.GetString("TextEdit8.Properties.NullValuePrompt")
        Me.TextEdit8.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("TextEdit8.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.TextEdit8.Properties.ReadOnly = True
        Me.TextEdit8.StyleController = Me.LayoutControlIssueRoot
        '
        'LayoutControlGroup4
        '
        resources.ApplyResources(Me.LayoutControlGroup4, "LayoutControlGroup4")
        Me.LayoutControlGroup4.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[False]
        Me.LayoutControlGroup4.GroupBordersVisible = False
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup6, Me.LayoutControlGroup5})
        Me.LayoutControlGroup4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 10, 0)
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(726, 624)
        Me.LayoutControlGroup4.TextVisible = False
        '
        'LayoutControlGroup6
        '
        resources.ApplyResources(Me.LayoutControlGroup6, "LayoutControlGroup6")
        Me.LayoutControlGroup6.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem13, Me.LayoutControlItem14, Me.LayoutControlItem15, Me.LayoutControlItemCheckEditTestingApi, Me.LayoutControlItem12, Me.LayoutControlItem16})
        Me.LayoutControlGroup6.Location = New System.Drawing.Point(0, 449)
        Me.LayoutControlGroup6.Name = "LayoutControlGroup6"
        Me.LayoutControlGroup6.Size = New System.Drawing.Size(726, 165)
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.AppearanceItemCaption.GradientMode = CType(resources.GetObject("LayoutControlItem13.AppearanceItemCaption.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LayoutControlItem13.AppearanceItemCaption.Image = CType(resources.GetObject("LayoutControlItem13.AppearanceItemCaption.Image"), System.Drawing.Image)
        Me.LayoutControlItem13.AppearanceItemCaption.Options.UseTextOptions = True
        Me.LayoutControlItem13.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LayoutControlItem13.Control = Me.TextEdit8
        resources.ApplyResources(Me.LayoutControlItem13, "LayoutControlItem13")
        Me.LayoutControlItem13.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(702, 24)
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(56, 13)
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.AppearanceItemCaption.GradientMode = CType(resources.GetObject("LayoutControlItem14.AppearanceItemCaption.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LayoutControlItem14.AppearanceItemCaption.Image = CType(resources.GetObject("LayoutControlItem14.AppearanceItemCaption.Image"), System.Drawing.Image)
        Me.LayoutControlItem14.AppearanceItemCaption.Options.UseTextOptions = True
        Me.LayoutControlItem14.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LayoutControlItem14.Control = Me.TextEditEInvoiceUserName
        resources.ApplyResources(Me.LayoutControlItem14, "LayoutControlItem14")
        Me.LayoutControlItem14.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(702, 24)
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(56, 13)
        '
        'LayoutControlItem15
        '
        Me.LayoutControlItem15.AppearanceItemCaption.GradientMode = CType(resources.GetObject("LayoutControlItem15.AppearanceItemCaption.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LayoutControlItem15.AppearanceItemCaption.Image = CType(resources.GetObject("LayoutControlItem15.AppearanceItemCaption.Image"), System.Drawing.Image)
        Me.LayoutControlItem15.AppearanceItemCaption.Options.UseTextOptions = True
        Me.LayoutControlItem15.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LayoutControlItem15.Control = Me.TextEditEInvoiceApiToken
        resources.ApplyResources(Me.LayoutControlItem15, "LayoutControlItem15")
        Me.LayoutControlItem15.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem15.Name = "LayoutControlItem15"
        Me.LayoutControlItem15.Size = New System.Drawing.Size(702, 24)
        Me.LayoutControlItem15.TextSize = New System.Drawing.Size(56, 13)
        '
        'LayoutControlItemCheckEditTestingApi
        '
        Me.LayoutControlItemCheckEditTestingApi.Control = Me.CheckEditEInvoiceSandbox
        resources.ApplyResources(Me.LayoutControlItemCheckEditTestingApi, "LayoutControlItemCheckEditTestingApi")
        Me.LayoutControlItemCheckEditTestingApi.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlItemCheckEditTestingApi.Name = "LayoutControlItemCheckEditTestingApi"
        Me.LayoutControlItemCheckEditTestingApi.Size = New System.Drawing.Size(702, 23)
        Me.LayoutControlItemCheckEditTestingApi.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItemCheckEditTestingApi.TextToControlDistance = 0
        Me.LayoutControlItemCheckEditTestingApi.TextVisible = False
        Me.LayoutControlItemCheckEditTestingApi.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.SimpleButtonRegisterToMyData
        resources.ApplyResources(Me.LayoutControlItem12, "LayoutControlItem12")
        Me.LayoutControlItem12.Location = New System.Drawing.Point(352, 95)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(350, 26)
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem12.TextToControlDistance = 0
        Me.LayoutControlItem12.TextVisible = False
        '
        'LayoutControlItem16
        '
        Me.LayoutControlItem16.Control = Me.SimpleButtonCheckMyDataConnection
        resources.ApplyResources(Me.LayoutControlItem16, "LayoutControlItem16")
        Me.LayoutControlItem16.Location = New System.Drawing.Point(0, 95)
        Me.LayoutControlItem16.Name = "LayoutControlItem16"
        Me.LayoutControlItem16.Size = New System.Drawing.Size(352, 26)
        Me.LayoutControlItem16.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem16.TextToControlDistance = 0
        Me.LayoutControlItem16.TextVisible = False
        '
        'LayoutControlGroup5
        '
        resources.ApplyResources(Me.LayoutControlGroup5, "LayoutControlGroup5")
        Me.LayoutControlGroup5.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem17})
        Me.LayoutControlGroup5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup5.Name = "LayoutControlGroup5"
        Me.LayoutControlGroup5.Size = New System.Drawing.Size(726, 449)
        '
        'LayoutControlItem17
        '
        Me.LayoutControlItem17.Control = Me.CtlListSeries1
        resources.ApplyResources(Me.LayoutControlItem17, "LayoutControlItem17")
        Me.LayoutControlItem17.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem17.Name = "LayoutControlItem17"
        Me.LayoutControlItem17.Size = New System.Drawing.Size(702, 405)
        Me.LayoutControlItem17.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem17.TextToControlDistance = 0
        Me.LayoutControlItem17.TextVisible = False
        '
        'ctlInvoiceSettings
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.XtraTabControlContainer)
        Me.Name = "ctlInvoiceSettings"
        CType(Me.LayoutControlRoot, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlRoot.ResumeLayout(False)
        CType(Me.TextEditInvoiceEmailBody.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEditInvoiceEmailSubject.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEditFooterLeft.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEditFooterCenter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MemoEditGrandTotalInfo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MemoEditPrintNotes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrintLine4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrintLine3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrintLine2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrintLine1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrintLine5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControlContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControlContainer.ResumeLayout(False)
        Me.TabPrint.ResumeLayout(False)
        Me.TabIssue.ResumeLayout(False)
        CType(Me.LayoutControlIssueRoot, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlIssueRoot.ResumeLayout(False)
        CType(Me.CheckEditEInvoiceSandbox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEditEInvoiceApiToken.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEditEInvoiceUserName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItemCheckEditTestingApi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutControlRoot As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents txtPrintLine4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPrintLine3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPrintLine2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPrintLine1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPrintLine5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents MemoEditGrandTotalInfo As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents MemoEditPrintNotes As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TextEditFooterCenter As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CtlPicEditLogo As ctlPicEdit
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents XtraTabControlContainer As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents TabPrint As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TabIssue As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents btnPrintPreview As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlIssueRoot As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup4 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup5 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents TextEdit8 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlGroup6 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem13 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TextEditEInvoiceApiToken As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEditEInvoiceUserName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem14 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem15 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SimpleButtonCheckMyDataConnection As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem16 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CtlListSeries1 As ctlListSeries
    Friend WithEvents LayoutControlItem17 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CheckEditEInvoiceSandbox As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItemCheckEditTestingApi As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SimpleButtonRegisterToMyData As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TextEditFooterLeft As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TextEditInvoiceEmailBody As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents TextEditInvoiceEmailSubject As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlGroup7 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem18 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem19 As DevExpress.XtraLayout.LayoutControlItem

End Class

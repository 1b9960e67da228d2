Imports GenLib.modEnums

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExport))
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.tabSynchronizeWithOutlook = New DevExpress.XtraTab.XtraTabPage
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.HyperLinkDeleteBackup = New DevExpress.XtraEditors.HyperLinkEdit
        Me.HyperLinκShowBackup = New DevExpress.XtraEditors.HyperLinkEdit
        Me.chBackupBeforeSync = New DevExpress.XtraEditors.CheckEdit
        Me.spinAptOlderSyncDays = New DevExpress.XtraEditors.SpinEdit
        Me.cbCalendarFolderPaths = New DevExpress.XtraEditors.ComboBoxEdit
        Me.btnSynchronize = New DevExpress.XtraEditors.SimpleButton
        Me.chDontSyncOlderAptThanXDays = New DevExpress.XtraEditors.CheckEdit
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem
        Me.EmptySpaceItem4 = New DevExpress.XtraLayout.EmptySpaceItem
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem
        Me.SimpleSeparator1 = New DevExpress.XtraLayout.SimpleSeparator
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem
        Me.MarqueeProgressBarControl1 = New DevExpress.XtraEditors.MarqueeProgressBarControl
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton
        Me.lblProgressCaption = New DevExpress.XtraEditors.LabelControl
        Me.progressBar1 = New DevExpress.XtraEditors.ProgressBarControl
        Me.BackgroundWorkerExportOutlook = New System.ComponentModel.BackgroundWorker
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.tabSynchronizeWithOutlook.SuspendLayout()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.HyperLinkDeleteBackup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HyperLinκShowBackup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chBackupBeforeSync.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinAptOlderSyncDays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbCalendarFolderPaths.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chDontSyncOlderAptThanXDays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleSeparator1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MarqueeProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.progressBar1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'XtraTabControl1
        '
        resources.ApplyResources(Me.XtraTabControl1, "XtraTabControl1")
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.tabSynchronizeWithOutlook
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabSynchronizeWithOutlook})
        '
        'tabSynchronizeWithOutlook
        '
        resources.ApplyResources(Me.tabSynchronizeWithOutlook, "tabSynchronizeWithOutlook")
        Me.tabSynchronizeWithOutlook.Controls.Add(Me.LayoutControl1)
        Me.tabSynchronizeWithOutlook.Name = "tabSynchronizeWithOutlook"
        '
        'LayoutControl1
        '
        resources.ApplyResources(Me.LayoutControl1, "LayoutControl1")
        Me.LayoutControl1.Appearance.DisabledLayoutGroupCaption.GradientMode = CType(resources.GetObject("LayoutControl1.Appearance.DisabledLayoutGroupCaption.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LayoutControl1.Appearance.DisabledLayoutGroupCaption.Image = CType(resources.GetObject("LayoutControl1.Appearance.DisabledLayoutGroupCaption.Image"), System.Drawing.Image)
        Me.LayoutControl1.Appearance.DisabledLayoutItem.GradientMode = CType(resources.GetObject("LayoutControl1.Appearance.DisabledLayoutItem.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LayoutControl1.Appearance.DisabledLayoutItem.Image = CType(resources.GetObject("LayoutControl1.Appearance.DisabledLayoutItem.Image"), System.Drawing.Image)
        Me.LayoutControl1.Controls.Add(Me.LabelControl4)
        Me.LayoutControl1.Controls.Add(Me.HyperLinkDeleteBackup)
        Me.LayoutControl1.Controls.Add(Me.HyperLinκShowBackup)
        Me.LayoutControl1.Controls.Add(Me.chBackupBeforeSync)
        Me.LayoutControl1.Controls.Add(Me.spinAptOlderSyncDays)
        Me.LayoutControl1.Controls.Add(Me.cbCalendarFolderPaths)
        Me.LayoutControl1.Controls.Add(Me.btnSynchronize)
        Me.LayoutControl1.Controls.Add(Me.chDontSyncOlderAptThanXDays)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        '
        'LabelControl4
        '
        resources.ApplyResources(Me.LabelControl4, "LabelControl4")
        Me.LabelControl4.AllowHtmlString = True
        Me.LabelControl4.Appearance.DisabledImage = CType(resources.GetObject("LabelControl4.Appearance.DisabledImage"), System.Drawing.Image)
        Me.LabelControl4.Appearance.Font = CType(resources.GetObject("LabelControl4.Appearance.Font"), System.Drawing.Font)
        Me.LabelControl4.Appearance.GradientMode = CType(resources.GetObject("LabelControl4.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LabelControl4.Appearance.HoverImage = CType(resources.GetObject("LabelControl4.Appearance.HoverImage"), System.Drawing.Image)
        Me.LabelControl4.Appearance.Image = CType(resources.GetObject("LabelControl4.Appearance.Image"), System.Drawing.Image)
        Me.LabelControl4.Appearance.PressedImage = CType(resources.GetObject("LabelControl4.Appearance.PressedImage"), System.Drawing.Image)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.StyleController = Me.LayoutControl1
        '
        'HyperLinkDeleteBackup
        '
        resources.ApplyResources(Me.HyperLinkDeleteBackup, "HyperLinkDeleteBackup")
        Me.HyperLinkDeleteBackup.Name = "HyperLinkDeleteBackup"
        Me.HyperLinkDeleteBackup.Properties.AccessibleDescription = resources.GetString("HyperLinkDeleteBackup.Properties.AccessibleDescription")
        Me.HyperLinkDeleteBackup.Properties.AccessibleName = resources.GetString("HyperLinkDeleteBackup.Properties.AccessibleName")
        Me.HyperLinkDeleteBackup.Properties.AutoHeight = CType(resources.GetObject("HyperLinkDeleteBackup.Properties.AutoHeight"), Boolean)
        Me.HyperLinkDeleteBackup.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.HyperLinkDeleteBackup.Properties.Caption = resources.GetString("HyperLinkDeleteBackup.Properties.Caption")
        Me.HyperLinkDeleteBackup.Properties.Mask.AutoComplete = CType(resources.GetObject("HyperLinkDeleteBackup.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.HyperLinkDeleteBackup.Properties.Mask.BeepOnError = CType(resources.GetObject("HyperLinkDeleteBackup.Properties.Mask.BeepOnError"), Boolean)
        Me.HyperLinkDeleteBackup.Properties.Mask.EditMask = resources.GetString("HyperLinkDeleteBackup.Properties.Mask.EditMask")
        Me.HyperLinkDeleteBackup.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("HyperLinkDeleteBackup.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.HyperLinkDeleteBackup.Properties.Mask.MaskType = CType(resources.GetObject("HyperLinkDeleteBackup.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.HyperLinkDeleteBackup.Properties.Mask.PlaceHolder = CType(resources.GetObject("HyperLinkDeleteBackup.Properties.Mask.PlaceHolder"), Char)
        Me.HyperLinkDeleteBackup.Properties.Mask.SaveLiteral = CType(resources.GetObject("HyperLinkDeleteBackup.Properties.Mask.SaveLiteral"), Boolean)
        Me.HyperLinkDeleteBackup.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("HyperLinkDeleteBackup.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.HyperLinkDeleteBackup.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("HyperLinkDeleteBackup.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.HyperLinkDeleteBackup.Properties.NullValuePrompt = resources.GetString("HyperLinkDeleteBackup.Properties.NullValuePrompt")
        Me.HyperLinkDeleteBackup.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("HyperLinkDeleteBackup.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.HyperLinkDeleteBackup.Properties.UseParentBackground = True
        Me.HyperLinkDeleteBackup.StyleController = Me.LayoutControl1
        '
        'HyperLinκShowBackup
        '
        resources.ApplyResources(Me.HyperLinκShowBackup, "HyperLinκShowBackup")
        Me.HyperLinκShowBackup.Name = "HyperLinκShowBackup"
        Me.HyperLinκShowBackup.Properties.AccessibleDescription = resources.GetString("HyperLinκShowBackup.Properties.AccessibleDescription")
        Me.HyperLinκShowBackup.Properties.AccessibleName = resources.GetString("HyperLinκShowBackup.Properties.AccessibleName")
        Me.HyperLinκShowBackup.Properties.AutoHeight = CType(resources.GetObject("HyperLinκShowBackup.Properties.AutoHeight"), Boolean)
        Me.HyperLinκShowBackup.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.HyperLinκShowBackup.Properties.Caption = resources.GetString("HyperLinκShowBackup.Properties.Caption")
        Me.HyperLinκShowBackup.Properties.Mask.AutoComplete = CType(resources.GetObject("HyperLinκShowBackup.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.HyperLinκShowBackup.Properties.Mask.BeepOnError = CType(resources.GetObject("HyperLinκShowBackup.Properties.Mask.BeepOnError"), Boolean)
        Me.HyperLinκShowBackup.Properties.Mask.EditMask = resources.GetString("HyperLinκShowBackup.Properties.Mask.EditMask")
        Me.HyperLinκShowBackup.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("HyperLinκShowBackup.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.HyperLinκShowBackup.Properties.Mask.MaskType = CType(resources.GetObject("HyperLinκShowBackup.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.HyperLinκShowBackup.Properties.Mask.PlaceHolder = CType(resources.GetObject("HyperLinκShowBackup.Properties.Mask.PlaceHolder"), Char)
        Me.HyperLinκShowBackup.Properties.Mask.SaveLiteral = CType(resources.GetObject("HyperLinκShowBackup.Properties.Mask.SaveLiteral"), Boolean)
        Me.HyperLinκShowBackup.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("HyperLinκShowBackup.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.HyperLinκShowBackup.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("HyperLinκShowBackup.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.HyperLinκShowBackup.Properties.NullValuePrompt = resources.GetString("HyperLinκShowBackup.Properties.NullValuePrompt")
        Me.HyperLinκShowBackup.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("HyperLinκShowBackup.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.HyperLinκShowBackup.Properties.UseParentBackground = True
        Me.HyperLinκShowBackup.StyleController = Me.LayoutControl1
        '
        'chBackupBeforeSync
        '
        resources.ApplyResources(Me.chBackupBeforeSync, "chBackupBeforeSync")
        Me.chBackupBeforeSync.AutoSizeInLayoutControl = True
        Me.chBackupBeforeSync.Name = "chBackupBeforeSync"
        Me.chBackupBeforeSync.Properties.AccessibleDescription = resources.GetString("chBackupBeforeSync.Properties.AccessibleDescription")
        Me.chBackupBeforeSync.Properties.AccessibleName = resources.GetString("chBackupBeforeSync.Properties.AccessibleName")
        Me.chBackupBeforeSync.Properties.AutoHeight = CType(resources.GetObject("chBackupBeforeSync.Properties.AutoHeight"), Boolean)
        Me.chBackupBeforeSync.Properties.Caption = resources.GetString("chBackupBeforeSync.Properties.Caption")
        Me.chBackupBeforeSync.Properties.DisplayValueChecked = resources.GetString("chBackupBeforeSync.Properties.DisplayValueChecked")
        Me.chBackupBeforeSync.Properties.DisplayValueGrayed = resources.GetString("chBackupBeforeSync.Properties.DisplayValueGrayed")
        Me.chBackupBeforeSync.Properties.DisplayValueUnchecked = resources.GetString("chBackupBeforeSync.Properties.DisplayValueUnchecked")
        Me.chBackupBeforeSync.StyleController = Me.LayoutControl1
        '
        'spinAptOlderSyncDays
        '
        resources.ApplyResources(Me.spinAptOlderSyncDays, "spinAptOlderSyncDays")
        Me.spinAptOlderSyncDays.Name = "spinAptOlderSyncDays"
        Me.spinAptOlderSyncDays.Properties.AccessibleDescription = resources.GetString("spinAptOlderSyncDays.Properties.AccessibleDescription")
        Me.spinAptOlderSyncDays.Properties.AccessibleName = resources.GetString("spinAptOlderSyncDays.Properties.AccessibleName")
        Me.spinAptOlderSyncDays.Properties.AutoHeight = CType(resources.GetObject("spinAptOlderSyncDays.Properties.AutoHeight"), Boolean)
        Me.spinAptOlderSyncDays.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.spinAptOlderSyncDays.Properties.Mask.AutoComplete = CType(resources.GetObject("spinAptOlderSyncDays.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.spinAptOlderSyncDays.Properties.Mask.BeepOnError = CType(resources.GetObject("spinAptOlderSyncDays.Properties.Mask.BeepOnError"), Boolean)
        Me.spinAptOlderSyncDays.Properties.Mask.EditMask = resources.GetString("spinAptOlderSyncDays.Properties.Mask.EditMask")
        Me.spinAptOlderSyncDays.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("spinAptOlderSyncDays.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.spinAptOlderSyncDays.Properties.Mask.MaskType = CType(resources.GetObject("spinAptOlderSyncDays.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.spinAptOlderSyncDays.Properties.Mask.PlaceHolder = CType(resources.GetObject("spinAptOlderSyncDays.Properties.Mask.PlaceHolder"), Char)
        Me.spinAptOlderSyncDays.Properties.Mask.SaveLiteral = CType(resources.GetObject("spinAptOlderSyncDays.Properties.Mask.SaveLiteral"), Boolean)
        Me.spinAptOlderSyncDays.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("spinAptOlderSyncDays.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.spinAptOlderSyncDays.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("spinAptOlderSyncDays.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.spinAptOlderSyncDays.Properties.MaxValue = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.spinAptOlderSyncDays.Properties.NullValuePrompt = resources.GetString("spinAptOlderSyncDays.Properties.NullValuePrompt")
        Me.spinAptOlderSyncDays.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("spinAptOlderSyncDays.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.spinAptOlderSyncDays.StyleController = Me.LayoutControl1
        '
        'cbCalendarFolderPaths
        '
        resources.ApplyResources(Me.cbCalendarFolderPaths, "cbCalendarFolderPaths")
        Me.cbCalendarFolderPaths.Name = "cbCalendarFolderPaths"
        Me.cbCalendarFolderPaths.Properties.AccessibleDescription = resources.GetString("cbCalendarFolderPaths.Properties.AccessibleDescription")
        Me.cbCalendarFolderPaths.Properties.AccessibleName = resources.GetString("cbCalendarFolderPaths.Properties.AccessibleName")
        Me.cbCalendarFolderPaths.Properties.AutoComplete = False
        Me.cbCalendarFolderPaths.Properties.AutoHeight = CType(resources.GetObject("cbCalendarFolderPaths.Properties.AutoHeight"), Boolean)
        Me.cbCalendarFolderPaths.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("cbCalendarFolderPaths.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.cbCalendarFolderPaths.Properties.NullValuePrompt = resources.GetString("cbCalendarFolderPaths.Properties.NullValuePrompt")
        Me.cbCalendarFolderPaths.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("cbCalendarFolderPaths.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.cbCalendarFolderPaths.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cbCalendarFolderPaths.StyleController = Me.LayoutControl1
        '
        'btnSynchronize
        '
        resources.ApplyResources(Me.btnSynchronize, "btnSynchronize")
        Me.btnSynchronize.Name = "btnSynchronize"
        Me.btnSynchronize.StyleController = Me.LayoutControl1
        '
        'chDontSyncOlderAptThanXDays
        '
        resources.ApplyResources(Me.chDontSyncOlderAptThanXDays, "chDontSyncOlderAptThanXDays")
        Me.chDontSyncOlderAptThanXDays.AutoSizeInLayoutControl = True
        Me.chDontSyncOlderAptThanXDays.Name = "chDontSyncOlderAptThanXDays"
        Me.chDontSyncOlderAptThanXDays.Properties.AccessibleDescription = resources.GetString("chDontSyncOlderAptThanXDays.Properties.AccessibleDescription")
        Me.chDontSyncOlderAptThanXDays.Properties.AccessibleName = resources.GetString("chDontSyncOlderAptThanXDays.Properties.AccessibleName")
        Me.chDontSyncOlderAptThanXDays.Properties.AutoHeight = CType(resources.GetObject("chDontSyncOlderAptThanXDays.Properties.AutoHeight"), Boolean)
        Me.chDontSyncOlderAptThanXDays.Properties.Caption = resources.GetString("chDontSyncOlderAptThanXDays.Properties.Caption")
        Me.chDontSyncOlderAptThanXDays.Properties.DisplayValueChecked = resources.GetString("chDontSyncOlderAptThanXDays.Properties.DisplayValueChecked")
        Me.chDontSyncOlderAptThanXDays.Properties.DisplayValueGrayed = resources.GetString("chDontSyncOlderAptThanXDays.Properties.DisplayValueGrayed")
        Me.chDontSyncOlderAptThanXDays.Properties.DisplayValueUnchecked = resources.GetString("chDontSyncOlderAptThanXDays.Properties.DisplayValueUnchecked")
        Me.chDontSyncOlderAptThanXDays.StyleController = Me.LayoutControl1
        '
        'LayoutControlGroup1
        '
        resources.ApplyResources(Me.LayoutControlGroup1, "LayoutControlGroup1")
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem4, Me.EmptySpaceItem1, Me.EmptySpaceItem4, Me.LayoutControlItem3, Me.LayoutControlItem5, Me.LayoutControlItem6, Me.LayoutControlItem7, Me.LayoutControlItem8, Me.SimpleSeparator1, Me.EmptySpaceItem2})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.OptionsItemText.TextToControlDistance = 5
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(540, 148)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.cbCalendarFolderPaths
        resources.ApplyResources(Me.LayoutControlItem1, "LayoutControlItem1")
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.MaxSize = New System.Drawing.Size(0, 31)
        Me.LayoutControlItem1.MinSize = New System.Drawing.Size(100, 31)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(540, 31)
        Me.LayoutControlItem1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(187, 13)
        Me.LayoutControlItem1.TextToControlDistance = 5
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.chDontSyncOlderAptThanXDays
        Me.LayoutControlItem2.ControlAlignment = System.Drawing.ContentAlignment.MiddleLeft
        resources.ApplyResources(Me.LayoutControlItem2, "LayoutControlItem2")
        Me.LayoutControlItem2.FillControlToClientArea = False
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 31)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 0, 5, 5)
        Me.LayoutControlItem2.Size = New System.Drawing.Size(174, 30)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextToControlDistance = 0
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.btnSynchronize
        resources.ApplyResources(Me.LayoutControlItem4, "LayoutControlItem4")
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 95)
        Me.LayoutControlItem4.MaxSize = New System.Drawing.Size(131, 32)
        Me.LayoutControlItem4.MinSize = New System.Drawing.Size(131, 32)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(131, 32)
        Me.LayoutControlItem4.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextToControlDistance = 0
        Me.LayoutControlItem4.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        resources.ApplyResources(Me.EmptySpaceItem1, "EmptySpaceItem1")
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(257, 31)
        Me.EmptySpaceItem1.MaxSize = New System.Drawing.Size(0, 30)
        Me.EmptySpaceItem1.MinSize = New System.Drawing.Size(10, 30)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(283, 30)
        Me.EmptySpaceItem1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem4
        '
        Me.EmptySpaceItem4.AllowHotTrack = False
        resources.ApplyResources(Me.EmptySpaceItem4, "EmptySpaceItem4")
        Me.EmptySpaceItem4.Location = New System.Drawing.Point(131, 95)
        Me.EmptySpaceItem4.MaxSize = New System.Drawing.Size(306, 32)
        Me.EmptySpaceItem4.MinSize = New System.Drawing.Size(306, 32)
        Me.EmptySpaceItem4.Name = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Size = New System.Drawing.Size(409, 32)
        Me.EmptySpaceItem4.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem4.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.spinAptOlderSyncDays
        resources.ApplyResources(Me.LayoutControlItem3, "LayoutControlItem3")
        Me.LayoutControlItem3.Location = New System.Drawing.Point(174, 31)
        Me.LayoutControlItem3.MaxSize = New System.Drawing.Size(83, 30)
        Me.LayoutControlItem3.MinSize = New System.Drawing.Size(83, 30)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 5, 5, 5)
        Me.LayoutControlItem3.Size = New System.Drawing.Size(83, 30)
        Me.LayoutControlItem3.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem3.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItem3.TextLocation = DevExpress.Utils.Locations.Left
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(23, 13)
        Me.LayoutControlItem3.TextToControlDistance = 5
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.chBackupBeforeSync
        resources.ApplyResources(Me.LayoutControlItem5, "LayoutControlItem5")
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 61)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(275, 28)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextToControlDistance = 0
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.HyperLinκShowBackup
        resources.ApplyResources(Me.LayoutControlItem6, "LayoutControlItem6")
        Me.LayoutControlItem6.Location = New System.Drawing.Point(275, 61)
        Me.LayoutControlItem6.MaxSize = New System.Drawing.Size(125, 28)
        Me.LayoutControlItem6.MinSize = New System.Drawing.Size(125, 28)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(125, 28)
        Me.LayoutControlItem6.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextToControlDistance = 0
        Me.LayoutControlItem6.TextVisible = False
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.HyperLinkDeleteBackup
        resources.ApplyResources(Me.LayoutControlItem7, "LayoutControlItem7")
        Me.LayoutControlItem7.Location = New System.Drawing.Point(400, 61)
        Me.LayoutControlItem7.MaxSize = New System.Drawing.Size(130, 28)
        Me.LayoutControlItem7.MinSize = New System.Drawing.Size(130, 28)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(130, 28)
        Me.LayoutControlItem7.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextToControlDistance = 0
        Me.LayoutControlItem7.TextVisible = False
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.LabelControl4
        resources.ApplyResources(Me.LayoutControlItem8, "LayoutControlItem8")
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 127)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(540, 21)
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextToControlDistance = 0
        Me.LayoutControlItem8.TextVisible = False
        '
        'SimpleSeparator1
        '
        Me.SimpleSeparator1.AllowHotTrack = False
        resources.ApplyResources(Me.SimpleSeparator1, "SimpleSeparator1")
        Me.SimpleSeparator1.Location = New System.Drawing.Point(0, 89)
        Me.SimpleSeparator1.Name = "SimpleSeparator1"
        Me.SimpleSeparator1.Size = New System.Drawing.Size(540, 6)
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        resources.ApplyResources(Me.EmptySpaceItem2, "EmptySpaceItem2")
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(530, 61)
        Me.EmptySpaceItem2.MaxSize = New System.Drawing.Size(0, 28)
        Me.EmptySpaceItem2.MinSize = New System.Drawing.Size(10, 28)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(10, 28)
        Me.EmptySpaceItem2.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'MarqueeProgressBarControl1
        '
        resources.ApplyResources(Me.MarqueeProgressBarControl1, "MarqueeProgressBarControl1")
        Me.MarqueeProgressBarControl1.Name = "MarqueeProgressBarControl1"
        Me.MarqueeProgressBarControl1.Properties.AccessibleDescription = resources.GetString("MarqueeProgressBarControl1.Properties.AccessibleDescription")
        Me.MarqueeProgressBarControl1.Properties.AccessibleName = resources.GetString("MarqueeProgressBarControl1.Properties.AccessibleName")
        Me.MarqueeProgressBarControl1.Properties.AutoHeight = CType(resources.GetObject("MarqueeProgressBarControl1.Properties.AutoHeight"), Boolean)
        '
        'btnClose
        '
        resources.ApplyResources(Me.btnClose, "btnClose")
        Me.btnClose.Name = "btnClose"
        '
        'lblProgressCaption
        '
        resources.ApplyResources(Me.lblProgressCaption, "lblProgressCaption")
        Me.lblProgressCaption.Name = "lblProgressCaption"
        '
        'progressBar1
        '
        resources.ApplyResources(Me.progressBar1, "progressBar1")
        Me.progressBar1.Name = "progressBar1"
        Me.progressBar1.Properties.AccessibleDescription = resources.GetString("progressBar1.Properties.AccessibleDescription")
        Me.progressBar1.Properties.AccessibleName = resources.GetString("progressBar1.Properties.AccessibleName")
        Me.progressBar1.Properties.Appearance.GradientMode = CType(resources.GetObject("progressBar1.Properties.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.progressBar1.Properties.Appearance.Image = CType(resources.GetObject("progressBar1.Properties.Appearance.Image"), System.Drawing.Image)
        Me.progressBar1.Properties.AppearanceDisabled.GradientMode = CType(resources.GetObject("progressBar1.Properties.AppearanceDisabled.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.progressBar1.Properties.AppearanceDisabled.Image = CType(resources.GetObject("progressBar1.Properties.AppearanceDisabled.Image"), System.Drawing.Image)
        Me.progressBar1.Properties.AppearanceFocused.GradientMode = CType(resources.GetObject("progressBar1.Properties.AppearanceFocused.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.progressBar1.Properties.AppearanceFocused.Image = CType(resources.GetObject("progressBar1.Properties.AppearanceFocused.Image"), System.Drawing.Image)
        Me.progressBar1.Properties.AppearanceReadOnly.GradientMode = CType(resources.GetObject("progressBar1.Properties.AppearanceReadOnly.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.progressBar1.Properties.AppearanceReadOnly.Image = CType(resources.GetObject("progressBar1.Properties.AppearanceReadOnly.Image"), System.Drawing.Image)
        Me.progressBar1.Properties.AutoHeight = CType(resources.GetObject("progressBar1.Properties.AutoHeight"), Boolean)
        Me.progressBar1.Properties.DisplayFormat.FormatString = "{0:0}%"
        Me.progressBar1.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.progressBar1.Properties.PercentView = False
        Me.progressBar1.Properties.ShowTitle = True
        Me.progressBar1.Properties.Step = 1
        '
        'BackgroundWorkerExportOutlook
        '
        Me.BackgroundWorkerExportOutlook.WorkerReportsProgress = True
        Me.BackgroundWorkerExportOutlook.WorkerSupportsCancellation = True
        '
        'frmExport
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.MarqueeProgressBarControl1)
        Me.Controls.Add(Me.lblProgressCaption)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.progressBar1)
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LookAndFeel.UseWindowsXPTheme = True
        Me.Name = "frmExport"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.tabSynchronizeWithOutlook.ResumeLayout(False)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.HyperLinkDeleteBackup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HyperLinκShowBackup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chBackupBeforeSync.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinAptOlderSyncDays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbCalendarFolderPaths.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chDontSyncOlderAptThanXDays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleSeparator1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MarqueeProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.progressBar1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblProgressCaption As DevExpress.XtraEditors.LabelControl
    Friend WithEvents progressBar1 As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents BackgroundWorkerExportOutlook As System.ComponentModel.BackgroundWorker
    Friend WithEvents tabSynchronizeWithOutlook As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents btnSynchronize As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbCalendarFolderPaths As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chDontSyncOlderAptThanXDays As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem4 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents spinAptOlderSyncDays As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents MarqueeProgressBarControl1 As DevExpress.XtraEditors.MarqueeProgressBarControl
    Friend WithEvents chBackupBeforeSync As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents HyperLinkDeleteBackup As DevExpress.XtraEditors.HyperLinkEdit
    Friend WithEvents HyperLinκShowBackup As DevExpress.XtraEditors.HyperLinkEdit
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SimpleSeparator1 As DevExpress.XtraLayout.SimpleSeparator
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlPicEdit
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlPicEdit))
        Me.picDocument = New DevExpress.XtraEditors.PictureEdit()
        Me.BarManager = New DevExpress.XtraBars.BarManager(Me.components)
        Me.PopupMenu = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.BarLoadFromFile = New DevExpress.XtraBars.BarButtonItem()
        Me.BarScan = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSelectScaner = New DevExpress.XtraBars.BarButtonItem()
        Me.BarExport = New DevExpress.XtraBars.BarButtonItem()
        Me.barCopy = New DevExpress.XtraBars.BarButtonItem()
        Me.BarPaste = New DevExpress.XtraBars.BarButtonItem()
        Me.BarDelete = New DevExpress.XtraBars.BarButtonItem()
        Me.BarShow = New DevExpress.XtraBars.BarButtonItem()
        Me.BarProperties = New DevExpress.XtraBars.BarButtonItem()
        Me.BarAndDockingController1 = New DevExpress.XtraBars.BarAndDockingController(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.ImageCollection = New DevExpress.Utils.ImageCollection(Me.components)
        CType(Me.picDocument.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picDocument
        '
        resources.ApplyResources(Me.picDocument, "picDocument")
        Me.picDocument.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picDocument.Name = "picDocument"
        Me.BarManager.SetPopupContextMenu(Me.picDocument, Me.PopupMenu)
        Me.picDocument.Properties.AccessibleDescription = resources.GetString("picDocument.Properties.AccessibleDescription")
        Me.picDocument.Properties.AccessibleName = resources.GetString("picDocument.Properties.AccessibleName")
        Me.picDocument.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.picDocument.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.picDocument.Properties.PictureStoreMode = DevExpress.XtraEditors.Controls.PictureStoreMode.Image
        Me.picDocument.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Squeeze
        '
        'BarManager
        '
        Me.BarManager.Controller = Me.BarAndDockingController1
        Me.BarManager.DockControls.Add(Me.barDockControlTop)
        Me.BarManager.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager.DockControls.Add(Me.barDockControlRight)
        Me.BarManager.Form = Me
        Me.BarManager.Images = Me.ImageCollection
        Me.BarManager.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.barCopy, Me.BarPaste, Me.BarDelete, Me.BarExport, Me.BarLoadFromFile, Me.BarScan, Me.BarSelectScaner, Me.BarShow, Me.BarProperties})
        Me.BarManager.MaxItemId = 11
        '
        'PopupMenu
        '
        Me.PopupMenu.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarLoadFromFile), New DevExpress.XtraBars.LinkPersistInfo(Me.BarScan), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSelectScaner), New DevExpress.XtraBars.LinkPersistInfo(Me.BarExport, True), New DevExpress.XtraBars.LinkPersistInfo(Me.barCopy, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarPaste), New DevExpress.XtraBars.LinkPersistInfo(Me.BarDelete), New DevExpress.XtraBars.LinkPersistInfo(Me.BarShow, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarProperties, True)})
        Me.PopupMenu.Manager = Me.BarManager
        Me.PopupMenu.Name = "PopupMenu"
        '
        'BarLoadFromFile
        '
        resources.ApplyResources(Me.BarLoadFromFile, "BarLoadFromFile")
        Me.BarLoadFromFile.Id = 5
        Me.BarLoadFromFile.ImageIndex = 10
        Me.BarLoadFromFile.ImageIndexDisabled = 11
        Me.BarLoadFromFile.Name = "BarLoadFromFile"
        '
        'BarScan
        '
        resources.ApplyResources(Me.BarScan, "BarScan")
        Me.BarScan.Id = 6
        Me.BarScan.Name = "BarScan"
        '
        'BarSelectScaner
        '
        resources.ApplyResources(Me.BarSelectScaner, "BarSelectScaner")
        Me.BarSelectScaner.Id = 7
        Me.BarSelectScaner.Name = "BarSelectScaner"
        '
        'BarExport
        '
        resources.ApplyResources(Me.BarExport, "BarExport")
        Me.BarExport.Id = 4
        Me.BarExport.ImageIndex = 12
        Me.BarExport.ImageIndexDisabled = 13
        Me.BarExport.Name = "BarExport"
        '
        'barCopy
        '
        resources.ApplyResources(Me.barCopy, "barCopy")
        Me.barCopy.Id = 1
        Me.barCopy.ImageIndex = 0
        Me.barCopy.ImageIndexDisabled = 1
        Me.barCopy.Name = "barCopy"
        '
        'BarPaste
        '
        resources.ApplyResources(Me.BarPaste, "BarPaste")
        Me.BarPaste.Id = 2
        Me.BarPaste.ImageIndex = 4
        Me.BarPaste.ImageIndexDisabled = 5
        Me.BarPaste.Name = "BarPaste"
        '
        'BarDelete
        '
        resources.ApplyResources(Me.BarDelete, "BarDelete")
        Me.BarDelete.Id = 3
        Me.BarDelete.ImageIndex = 6
        Me.BarDelete.ImageIndexDisabled = 7
        Me.BarDelete.Name = "BarDelete"
        '
        'BarShow
        '
        resources.ApplyResources(Me.BarShow, "BarShow")
        Me.BarShow.Id = 9
        Me.BarShow.Name = "BarShow"
        '
        'BarProperties
        '
        resources.ApplyResources(Me.BarProperties, "BarProperties")
        Me.BarProperties.Id = 10
        Me.BarProperties.Name = "BarProperties"
        Me.BarProperties.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BarAndDockingController1
        '
        Me.BarAndDockingController1.LookAndFeel.SkinName = "Office 2007 Blue"
        Me.BarAndDockingController1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BarAndDockingController1.PropertiesBar.AllowLinkLighting = False
        '
        'barDockControlTop
        '
        resources.ApplyResources(Me.barDockControlTop, "barDockControlTop")
        Me.barDockControlTop.Appearance.GradientMode = CType(resources.GetObject("barDockControlTop.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.barDockControlTop.Appearance.Image = CType(resources.GetObject("barDockControlTop.Appearance.Image"), System.Drawing.Image)
        Me.barDockControlTop.CausesValidation = False
        '
        'barDockControlBottom
        '
        resources.ApplyResources(Me.barDockControlBottom, "barDockControlBottom")
        Me.barDockControlBottom.Appearance.GradientMode = CType(resources.GetObject("barDockControlBottom.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.barDockControlBottom.Appearance.Image = CType(resources.GetObject("barDockControlBottom.Appearance.Image"), System.Drawing.Image)
        Me.barDockControlBottom.CausesValidation = False
        '
        'barDockControlLeft
        '
        resources.ApplyResources(Me.barDockControlLeft, "barDockControlLeft")
        Me.barDockControlLeft.Appearance.GradientMode = CType(resources.GetObject("barDockControlLeft.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.barDockControlLeft.Appearance.Image = CType(resources.GetObject("barDockControlLeft.Appearance.Image"), System.Drawing.Image)
        Me.barDockControlLeft.CausesValidation = False
        '
        'barDockControlRight
        '
        resources.ApplyResources(Me.barDockControlRight, "barDockControlRight")
        Me.barDockControlRight.Appearance.GradientMode = CType(resources.GetObject("barDockControlRight.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.barDockControlRight.Appearance.Image = CType(resources.GetObject("barDockControlRight.Appearance.Image"), System.Drawing.Image)
        Me.barDockControlRight.CausesValidation = False
        '
        'ImageCollection
        '
        Me.ImageCollection.ImageStream = CType(resources.GetObject("ImageCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'ctlPicEdit
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.picDocument)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "ctlPicEdit"
        CType(Me.picDocument.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picDocument As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents PopupMenu As DevExpress.XtraBars.PopupMenu
    Friend WithEvents BarManager As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barCopy As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarPaste As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarDelete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarExport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarLoadFromFile As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarScan As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSelectScaner As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ImageCollection As DevExpress.Utils.ImageCollection
    Friend WithEvents BarShow As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarProperties As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarAndDockingController1 As DevExpress.XtraBars.BarAndDockingController
End Class

Partial Class frmAsthenisRandevou
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents DayToolBarButton As System.Windows.Forms.ToolBarButton
    Friend WithEvents WorkWeekToolBarButton As System.Windows.Forms.ToolBarButton
    Friend WithEvents WeekToolBarButton As System.Windows.Forms.ToolBarButton
    Friend WithEvents MonthToolBarButton As System.Windows.Forms.ToolBarButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents UltraWeekView1 As Infragistics.Win.UltraWinSchedule.UltraWeekView
    Friend WithEvents UltraMonthViewSingle1 As Infragistics.Win.UltraWinSchedule.UltraMonthViewSingle
    Friend WithEvents UltraDayView1 As Infragistics.Win.UltraWinSchedule.UltraDayView
    Friend WithEvents UltraMonthViewMulti1 As Infragistics.Win.UltraWinSchedule.UltraMonthViewMulti
    Friend WithEvents UltraCalendarInfo1 As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents AddAppointmentMenu As System.Windows.Forms.MenuItem
    Friend WithEvents EditAppointmentMenu As System.Windows.Forms.MenuItem
    Friend WithEvents DeleteAppointmentMenu As System.Windows.Forms.MenuItem
    Friend WithEvents UltraCalendarLook1 As Infragistics.Win.UltraWinSchedule.UltraCalendarLook
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtProepilegmenosAsthenis As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Dim components As System.ComponentModel.IContainer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents UltraContextMenu As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _frmAsthenisRandevou_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAsthenisRandevou_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAsthenisRandevou_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAsthenisRandevou_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents btnOptions As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents cboProvider As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblProvider As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAsthenisRandevou))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ProsthikiRandevou")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ProvoliRandevou")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("DiagrafiRandevou")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ProsthikiSimeiwsis")
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ProvoliAstheni")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("PopupMenu1")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ProsthikiRandevou")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ProvoliRandevou")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("DiagrafiRandevou")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ProvoliAstheni")
        Dim ButtonTool43 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ProsthikiSimeiwsis")
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("PopupMenu1")
        Me.ToolBar1 = New System.Windows.Forms.ToolBar
        Me.DayToolBarButton = New System.Windows.Forms.ToolBarButton
        Me.WorkWeekToolBarButton = New System.Windows.Forms.ToolBarButton
        Me.WeekToolBarButton = New System.Windows.Forms.ToolBarButton
        Me.MonthToolBarButton = New System.Windows.Forms.ToolBarButton
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.UltraWeekView1 = New Infragistics.Win.UltraWinSchedule.UltraWeekView
        Me.UltraMonthViewSingle1 = New Infragistics.Win.UltraWinSchedule.UltraMonthViewSingle
        Me.UltraDayView1 = New Infragistics.Win.UltraWinSchedule.UltraDayView
        Me.UltraMonthViewMulti1 = New Infragistics.Win.UltraWinSchedule.UltraMonthViewMulti
        Me.txtProepilegmenosAsthenis = New DevExpress.XtraEditors.ButtonEdit
        Me.UltraCalendarInfo1 = New Infragistics.Win.UltraWinSchedule.UltraCalendarInfo
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.AddAppointmentMenu = New System.Windows.Forms.MenuItem
        Me.EditAppointmentMenu = New System.Windows.Forms.MenuItem
        Me.DeleteAppointmentMenu = New System.Windows.Forms.MenuItem
        Me.UltraCalendarLook1 = New Infragistics.Win.UltraWinSchedule.UltraCalendarLook
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnOptions = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._frmAsthenisRandevou_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraContextMenu = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._frmAsthenisRandevou_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmAsthenisRandevou_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmAsthenisRandevou_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.cboProvider = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblProvider = New System.Windows.Forms.Label
        Me.Panel2.SuspendLayout()
        CType(Me.UltraDayView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraMonthViewMulti1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProepilegmenosAsthenis.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.UltraContextMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.cboProvider.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar1
        '
        resources.ApplyResources(Me.ToolBar1, "ToolBar1")
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.DayToolBarButton, Me.WorkWeekToolBarButton, Me.WeekToolBarButton, Me.MonthToolBarButton})
        Me.ToolBar1.Name = "ToolBar1"
        '
        'DayToolBarButton
        '
        Me.DayToolBarButton.Name = "DayToolBarButton"
        Me.DayToolBarButton.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.DayToolBarButton.Tag = "Day"
        resources.ApplyResources(Me.DayToolBarButton, "DayToolBarButton")
        '
        'WorkWeekToolBarButton
        '
        Me.WorkWeekToolBarButton.Name = "WorkWeekToolBarButton"
        Me.WorkWeekToolBarButton.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.WorkWeekToolBarButton.Tag = "Work Week"
        resources.ApplyResources(Me.WorkWeekToolBarButton, "WorkWeekToolBarButton")
        '
        'WeekToolBarButton
        '
        Me.WeekToolBarButton.Name = "WeekToolBarButton"
        Me.WeekToolBarButton.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.WeekToolBarButton.Tag = "Week"
        resources.ApplyResources(Me.WeekToolBarButton, "WeekToolBarButton")
        '
        'MonthToolBarButton
        '
        Me.MonthToolBarButton.Name = "MonthToolBarButton"
        Me.MonthToolBarButton.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.MonthToolBarButton.Tag = "Month"
        resources.ApplyResources(Me.MonthToolBarButton, "MonthToolBarButton")
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Controls.Add(Me.UltraWeekView1)
        Me.Panel2.Controls.Add(Me.UltraMonthViewSingle1)
        Me.Panel2.Controls.Add(Me.UltraDayView1)
        Me.Panel2.Controls.Add(Me.UltraMonthViewMulti1)
        Me.Panel2.Name = "Panel2"
        '
        'UltraWeekView1
        '
        Me.UltraWeekView1.AllowDrop = True
        Me.UltraWeekView1.AppointmentEndTimeVisible = True
        Me.UltraWeekView1.AutoAppointmentDialog = False
        resources.ApplyResources(Me.UltraWeekView1, "UltraWeekView1")
        Me.UltraWeekView1.Name = "UltraWeekView1"
        Me.UltraWeekView1.TimeDisplayStyle = Infragistics.Win.UltraWinSchedule.TimeDisplayStyleEnum.MilitaryTime
        '
        'UltraMonthViewSingle1
        '
        Me.UltraMonthViewSingle1.AllowDrop = True
        Me.UltraMonthViewSingle1.AppointmentEndTimeVisible = True
        Me.UltraMonthViewSingle1.AutoAppointmentDialog = False
        resources.ApplyResources(Me.UltraMonthViewSingle1, "UltraMonthViewSingle1")
        Me.UltraMonthViewSingle1.Name = "UltraMonthViewSingle1"
        Me.UltraMonthViewSingle1.TimeDisplayStyle = Infragistics.Win.UltraWinSchedule.TimeDisplayStyleEnum.MilitaryTime
        '
        'UltraDayView1
        '
        Me.UltraDayView1.AutoAppointmentDialog = False
        Me.UltraContextMenu.SetContextMenuUltra(Me.UltraDayView1, "PopupMenu1")
        resources.ApplyResources(Me.UltraDayView1, "UltraDayView1")
        Me.UltraDayView1.Name = "UltraDayView1"
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(111, Byte), Integer))
        Me.UltraDayView1.NonWorkingHourTimeSlotAppearance = Appearance1
        Appearance26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.UltraDayView1.WorkingHourTimeSlotAppearance = Appearance26
        '
        'UltraMonthViewMulti1
        '
        Me.UltraMonthViewMulti1.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.UltraMonthViewMulti1, "UltraMonthViewMulti1")
        Me.UltraMonthViewMulti1.MonthDimensions = New System.Drawing.Size(1, 3)
        Me.UltraMonthViewMulti1.Name = "UltraMonthViewMulti1"
        '
        'txtProepilegmenosAsthenis
        '
        resources.ApplyResources(Me.txtProepilegmenosAsthenis, "txtProepilegmenosAsthenis")
        Me.txtProepilegmenosAsthenis.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtProepilegmenosAsthenis.Name = "txtProepilegmenosAsthenis"
        Me.txtProepilegmenosAsthenis.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("txtProepilegmenosAsthenis.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines), resources.GetString("txtProepilegmenosAsthenis.Properties.Buttons1")), New DevExpress.XtraEditors.Controls.EditorButton})
        Me.txtProepilegmenosAsthenis.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.txtProepilegmenosAsthenis.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.txtProepilegmenosAsthenis.Properties.ReadOnly = True
        Me.txtProepilegmenosAsthenis.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'UltraCalendarInfo1
        '
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.AddAppointmentMenu, Me.EditAppointmentMenu, Me.DeleteAppointmentMenu})
        '
        'AddAppointmentMenu
        '
        Me.AddAppointmentMenu.Index = 0
        resources.ApplyResources(Me.AddAppointmentMenu, "AddAppointmentMenu")
        '
        'EditAppointmentMenu
        '
        Me.EditAppointmentMenu.Index = 1
        resources.ApplyResources(Me.EditAppointmentMenu, "EditAppointmentMenu")
        '
        'DeleteAppointmentMenu
        '
        Me.DeleteAppointmentMenu.Index = 2
        resources.ApplyResources(Me.DeleteAppointmentMenu, "DeleteAppointmentMenu")
        '
        'UltraCalendarLook1
        '
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtProepilegmenosAsthenis)
        Me.Panel1.Controls.Add(Me.btnOptions)
        Me.Panel1.Controls.Add(Me.Label1)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'btnOptions
        '
        resources.ApplyResources(Me.btnOptions, "btnOptions")
        Me.btnOptions.Name = "btnOptions"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        '_frmAsthenisRandevou_Toolbars_Dock_Area_Left
        '
        Me._frmAsthenisRandevou_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._frmAsthenisRandevou_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmAsthenisRandevou_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me._frmAsthenisRandevou_Toolbars_Dock_Area_Left, "_frmAsthenisRandevou_Toolbars_Dock_Area_Left")
        Me._frmAsthenisRandevou_Toolbars_Dock_Area_Left.Name = "_frmAsthenisRandevou_Toolbars_Dock_Area_Left"
        Me._frmAsthenisRandevou_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraContextMenu
        '
        'UltraContextMenu
        '
        Me.UltraContextMenu.DockWithinContainer = Me
        Me.UltraContextMenu.ShowFullMenusDelay = 500
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        resources.ApplyResources(UltraToolbar1, "UltraToolbar1")
        UltraToolbar1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool1})
        UltraToolbar1.Visible = False
        Me.UltraContextMenu.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        PopupMenuTool2.SharedProps.Caption = resources.GetString("resource.Caption")
        ButtonTool14.InstanceProps.IsFirstInGroup = True
        ButtonTool15.InstanceProps.IsFirstInGroup = True
        PopupMenuTool2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool11, ButtonTool12, ButtonTool13, ButtonTool14, ButtonTool15})
        ButtonTool1.SharedProps.Caption = resources.GetString("resource.Caption1")
        ButtonTool2.SharedProps.Caption = resources.GetString("resource.Caption2")
        ButtonTool3.SharedProps.Caption = resources.GetString("resource.Caption3")
        ButtonTool4.SharedProps.Caption = resources.GetString("resource.Caption4")
        ButtonTool43.SharedProps.Caption = resources.GetString("resource.Caption5")
        Me.UltraContextMenu.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool2, ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4, ButtonTool43})
        '
        '_frmAsthenisRandevou_Toolbars_Dock_Area_Right
        '
        Me._frmAsthenisRandevou_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._frmAsthenisRandevou_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmAsthenisRandevou_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me._frmAsthenisRandevou_Toolbars_Dock_Area_Right, "_frmAsthenisRandevou_Toolbars_Dock_Area_Right")
        Me._frmAsthenisRandevou_Toolbars_Dock_Area_Right.Name = "_frmAsthenisRandevou_Toolbars_Dock_Area_Right"
        Me._frmAsthenisRandevou_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraContextMenu
        '
        '_frmAsthenisRandevou_Toolbars_Dock_Area_Top
        '
        Me._frmAsthenisRandevou_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._frmAsthenisRandevou_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmAsthenisRandevou_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me._frmAsthenisRandevou_Toolbars_Dock_Area_Top, "_frmAsthenisRandevou_Toolbars_Dock_Area_Top")
        Me._frmAsthenisRandevou_Toolbars_Dock_Area_Top.Name = "_frmAsthenisRandevou_Toolbars_Dock_Area_Top"
        Me._frmAsthenisRandevou_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraContextMenu
        '
        '_frmAsthenisRandevou_Toolbars_Dock_Area_Bottom
        '
        Me._frmAsthenisRandevou_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._frmAsthenisRandevou_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmAsthenisRandevou_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me._frmAsthenisRandevou_Toolbars_Dock_Area_Bottom, "_frmAsthenisRandevou_Toolbars_Dock_Area_Bottom")
        Me._frmAsthenisRandevou_Toolbars_Dock_Area_Bottom.Name = "_frmAsthenisRandevou_Toolbars_Dock_Area_Bottom"
        Me._frmAsthenisRandevou_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraContextMenu
        '
        'Panel3
        '
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Controls.Add(Me.cboProvider)
        Me.Panel3.Controls.Add(Me.lblProvider)
        Me.Panel3.Controls.Add(Me.ToolBar1)
        Me.Panel3.Name = "Panel3"
        '
        'cboProvider
        '
        resources.ApplyResources(Me.cboProvider, "cboProvider")
        Me.cboProvider.Name = "cboProvider"
        Me.cboProvider.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("cboProvider.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.cboProvider.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.cboProvider.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.cboProvider.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'lblProvider
        '
        resources.ApplyResources(Me.lblProvider, "lblProvider")
        Me.lblProvider.Name = "lblProvider"
        '
        'frmAsthenisRandevou
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me._frmAsthenisRandevou_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmAsthenisRandevou_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmAsthenisRandevou_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmAsthenisRandevou_Toolbars_Dock_Area_Bottom)
        Me.KeyPreview = True
        Me.Name = "frmAsthenisRandevou"
        Me.Panel2.ResumeLayout(False)
        CType(Me.UltraDayView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraMonthViewMulti1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProepilegmenosAsthenis.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.UltraContextMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.cboProvider.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class

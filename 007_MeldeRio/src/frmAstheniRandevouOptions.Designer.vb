Partial Class frmAstheniRandevouOptions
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

    Friend WithEvents lblEmfanisiRandevou As System.Windows.Forms.Label
    Friend WithEvents ldlDays As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents ultraNumDays As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ultraNumApo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ultraNumEws As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CheckShowAllAppointments As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chSaturday As System.Windows.Forms.CheckBox
    Friend WithEvents chFriday As System.Windows.Forms.CheckBox
    Friend WithEvents chThursday As System.Windows.Forms.CheckBox
    Friend WithEvents chWednesday As System.Windows.Forms.CheckBox
    Friend WithEvents chTuesday As System.Windows.Forms.CheckBox
    Friend WithEvents chMonday As System.Windows.Forms.CheckBox
    Friend WithEvents chSunday As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAstheniRandevouOptions))
        Me.lblEmfanisiRandevou = New System.Windows.Forms.Label()
        Me.ldlDays = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.ultraNumDays = New DevExpress.XtraEditors.TextEdit()
        Me.ultraNumApo = New DevExpress.XtraEditors.TextEdit()
        Me.ultraNumEws = New DevExpress.XtraEditors.TextEdit()
        Me.CheckShowAllAppointments = New DevExpress.XtraEditors.CheckEdit()
        Me.chSaturday = New System.Windows.Forms.CheckBox()
        Me.chFriday = New System.Windows.Forms.CheckBox()
        Me.chThursday = New System.Windows.Forms.CheckBox()
        Me.chWednesday = New System.Windows.Forms.CheckBox()
        Me.chTuesday = New System.Windows.Forms.CheckBox()
        Me.chMonday = New System.Windows.Forms.CheckBox()
        Me.chSunday = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.ultraNumDays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ultraNumApo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ultraNumEws.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckShowAllAppointments.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblEmfanisiRandevou
        '
        resources.ApplyResources(Me.lblEmfanisiRandevou, "lblEmfanisiRandevou")
        Me.lblEmfanisiRandevou.Name = "lblEmfanisiRandevou"
        '
        'ldlDays
        '
        resources.ApplyResources(Me.ldlDays, "ldlDays")
        Me.ldlDays.Name = "ldlDays"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'btnClose
        '
        resources.ApplyResources(Me.btnClose, "btnClose")
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Name = "btnClose"
        '
        'btnSave
        '
        resources.ApplyResources(Me.btnSave, "btnSave")
        Me.btnSave.Name = "btnSave"
        '
        'ultraNumDays
        '
        resources.ApplyResources(Me.ultraNumDays, "ultraNumDays")
        Me.ultraNumDays.Name = "ultraNumDays"
        Me.ultraNumDays.Properties.AccessibleDescription = resources.GetString("ultraNumDays.Properties.AccessibleDescription")
        Me.ultraNumDays.Properties.AccessibleName = resources.GetString("ultraNumDays.Properties.AccessibleName")
        Me.ultraNumDays.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.ultraNumDays.Properties.Appearance.GradientMode = CType(resources.GetObject("ultraNumDays.Properties.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.ultraNumDays.Properties.Appearance.Image = CType(resources.GetObject("ultraNumDays.Properties.Appearance.Image"), System.Drawing.Image)
        Me.ultraNumDays.Properties.Appearance.Options.UseTextOptions = True
        Me.ultraNumDays.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ultraNumDays.Properties.AutoHeight = CType(resources.GetObject("ultraNumDays.Properties.AutoHeight"), Boolean)
        Me.ultraNumDays.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ultraNumDays.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.ultraNumDays.Properties.Mask.AutoComplete = CType(resources.GetObject("ultraNumDays.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.ultraNumDays.Properties.Mask.BeepOnError = CType(resources.GetObject("ultraNumDays.Properties.Mask.BeepOnError"), Boolean)
        Me.ultraNumDays.Properties.Mask.EditMask = resources.GetString("ultraNumDays.Properties.Mask.EditMask")
        Me.ultraNumDays.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("ultraNumDays.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.ultraNumDays.Properties.Mask.MaskType = CType(resources.GetObject("ultraNumDays.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.ultraNumDays.Properties.Mask.PlaceHolder = CType(resources.GetObject("ultraNumDays.Properties.Mask.PlaceHolder"), Char)
        Me.ultraNumDays.Properties.Mask.SaveLiteral = CType(resources.GetObject("ultraNumDays.Properties.Mask.SaveLiteral"), Boolean)
        Me.ultraNumDays.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("ultraNumDays.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.ultraNumDays.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("ultraNumDays.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.ultraNumDays.Properties.NullValuePrompt = resources.GetString("ultraNumDays.Properties.NullValuePrompt")
        Me.ultraNumDays.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("ultraNumDays.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        '
        'ultraNumApo
        '
        resources.ApplyResources(Me.ultraNumApo, "ultraNumApo")
        Me.ultraNumApo.Name = "ultraNumApo"
        Me.ultraNumApo.Properties.AccessibleDescription = resources.GetString("ultraNumApo.Properties.AccessibleDescription")
        Me.ultraNumApo.Properties.AccessibleName = resources.GetString("ultraNumApo.Properties.AccessibleName")
        Me.ultraNumApo.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.ultraNumApo.Properties.Appearance.GradientMode = CType(resources.GetObject("ultraNumApo.Properties.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.ultraNumApo.Properties.Appearance.Image = CType(resources.GetObject("ultraNumApo.Properties.Appearance.Image"), System.Drawing.Image)
        Me.ultraNumApo.Properties.Appearance.Options.UseTextOptions = True
        Me.ultraNumApo.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ultraNumApo.Properties.AutoHeight = CType(resources.GetObject("ultraNumApo.Properties.AutoHeight"), Boolean)
        Me.ultraNumApo.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ultraNumApo.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.ultraNumApo.Properties.Mask.AutoComplete = CType(resources.GetObject("ultraNumApo.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.ultraNumApo.Properties.Mask.BeepOnError = CType(resources.GetObject("ultraNumApo.Properties.Mask.BeepOnError"), Boolean)
        Me.ultraNumApo.Properties.Mask.EditMask = resources.GetString("ultraNumApo.Properties.Mask.EditMask")
        Me.ultraNumApo.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("ultraNumApo.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.ultraNumApo.Properties.Mask.MaskType = CType(resources.GetObject("ultraNumApo.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.ultraNumApo.Properties.Mask.PlaceHolder = CType(resources.GetObject("ultraNumApo.Properties.Mask.PlaceHolder"), Char)
        Me.ultraNumApo.Properties.Mask.SaveLiteral = CType(resources.GetObject("ultraNumApo.Properties.Mask.SaveLiteral"), Boolean)
        Me.ultraNumApo.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("ultraNumApo.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.ultraNumApo.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("ultraNumApo.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.ultraNumApo.Properties.NullValuePrompt = resources.GetString("ultraNumApo.Properties.NullValuePrompt")
        Me.ultraNumApo.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("ultraNumApo.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        '
        'ultraNumEws
        '
        resources.ApplyResources(Me.ultraNumEws, "ultraNumEws")
        Me.ultraNumEws.Name = "ultraNumEws"
        Me.ultraNumEws.Properties.AccessibleDescription = resources.GetString("ultraNumEws.Properties.AccessibleDescription")
        Me.ultraNumEws.Properties.AccessibleName = resources.GetString("ultraNumEws.Properties.AccessibleName")
        Me.ultraNumEws.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.ultraNumEws.Properties.Appearance.GradientMode = CType(resources.GetObject("ultraNumEws.Properties.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.ultraNumEws.Properties.Appearance.Image = CType(resources.GetObject("ultraNumEws.Properties.Appearance.Image"), System.Drawing.Image)
        Me.ultraNumEws.Properties.Appearance.Options.UseTextOptions = True
        Me.ultraNumEws.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ultraNumEws.Properties.AutoHeight = CType(resources.GetObject("ultraNumEws.Properties.AutoHeight"), Boolean)
        Me.ultraNumEws.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ultraNumEws.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.ultraNumEws.Properties.Mask.AutoComplete = CType(resources.GetObject("ultraNumEws.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.ultraNumEws.Properties.Mask.BeepOnError = CType(resources.GetObject("ultraNumEws.Properties.Mask.BeepOnError"), Boolean)
        Me.ultraNumEws.Properties.Mask.EditMask = resources.GetString("ultraNumEws.Properties.Mask.EditMask")
        Me.ultraNumEws.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("ultraNumEws.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.ultraNumEws.Properties.Mask.MaskType = CType(resources.GetObject("ultraNumEws.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.ultraNumEws.Properties.Mask.PlaceHolder = CType(resources.GetObject("ultraNumEws.Properties.Mask.PlaceHolder"), Char)
        Me.ultraNumEws.Properties.Mask.SaveLiteral = CType(resources.GetObject("ultraNumEws.Properties.Mask.SaveLiteral"), Boolean)
        Me.ultraNumEws.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("ultraNumEws.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.ultraNumEws.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("ultraNumEws.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.ultraNumEws.Properties.NullValuePrompt = resources.GetString("ultraNumEws.Properties.NullValuePrompt")
        Me.ultraNumEws.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("ultraNumEws.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        '
        'CheckShowAllAppointments
        '
        resources.ApplyResources(Me.CheckShowAllAppointments, "CheckShowAllAppointments")
        Me.CheckShowAllAppointments.Name = "CheckShowAllAppointments"
        Me.CheckShowAllAppointments.Properties.AccessibleDescription = resources.GetString("CheckShowAllAppointments.Properties.AccessibleDescription")
        Me.CheckShowAllAppointments.Properties.AccessibleName = resources.GetString("CheckShowAllAppointments.Properties.AccessibleName")
        Me.CheckShowAllAppointments.Properties.AutoHeight = CType(resources.GetObject("CheckShowAllAppointments.Properties.AutoHeight"), Boolean)
        Me.CheckShowAllAppointments.Properties.Caption = resources.GetString("CheckShowAllAppointments.Properties.Caption")
        Me.CheckShowAllAppointments.Properties.DisplayValueChecked = resources.GetString("CheckShowAllAppointments.Properties.DisplayValueChecked")
        Me.CheckShowAllAppointments.Properties.DisplayValueGrayed = resources.GetString("CheckShowAllAppointments.Properties.DisplayValueGrayed")
        Me.CheckShowAllAppointments.Properties.DisplayValueUnchecked = resources.GetString("CheckShowAllAppointments.Properties.DisplayValueUnchecked")
        Me.CheckShowAllAppointments.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckShowAllAppointments.Properties.LookAndFeel.UseWindowsXPTheme = True
        '
        'chSaturday
        '
        resources.ApplyResources(Me.chSaturday, "chSaturday")
        Me.chSaturday.Name = "chSaturday"
        Me.chSaturday.UseVisualStyleBackColor = True
        '
        'chFriday
        '
        resources.ApplyResources(Me.chFriday, "chFriday")
        Me.chFriday.Name = "chFriday"
        Me.chFriday.UseVisualStyleBackColor = True
        '
        'chThursday
        '
        resources.ApplyResources(Me.chThursday, "chThursday")
        Me.chThursday.Name = "chThursday"
        Me.chThursday.UseVisualStyleBackColor = True
        '
        'chWednesday
        '
        resources.ApplyResources(Me.chWednesday, "chWednesday")
        Me.chWednesday.Name = "chWednesday"
        Me.chWednesday.UseVisualStyleBackColor = True
        '
        'chTuesday
        '
        resources.ApplyResources(Me.chTuesday, "chTuesday")
        Me.chTuesday.Name = "chTuesday"
        Me.chTuesday.UseVisualStyleBackColor = True
        '
        'chMonday
        '
        resources.ApplyResources(Me.chMonday, "chMonday")
        Me.chMonday.Name = "chMonday"
        Me.chMonday.UseVisualStyleBackColor = True
        '
        'chSunday
        '
        resources.ApplyResources(Me.chSunday, "chSunday")
        Me.chSunday.Name = "chSunday"
        Me.chSunday.UseVisualStyleBackColor = True
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'frmAstheniRandevouOptions
        '
        Me.AcceptButton = Me.btnSave
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnClose
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chSaturday)
        Me.Controls.Add(Me.chFriday)
        Me.Controls.Add(Me.chThursday)
        Me.Controls.Add(Me.chWednesday)
        Me.Controls.Add(Me.chTuesday)
        Me.Controls.Add(Me.chMonday)
        Me.Controls.Add(Me.chSunday)
        Me.Controls.Add(Me.CheckShowAllAppointments)
        Me.Controls.Add(Me.ultraNumEws)
        Me.Controls.Add(Me.ultraNumApo)
        Me.Controls.Add(Me.ultraNumDays)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ldlDays)
        Me.Controls.Add(Me.lblEmfanisiRandevou)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAstheniRandevouOptions"
        Me.ShowInTaskbar = False
        CType(Me.ultraNumDays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ultraNumApo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ultraNumEws.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckShowAllAppointments.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

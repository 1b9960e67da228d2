<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportListAstheniRandevouX
    Inherits DevExpress.XtraPrinting.Preview.PrintPreviewFormEx

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chOtherDoctorTreatment = New DevExpress.XtraEditors.CheckEdit()
        Me.chTreatmentPlan = New DevExpress.XtraEditors.CheckEdit()
        Me.chExistingTreatment = New DevExpress.XtraEditors.CheckEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dateApo = New System.Windows.Forms.DateTimePicker()
        Me.optPeriod = New System.Windows.Forms.RadioButton()
        Me.optPliri = New System.Windows.Forms.RadioButton()
        Me.cboKatastRandev = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cmdReport = New System.Windows.Forms.Button()
        Me.dateEws = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PicChart = New System.Windows.Forms.PictureBox()
        CType(Me.fController, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.chOtherDoctorTreatment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chTreatmentPlan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chExistingTreatment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fController
        '
        CType(Me.fController.PropertiesBar, DevExpress.XtraBars.Bar).AllowLinkLighting = False
        '
        'PrintControl
        '
        Me.PrintControl.AccessibleDescription = Nothing
        Me.PrintControl.AccessibleName = Nothing
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportListAstheniRandevouX))
        resources.ApplyResources(Me.PrintControl, "PrintControl")
        Me.PrintControl.BackgroundImage = Nothing
        Me.PrintControl.Font = Nothing
        '
        'Panel1
        '
        Me.Panel1.AccessibleDescription = Nothing
        Me.Panel1.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackgroundImage = Nothing
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.chOtherDoctorTreatment)
        Me.Panel1.Controls.Add(Me.chTreatmentPlan)
        Me.Panel1.Controls.Add(Me.chExistingTreatment)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.dateApo)
        Me.Panel1.Controls.Add(Me.optPeriod)
        Me.Panel1.Controls.Add(Me.optPliri)
        Me.Panel1.Controls.Add(Me.cboKatastRandev)
        Me.Panel1.Controls.Add(Me.cmdReport)
        Me.Panel1.Controls.Add(Me.dateEws)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Font = Nothing
        Me.Panel1.Name = "Panel1"
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = Nothing
        Me.GroupBox1.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.BackgroundImage = Nothing
        Me.GroupBox1.Font = Nothing
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'chOtherDoctorTreatment
        '
        resources.ApplyResources(Me.chOtherDoctorTreatment, "chOtherDoctorTreatment")
        Me.chOtherDoctorTreatment.BackgroundImage = Nothing
        Me.chOtherDoctorTreatment.Name = "chOtherDoctorTreatment"
        Me.chOtherDoctorTreatment.Properties.AccessibleDescription = Nothing
        Me.chOtherDoctorTreatment.Properties.AccessibleName = Nothing
        Me.chOtherDoctorTreatment.Properties.AutoHeight = CType(resources.GetObject("chOtherDoctorTreatment.Properties.AutoHeight"), Boolean)
        Me.chOtherDoctorTreatment.Properties.Caption = resources.GetString("chOtherDoctorTreatment.Properties.Caption")
        Me.chOtherDoctorTreatment.Properties.DisplayValueChecked = resources.GetString("chOtherDoctorTreatment.Properties.DisplayValueChecked")
        Me.chOtherDoctorTreatment.Properties.DisplayValueGrayed = resources.GetString("chOtherDoctorTreatment.Properties.DisplayValueGrayed")
        Me.chOtherDoctorTreatment.Properties.DisplayValueUnchecked = resources.GetString("chOtherDoctorTreatment.Properties.DisplayValueUnchecked")
        '
        'chTreatmentPlan
        '
        resources.ApplyResources(Me.chTreatmentPlan, "chTreatmentPlan")
        Me.chTreatmentPlan.BackgroundImage = Nothing
        Me.chTreatmentPlan.Name = "chTreatmentPlan"
        Me.chTreatmentPlan.Properties.AccessibleDescription = Nothing
        Me.chTreatmentPlan.Properties.AccessibleName = Nothing
        Me.chTreatmentPlan.Properties.AutoHeight = CType(resources.GetObject("chTreatmentPlan.Properties.AutoHeight"), Boolean)
        Me.chTreatmentPlan.Properties.Caption = resources.GetString("chTreatmentPlan.Properties.Caption")
        Me.chTreatmentPlan.Properties.DisplayValueChecked = resources.GetString("chTreatmentPlan.Properties.DisplayValueChecked")
        Me.chTreatmentPlan.Properties.DisplayValueGrayed = resources.GetString("chTreatmentPlan.Properties.DisplayValueGrayed")
        Me.chTreatmentPlan.Properties.DisplayValueUnchecked = resources.GetString("chTreatmentPlan.Properties.DisplayValueUnchecked")
        '
        'chExistingTreatment
        '
        resources.ApplyResources(Me.chExistingTreatment, "chExistingTreatment")
        Me.chExistingTreatment.BackgroundImage = Nothing
        Me.chExistingTreatment.Name = "chExistingTreatment"
        Me.chExistingTreatment.Properties.AccessibleDescription = Nothing
        Me.chExistingTreatment.Properties.AccessibleName = Nothing
        Me.chExistingTreatment.Properties.AutoHeight = CType(resources.GetObject("chExistingTreatment.Properties.AutoHeight"), Boolean)
        Me.chExistingTreatment.Properties.Caption = resources.GetString("chExistingTreatment.Properties.Caption")
        Me.chExistingTreatment.Properties.DisplayValueChecked = resources.GetString("chExistingTreatment.Properties.DisplayValueChecked")
        Me.chExistingTreatment.Properties.DisplayValueGrayed = resources.GetString("chExistingTreatment.Properties.DisplayValueGrayed")
        Me.chExistingTreatment.Properties.DisplayValueUnchecked = resources.GetString("chExistingTreatment.Properties.DisplayValueUnchecked")
        '
        'Label3
        '
        Me.Label3.AccessibleDescription = Nothing
        Me.Label3.AccessibleName = Nothing
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label3.Font = Nothing
        Me.Label3.Name = "Label3"
        '
        'dateApo
        '
        Me.dateApo.AccessibleDescription = Nothing
        Me.dateApo.AccessibleName = Nothing
        resources.ApplyResources(Me.dateApo, "dateApo")
        Me.dateApo.BackgroundImage = Nothing
        Me.dateApo.CalendarFont = Nothing
        Me.dateApo.Font = Nothing
        Me.dateApo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dateApo.Name = "dateApo"
        '
        'optPeriod
        '
        Me.optPeriod.AccessibleDescription = Nothing
        Me.optPeriod.AccessibleName = Nothing
        resources.ApplyResources(Me.optPeriod, "optPeriod")
        Me.optPeriod.BackgroundImage = Nothing
        Me.optPeriod.Font = Nothing
        Me.optPeriod.Name = "optPeriod"
        '
        'optPliri
        '
        Me.optPliri.AccessibleDescription = Nothing
        Me.optPliri.AccessibleName = Nothing
        resources.ApplyResources(Me.optPliri, "optPliri")
        Me.optPliri.BackgroundImage = Nothing
        Me.optPliri.Font = Nothing
        Me.optPliri.Name = "optPliri"
        '
        'cboKatastRandev
        '
        Me.cboKatastRandev.AccessibleDescription = Nothing
        Me.cboKatastRandev.AccessibleName = Nothing
        resources.ApplyResources(Me.cboKatastRandev, "cboKatastRandev")
        appearance3.FontData.Bold = CType(resources.GetObject("resource.Bold"), Infragistics.Win.DefaultableBoolean)
        appearance3.FontData.Italic = CType(resources.GetObject("resource.Italic"), Infragistics.Win.DefaultableBoolean)
        appearance3.FontData.Name = resources.GetString("resource.Name")
        appearance3.FontData.SizeInPoints = CType(resources.GetObject("resource.SizeInPoints"), Single)
        appearance3.FontData.Strikeout = CType(resources.GetObject("resource.Strikeout"), Infragistics.Win.DefaultableBoolean)
        appearance3.FontData.Underline = CType(resources.GetObject("resource.Underline"), Infragistics.Win.DefaultableBoolean)
        Me.cboKatastRandev.Appearance = appearance3
        Me.cboKatastRandev.BackgroundImage = Nothing
        Me.cboKatastRandev.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboKatastRandev.Font = Nothing
        Me.cboKatastRandev.Name = "cboKatastRandev"
        Me.cboKatastRandev.Text = Nothing
        '
        'cmdReport
        '
        Me.cmdReport.AccessibleDescription = Nothing
        Me.cmdReport.AccessibleName = Nothing
        resources.ApplyResources(Me.cmdReport, "cmdReport")
        Me.cmdReport.BackgroundImage = Nothing
        Me.cmdReport.Font = Nothing
        Me.cmdReport.Name = "cmdReport"
        '
        'dateEws
        '
        Me.dateEws.AccessibleDescription = Nothing
        Me.dateEws.AccessibleName = Nothing
        resources.ApplyResources(Me.dateEws, "dateEws")
        Me.dateEws.BackgroundImage = Nothing
        Me.dateEws.CalendarFont = Nothing
        Me.dateEws.CustomFormat = Nothing
        Me.dateEws.Font = Nothing
        Me.dateEws.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dateEws.Name = "dateEws"
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = Nothing
        Me.Label2.AccessibleName = Nothing
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Font = Nothing
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = Nothing
        Me.Label1.AccessibleName = Nothing
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Font = Nothing
        Me.Label1.Name = "Label1"
        '
        'PicChart
        '
        Me.PicChart.AccessibleDescription = Nothing
        Me.PicChart.AccessibleName = Nothing
        resources.ApplyResources(Me.PicChart, "PicChart")
        Me.PicChart.BackgroundImage = Nothing
        Me.PicChart.Font = Nothing
        Me.PicChart.ImageLocation = Nothing
        Me.PicChart.Name = "PicChart"
        Me.PicChart.TabStop = False
        '
        'frmReportListAstheniRandevouX
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PicChart)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmReportListAstheniRandevouX"
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.PrintControl, 0)
        Me.Controls.SetChildIndex(Me.PicChart, 0)
        CType(Me.fController, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.chOtherDoctorTreatment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chTreatmentPlan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chExistingTreatment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cboKatastRandev As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmdReport As System.Windows.Forms.Button
    Friend WithEvents dateEws As System.Windows.Forms.DateTimePicker
    Friend WithEvents dateApo As System.Windows.Forms.DateTimePicker
    Friend WithEvents optPeriod As System.Windows.Forms.RadioButton
    Friend WithEvents optPliri As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chOtherDoctorTreatment As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chTreatmentPlan As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chExistingTreatment As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PicChart As System.Windows.Forms.PictureBox
End Class

''' <summary>
''' The control's layout: the nav bar with its four groups (data
''' entry keys, plaque/calculus/bleeding/suppuration marks, exams, red-flag limits) left, the chart
''' grid right. The grid's rows are bound to dsPerio.PerioGrid: a three-site row reads the columns
''' "<row name>|0" to "|2", a one-cell row the column named like the row.
''' </summary>
Partial Class ctlPerio

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.chThreeAtATime = New DevExpress.XtraEditors.CheckEdit()
        Me.chEmfanisiPerigrafis = New DevExpress.XtraEditors.CheckEdit()
        Me.btnKey0 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnKey1 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnKey2 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnKey3 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnKey4 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnKey5 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnKey6 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnKey7 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnKey8 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnKey9 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnKey10 = New DevExpress.XtraEditors.CheckButton()
        Me.btnParalipsiDontiou = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDeleteExam = New DevExpress.XtraEditors.SimpleButton()
        Me.btnNewExam = New DevExpress.XtraEditors.SimpleButton()
        Me.lstPerioExams = New DevExpress.XtraEditors.ListBoxControl()
        Me.ColorEdit1 = New DevExpress.XtraEditors.ColorEdit()
        Me.btnPlaque = New DevExpress.XtraEditors.DropDownButton()
        Me.btnCalculus = New DevExpress.XtraEditors.DropDownButton()
        Me.btnBleeding = New DevExpress.XtraEditors.DropDownButton()
        Me.btnSuppuration = New DevExpress.XtraEditors.DropDownButton()
        Me.cboSeiraKataxwrisis = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.txtIndexPlaque = New DevExpress.XtraEditors.TextEdit()
        Me.txtIndexCalculus = New DevExpress.XtraEditors.TextEdit()
        Me.txtIndexBleeding = New DevExpress.XtraEditors.TextEdit()
        Me.txtIndexSuppuration = New DevExpress.XtraEditors.TextEdit()
        Me.txtRedPDSum = New DevExpress.XtraEditors.TextEdit()
        Me.txtRecessionRedSum = New DevExpress.XtraEditors.TextEdit()
        Me.txtCALRedSum = New DevExpress.XtraEditors.TextEdit()
        Me.txtFurcationRedSum = New DevExpress.XtraEditors.TextEdit()
        Me.txtMobilityRedSum = New DevExpress.XtraEditors.TextEdit()
        Me.SpinPDRed = New DevExpress.XtraEditors.SpinEdit()
        Me.SpinRecessionRed = New DevExpress.XtraEditors.SpinEdit()
        Me.SpinCALRed = New DevExpress.XtraEditors.SpinEdit()
        Me.SpinFurcationRed = New DevExpress.XtraEditors.SpinEdit()
        Me.SpinMobilityRed = New DevExpress.XtraEditors.SpinEdit()
        Me.NavBarControl1 = New DevExpress.XtraNavBar.NavBarControl()
        Me.NavBarGroupPerioDataEntry = New DevExpress.XtraNavBar.NavBarGroup()
        Me.NavBarGroupPerioEpiprostheta = New DevExpress.XtraNavBar.NavBarGroup()
        Me.NavBarGroupPerioExams = New DevExpress.XtraNavBar.NavBarGroup()
        Me.NavBarGroupPerioMetriseisMeKokkino = New DevExpress.XtraNavBar.NavBarGroup()
        Me.NavBarGroupControlContainer1 = New DevExpress.XtraNavBar.NavBarGroupControlContainer()
        Me.NavBarGroupControlContainer2 = New DevExpress.XtraNavBar.NavBarGroupControlContainer()
        Me.NavBarGroupControlContainer3 = New DevExpress.XtraNavBar.NavBarGroupControlContainer()
        Me.NavBarGroupControlContainer4 = New DevExpress.XtraNavBar.NavBarGroupControlContainer()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlNavBar = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutToothDescription = New DevExpress.XtraLayout.LayoutControlItem()
        Me.VPerioGrid = New MeldeRio.ctlVGrid()
        Me.RepMetrisi0 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepMetrisi1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepMetrisi2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepMetrisi0_0Ews4 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepMetrisi1_0Ews4 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepMetrisi2_0Ews4 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepImageComboDiagnwsi = New DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox()
        Me.RepositoryItemImageComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox()
        Me.PD_ANW_PAR = New DevExpress.XtraVerticalGrid.Rows.MultiEditorRow()
        Me.RECESSION_ANW_PAR = New DevExpress.XtraVerticalGrid.Rows.MultiEditorRow()
        Me.AUTOCAL_ANW_PAR = New DevExpress.XtraVerticalGrid.Rows.MultiEditorRow()
        Me.FURC_ANW_PAR = New DevExpress.XtraVerticalGrid.Rows.MultiEditorRow()
        Me.FURC_ANW_GLWS = New DevExpress.XtraVerticalGrid.Rows.MultiEditorRow()
        Me.AUTOCAL_ANW_GLWS = New DevExpress.XtraVerticalGrid.Rows.MultiEditorRow()
        Me.RECESSION_ANW_GLWS = New DevExpress.XtraVerticalGrid.Rows.MultiEditorRow()
        Me.PD_ANW_GLWS = New DevExpress.XtraVerticalGrid.Rows.MultiEditorRow()
        Me.PD_KATW_GLWS = New DevExpress.XtraVerticalGrid.Rows.MultiEditorRow()
        Me.RECESSION_KATW_GLWS = New DevExpress.XtraVerticalGrid.Rows.MultiEditorRow()
        Me.AUTOCAL_KATW_GLWS = New DevExpress.XtraVerticalGrid.Rows.MultiEditorRow()
        Me.FURC_KATW_GLWS = New DevExpress.XtraVerticalGrid.Rows.MultiEditorRow()
        Me.FURC_KATW_PAR = New DevExpress.XtraVerticalGrid.Rows.MultiEditorRow()
        Me.AUTOCAL_KATW_PAR = New DevExpress.XtraVerticalGrid.Rows.MultiEditorRow()
        Me.RECESSION_KATW_PAR = New DevExpress.XtraVerticalGrid.Rows.MultiEditorRow()
        Me.PD_KATW_PAR = New DevExpress.XtraVerticalGrid.Rows.MultiEditorRow()
        Me.MOBILITY_ANW_PAR = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.DIAGNWSI_ANW_PAR = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.PROGNWSI_ANW_PAR = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.TEETH_ANW = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.TEETH_KATW = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.PROGNWSI_KATW_PAR = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.DIAGNWSI_KATW_PAR = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.MOBILITY_KATW_PAR = New DevExpress.XtraVerticalGrid.Rows.EditorRow()
        Me.tmrFrmPerioExamShowDialog = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()

        ' Keys and captions
        Me.btnKey0.Text = "0"
        Me.btnKey1.Text = "1"
        Me.btnKey2.Text = "2"
        Me.btnKey3.Text = "3"
        Me.btnKey4.Text = "4"
        Me.btnKey5.Text = "5"
        Me.btnKey6.Text = "6"
        Me.btnKey7.Text = "7"
        Me.btnKey8.Text = "8"
        Me.btnKey9.Text = "9"
        Me.btnKey10.Text = "10+"
        Me.chThreeAtATime.Text = "3"
        Me.chEmfanisiPerigrafis.Text = "?"
        Me.btnParalipsiDontiou.Text = "X"
        Me.btnNewExam.Text = "+"
        Me.btnDeleteExam.Text = "-"
        Me.btnPlaque.Text = rm.GetString("PERIO_PLAQUE")
        Me.btnCalculus.Text = rm.GetString("PERIO_CALCULUS")
        Me.btnBleeding.Text = rm.GetString("PERIO_BLEEDING")
        Me.btnSuppuration.Text = rm.GetString("PERIO_SUPPURATION")
        Me.LabelControl2.Text = "PD >="
        Me.LabelControl3.Text = "REC >="
        Me.LabelControl4.Text = "CAL >="
        Me.LabelControl5.Text = "FURC >="
        Me.LabelControl6.Text = "MOB >="
        Me.tmrFrmPerioExamShowDialog.Interval = 100

        ' The nav bar groups and what each holds
        PlaceInColumn(Me.NavBarGroupControlContainer1, Me.cboSeiraKataxwrisis, Me.LabelControl9, Me.chThreeAtATime, Me.chEmfanisiPerigrafis, Me.btnKey7, Me.btnKey8, Me.btnKey9, Me.btnKey4, Me.btnKey5, Me.btnKey6, Me.btnKey1, Me.btnKey2, Me.btnKey3, Me.btnKey0, Me.btnKey10, Me.btnParalipsiDontiou)
        PlaceInColumn(Me.NavBarGroupControlContainer2, Me.btnPlaque, Me.txtIndexPlaque, Me.btnCalculus, Me.txtIndexCalculus, Me.btnBleeding, Me.txtIndexBleeding, Me.btnSuppuration, Me.txtIndexSuppuration, Me.LabelControl1, Me.ColorEdit1)
        PlaceInColumn(Me.NavBarGroupControlContainer3, Me.lstPerioExams, Me.btnNewExam, Me.btnDeleteExam)
        PlaceInColumn(Me.NavBarGroupControlContainer4, Me.LabelControl2, Me.SpinPDRed, Me.txtRedPDSum, Me.LabelControl3, Me.SpinRecessionRed, Me.txtRecessionRedSum, Me.LabelControl4, Me.SpinCALRed, Me.txtCALRedSum, Me.LabelControl5, Me.SpinFurcationRed, Me.txtFurcationRedSum, Me.LabelControl6, Me.SpinMobilityRed, Me.txtMobilityRedSum, Me.LabelControl7, Me.LabelControl8)
        Me.lstPerioExams.Height = 120
        Me.NavBarGroupPerioDataEntry.Caption = rm.GetString("PERIO_DATA_ENTRY")
        Me.NavBarGroupPerioDataEntry.GroupStyle = DevExpress.XtraNavBar.NavBarGroupStyle.ControlContainer
        Me.NavBarGroupPerioDataEntry.ControlContainer = Me.NavBarGroupControlContainer1
        Me.NavBarGroupPerioDataEntry.Expanded = True
        Me.NavBarControl1.Controls.Add(Me.NavBarGroupControlContainer1)
        Me.NavBarGroupPerioEpiprostheta.Caption = rm.GetString("PERIO_PLAQUE_BLEEDING")
        Me.NavBarGroupPerioEpiprostheta.GroupStyle = DevExpress.XtraNavBar.NavBarGroupStyle.ControlContainer
        Me.NavBarGroupPerioEpiprostheta.ControlContainer = Me.NavBarGroupControlContainer2
        Me.NavBarGroupPerioEpiprostheta.Expanded = True
        Me.NavBarControl1.Controls.Add(Me.NavBarGroupControlContainer2)
        Me.NavBarGroupPerioExams.Caption = rm.GetString("PERIO_EXAMS")
        Me.NavBarGroupPerioExams.GroupStyle = DevExpress.XtraNavBar.NavBarGroupStyle.ControlContainer
        Me.NavBarGroupPerioExams.ControlContainer = Me.NavBarGroupControlContainer3
        Me.NavBarGroupPerioExams.Expanded = True
        Me.NavBarControl1.Controls.Add(Me.NavBarGroupControlContainer3)
        Me.NavBarGroupPerioMetriseisMeKokkino.Caption = rm.GetString("PERIO_RED_FLAGS")
        Me.NavBarGroupPerioMetriseisMeKokkino.GroupStyle = DevExpress.XtraNavBar.NavBarGroupStyle.ControlContainer
        Me.NavBarGroupPerioMetriseisMeKokkino.ControlContainer = Me.NavBarGroupControlContainer4
        Me.NavBarGroupPerioMetriseisMeKokkino.Expanded = True
        Me.NavBarControl1.Controls.Add(Me.NavBarGroupControlContainer4)
        Me.NavBarControl1.Groups.AddRange(New DevExpress.XtraNavBar.NavBarGroup() {Me.NavBarGroupPerioDataEntry, Me.NavBarGroupPerioEpiprostheta, Me.NavBarGroupPerioExams, Me.NavBarGroupPerioMetriseisMeKokkino})
        Me.NavBarControl1.Name = "NavBarControl1"

        ' The chart grid
        Dim siteProperties As New List(Of DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties)
        AddSiteProperties(Me.PD_ANW_PAR, "PD_ANW_PAR", "PD", Me.RepMetrisi0, Me.RepMetrisi1, Me.RepMetrisi2, siteProperties)
        AddSiteProperties(Me.RECESSION_ANW_PAR, "RECESSION_ANW_PAR", "REC", Me.RepMetrisi0, Me.RepMetrisi1, Me.RepMetrisi2, siteProperties)
        AddSiteProperties(Me.AUTOCAL_ANW_PAR, "AUTOCAL_ANW_PAR", "CAL", Me.RepMetrisi0, Me.RepMetrisi1, Me.RepMetrisi2, siteProperties)
        AddSiteProperties(Me.FURC_ANW_PAR, "FURC_ANW_PAR", "FURC", Me.RepMetrisi0_0Ews4, Me.RepMetrisi1_0Ews4, Me.RepMetrisi2_0Ews4, siteProperties)
        AddSiteProperties(Me.FURC_ANW_GLWS, "FURC_ANW_GLWS", "FURC", Me.RepMetrisi0_0Ews4, Me.RepMetrisi1_0Ews4, Me.RepMetrisi2_0Ews4, siteProperties)
        AddSiteProperties(Me.AUTOCAL_ANW_GLWS, "AUTOCAL_ANW_GLWS", "CAL", Me.RepMetrisi0, Me.RepMetrisi1, Me.RepMetrisi2, siteProperties)
        AddSiteProperties(Me.RECESSION_ANW_GLWS, "RECESSION_ANW_GLWS", "REC", Me.RepMetrisi0, Me.RepMetrisi1, Me.RepMetrisi2, siteProperties)
        AddSiteProperties(Me.PD_ANW_GLWS, "PD_ANW_GLWS", "PD", Me.RepMetrisi0, Me.RepMetrisi1, Me.RepMetrisi2, siteProperties)
        AddSiteProperties(Me.PD_KATW_GLWS, "PD_KATW_GLWS", "PD", Me.RepMetrisi0, Me.RepMetrisi1, Me.RepMetrisi2, siteProperties)
        AddSiteProperties(Me.RECESSION_KATW_GLWS, "RECESSION_KATW_GLWS", "REC", Me.RepMetrisi0, Me.RepMetrisi1, Me.RepMetrisi2, siteProperties)
        AddSiteProperties(Me.AUTOCAL_KATW_GLWS, "AUTOCAL_KATW_GLWS", "CAL", Me.RepMetrisi0, Me.RepMetrisi1, Me.RepMetrisi2, siteProperties)
        AddSiteProperties(Me.FURC_KATW_GLWS, "FURC_KATW_GLWS", "FURC", Me.RepMetrisi0_0Ews4, Me.RepMetrisi1_0Ews4, Me.RepMetrisi2_0Ews4, siteProperties)
        AddSiteProperties(Me.FURC_KATW_PAR, "FURC_KATW_PAR", "FURC", Me.RepMetrisi0_0Ews4, Me.RepMetrisi1_0Ews4, Me.RepMetrisi2_0Ews4, siteProperties)
        AddSiteProperties(Me.AUTOCAL_KATW_PAR, "AUTOCAL_KATW_PAR", "CAL", Me.RepMetrisi0, Me.RepMetrisi1, Me.RepMetrisi2, siteProperties)
        AddSiteProperties(Me.RECESSION_KATW_PAR, "RECESSION_KATW_PAR", "REC", Me.RepMetrisi0, Me.RepMetrisi1, Me.RepMetrisi2, siteProperties)
        AddSiteProperties(Me.PD_KATW_PAR, "PD_KATW_PAR", "PD", Me.RepMetrisi0, Me.RepMetrisi1, Me.RepMetrisi2, siteProperties)
        Me.MOBILITY_ANW_PAR.Name = "MOBILITY_ANW_PAR"
        Me.MOBILITY_ANW_PAR.Properties.FieldName = "MOBILITY_ANW_PAR"
        Me.MOBILITY_ANW_PAR.Properties.Caption = "MOB"
        Me.MOBILITY_ANW_PAR.Properties.RowEdit = Me.RepMetrisi0_0Ews4
        Me.DIAGNWSI_ANW_PAR.Name = "DIAGNWSI_ANW_PAR"
        Me.DIAGNWSI_ANW_PAR.Properties.FieldName = "DIAGNWSI_ANW_PAR"
        Me.DIAGNWSI_ANW_PAR.Properties.Caption = "DIAG"
        Me.DIAGNWSI_ANW_PAR.Properties.RowEdit = Me.RepImageComboDiagnwsi
        Me.PROGNWSI_ANW_PAR.Name = "PROGNWSI_ANW_PAR"
        Me.PROGNWSI_ANW_PAR.Properties.FieldName = "PROGNWSI_ANW_PAR"
        Me.PROGNWSI_ANW_PAR.Properties.Caption = "PROG"
        Me.PROGNWSI_ANW_PAR.Properties.RowEdit = Me.RepositoryItemImageComboBox1
        Me.TEETH_ANW.Name = "TEETH_ANW"
        Me.TEETH_ANW.Properties.FieldName = "TEETH_ANW"
        Me.TEETH_ANW.Properties.Caption = ""
        Me.TEETH_KATW.Name = "TEETH_KATW"
        Me.TEETH_KATW.Properties.FieldName = "TEETH_KATW"
        Me.TEETH_KATW.Properties.Caption = ""
        Me.PROGNWSI_KATW_PAR.Name = "PROGNWSI_KATW_PAR"
        Me.PROGNWSI_KATW_PAR.Properties.FieldName = "PROGNWSI_KATW_PAR"
        Me.PROGNWSI_KATW_PAR.Properties.Caption = "PROG"
        Me.PROGNWSI_KATW_PAR.Properties.RowEdit = Me.RepositoryItemImageComboBox1
        Me.DIAGNWSI_KATW_PAR.Name = "DIAGNWSI_KATW_PAR"
        Me.DIAGNWSI_KATW_PAR.Properties.FieldName = "DIAGNWSI_KATW_PAR"
        Me.DIAGNWSI_KATW_PAR.Properties.Caption = "DIAG"
        Me.DIAGNWSI_KATW_PAR.Properties.RowEdit = Me.RepImageComboDiagnwsi
        Me.MOBILITY_KATW_PAR.Name = "MOBILITY_KATW_PAR"
        Me.MOBILITY_KATW_PAR.Properties.FieldName = "MOBILITY_KATW_PAR"
        Me.MOBILITY_KATW_PAR.Properties.Caption = "MOB"
        Me.MOBILITY_KATW_PAR.Properties.RowEdit = Me.RepMetrisi0_0Ews4
        Me.MultiEditorRowProperties2 = siteProperties(0)
        Me.MultiEditorRowProperties3 = siteProperties(1)
        Me.MultiEditorRowProperties4 = siteProperties(2)
        Me.MultiEditorRowProperties5 = siteProperties(3)
        Me.MultiEditorRowProperties6 = siteProperties(4)
        Me.MultiEditorRowProperties7 = siteProperties(5)
        Me.MultiEditorRowProperties8 = siteProperties(6)
        Me.MultiEditorRowProperties9 = siteProperties(7)
        Me.MultiEditorRowProperties10 = siteProperties(8)
        Me.MultiEditorRowProperties11 = siteProperties(9)
        Me.MultiEditorRowProperties12 = siteProperties(10)
        Me.MultiEditorRowProperties13 = siteProperties(11)
        Me.MultiEditorRowProperties14 = siteProperties(12)
        Me.MultiEditorRowProperties15 = siteProperties(13)
        Me.MultiEditorRowProperties16 = siteProperties(14)
        Me.MultiEditorRowProperties17 = siteProperties(15)
        Me.MultiEditorRowProperties18 = siteProperties(16)
        Me.MultiEditorRowProperties19 = siteProperties(17)
        Me.MultiEditorRowProperties20 = siteProperties(18)
        Me.MultiEditorRowProperties21 = siteProperties(19)
        Me.MultiEditorRowProperties22 = siteProperties(20)
        Me.MultiEditorRowProperties23 = siteProperties(21)
        Me.MultiEditorRowProperties24 = siteProperties(22)
        Me.MultiEditorRowProperties25 = siteProperties(23)
        Me.MultiEditorRowProperties26 = siteProperties(24)
        Me.MultiEditorRowProperties27 = siteProperties(25)
        Me.MultiEditorRowProperties28 = siteProperties(26)
        Me.MultiEditorRowProperties29 = siteProperties(27)
        Me.MultiEditorRowProperties30 = siteProperties(28)
        Me.MultiEditorRowProperties31 = siteProperties(29)
        Me.MultiEditorRowProperties32 = siteProperties(30)
        Me.MultiEditorRowProperties33 = siteProperties(31)
        Me.MultiEditorRowProperties34 = siteProperties(32)
        Me.MultiEditorRowProperties35 = siteProperties(33)
        Me.MultiEditorRowProperties36 = siteProperties(34)
        Me.MultiEditorRowProperties37 = siteProperties(35)
        Me.MultiEditorRowProperties38 = siteProperties(36)
        Me.MultiEditorRowProperties39 = siteProperties(37)
        Me.MultiEditorRowProperties40 = siteProperties(38)
        Me.MultiEditorRowProperties41 = siteProperties(39)
        Me.MultiEditorRowProperties42 = siteProperties(40)
        Me.MultiEditorRowProperties43 = siteProperties(41)
        Me.MultiEditorRowProperties44 = siteProperties(42)
        Me.MultiEditorRowProperties45 = siteProperties(43)
        Me.VPerioGrid.Rows.AddRange(New DevExpress.XtraVerticalGrid.Rows.BaseRow() {Me.PROGNWSI_ANW_PAR, Me.DIAGNWSI_ANW_PAR, Me.MOBILITY_ANW_PAR, Me.FURC_ANW_PAR, Me.AUTOCAL_ANW_PAR, Me.RECESSION_ANW_PAR, Me.PD_ANW_PAR, Me.TEETH_ANW, Me.PD_ANW_GLWS, Me.RECESSION_ANW_GLWS, Me.AUTOCAL_ANW_GLWS, Me.FURC_ANW_GLWS, Me.FURC_KATW_GLWS, Me.AUTOCAL_KATW_GLWS, Me.RECESSION_KATW_GLWS, Me.PD_KATW_GLWS, Me.TEETH_KATW, Me.PD_KATW_PAR, Me.RECESSION_KATW_PAR, Me.AUTOCAL_KATW_PAR, Me.FURC_KATW_PAR, Me.MOBILITY_KATW_PAR, Me.DIAGNWSI_KATW_PAR, Me.PROGNWSI_KATW_PAR})
        Me.VPerioGrid.Name = "VPerioGrid"
        Me.VPerioGrid.DataMember = "PerioGrid"

        ' Nav bar left, splitter, grid right; the tooth description above the grid
        Me.LayoutControl1.Controls.Add(Me.NavBarControl1)
        Me.LayoutControl1.Controls.Add(Me.VPerioGrid)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControlNavBar.Control = Me.NavBarControl1
        Me.LayoutControlNavBar.TextVisible = False
        Me.LayoutControlItem1.Control = Me.VPerioGrid
        Me.LayoutControlItem1.TextVisible = False
        Me.LayoutToothDescription.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        Me.LayoutControlGroup1.TextVisible = False
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(900, 600)
        Me.LayoutControlNavBar.Size = New System.Drawing.Size(180, 600)
        Me.SplitterItem1.Location = New System.Drawing.Point(180, 0)
        Me.SplitterItem1.Size = New System.Drawing.Size(6, 600)
        Me.LayoutToothDescription.Location = New System.Drawing.Point(186, 0)
        Me.LayoutToothDescription.Size = New System.Drawing.Size(714, 24)
        Me.LayoutControlItem1.Location = New System.Drawing.Point(186, 24)
        Me.LayoutControlItem1.Size = New System.Drawing.Size(714, 576)
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlNavBar, Me.SplitterItem1, Me.LayoutToothDescription, Me.LayoutControlItem1})
        Me.Controls.Add(Me.LayoutControl1)
        Me.Name = "ctlPerio"
        Me.Size = New System.Drawing.Size(900, 600)
        Me.ResumeLayout(False)
    End Sub

    Private Shared Sub PlaceInColumn(ByVal container As Control, ByVal ParamArray controls() As Control)
        Dim y As Integer = 4
        For Each ctl As Control In controls
            ctl.Location = New System.Drawing.Point(4, y)
            ctl.Width = 150
            container.Controls.Add(ctl)
            y += ctl.Height + 4
        Next
        container.Height = y
    End Sub

    ''' <summary>
    ''' The three sites of a row: columns name|0 to name|2 of PerioGrid.
    ''' </summary>
    Private Shared Sub AddSiteProperties(ByVal row As DevExpress.XtraVerticalGrid.Rows.MultiEditorRow, ByVal name As String, ByVal caption As String, ByVal rep0 As DevExpress.XtraEditors.Repository.RepositoryItem, ByVal rep1 As DevExpress.XtraEditors.Repository.RepositoryItem, ByVal rep2 As DevExpress.XtraEditors.Repository.RepositoryItem, ByVal created As List(Of DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties))
        row.Name = name
        Dim reps() As DevExpress.XtraEditors.Repository.RepositoryItem = {rep0, rep1, rep2}
        For i As Integer = 0 To 2
            Dim p As New DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties
            p.FieldName = name & "|" & i
            p.Caption = If(i = 0, caption, "")
            p.RowEdit = reps(i)
            row.PropertiesCollection.Add(p)
            created.Add(p)
        Next
    End Sub

End Class

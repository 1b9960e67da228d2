Partial Class frmPromitheftis
    Inherits System.Windows.Forms.Form

    'REMARK: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPromitheftis))
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand6 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("PromitheftiYlika", -1)
        Dim UltraGridColumn37 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ID")
        Dim UltraGridColumn38 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Description")
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn33 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Price")
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand7 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("PromitheftiParageliesParalaves", -1)
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ID")
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IDYlikou")
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ImerominiaParagelias")
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ImerominiaParalavis")
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Posotita")
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Price")
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Synolo", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn34 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Simioseis")
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn35 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UBDescriptionYlikou", 0)
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("PromitheftiParageliesParalaves", -1)
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ID", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IDYlikou")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ImerominiaParagelias")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Posotita")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Price")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Simioseis")
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Synolo")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UBDescriptionYlikou", 0)
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand3 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("PromitheftiPlirwmes", -1)
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ID")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ImerominiaKataxwrisis")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Poso")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Notes")
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("PromitheftiXrewseis", -1)
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ID")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ImerominiaKataxwrisis")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Poso")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Notes", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Descending, False)
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ParalaviID")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UBDescriptionYlikou", 0)
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.txtAFM = New System.Windows.Forms.TextBox
        Me.txtPromitheftis = New System.Windows.Forms.TextBox
        Me.txtNomosPerioxi = New System.Windows.Forms.TextBox
        Me.txtTK = New System.Windows.Forms.TextBox
        Me.txtDieftinsi = New System.Windows.Forms.TextBox
        Me.txtPoli = New System.Windows.Forms.TextBox
        Me.txtBankAccountNumber = New System.Windows.Forms.TextBox
        Me.txtBankName = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtSimioseis = New System.Windows.Forms.TextBox
        Me.txtParageliesTotal = New System.Windows.Forms.TextBox
        Me.txtIstoselida = New System.Windows.Forms.TextBox
        Me.txtEMail = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.txtTil4 = New System.Windows.Forms.TextBox
        Me.txtTil3 = New System.Windows.Forms.TextBox
        Me.txtTil2 = New System.Windows.Forms.TextBox
        Me.txtTil1 = New System.Windows.Forms.TextBox
        Me.lblPerTil3 = New TelephonesCtl.TelephonesCtl
        Me.lblPerTil1 = New TelephonesCtl.TelephonesCtl
        Me.lblPerTil4 = New TelephonesCtl.TelephonesCtl
        Me.lblPerTil2 = New TelephonesCtl.TelephonesCtl
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.DGYlika = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.YlikaDataSet1 = New MeldeRio.YlikaDataSet
        Me.btnDeleteYliko = New System.Windows.Forms.Button
        Me.btnNeoYliko = New System.Windows.Forms.Button
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnParalavesEpistrofi = New System.Windows.Forms.Button
        Me.DGParalaves = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.ParalavesDataSet11 = New MeldeRio.ParalavesDataSet1
        Me.btnParalavesAdd = New System.Windows.Forms.Button
        Me.btnParalavesDelete = New System.Windows.Forms.Button
        Me.txtParalavesTotal = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.DGParagelies = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.ParageliesDataSet11 = New MeldeRio.ParageliesDataSet1
        Me.btnParalavi = New System.Windows.Forms.Button
        Me.btnParageliesAdd = New System.Windows.Forms.Button
        Me.btnParageliesDelete = New System.Windows.Forms.Button
        Me.Label21 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtChargesPaymentsSum = New System.Windows.Forms.TextBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.DGPayments = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.PromitheftiPlirwmesDataSet1 = New MeldeRio.PromitheftiPlirwmesDataSet
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtPaymentsSum = New System.Windows.Forms.TextBox
        Me.btnDeletePayment = New System.Windows.Forms.Button
        Me.btnNewPayment = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.DGCharges = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.PromitheftiXrewseisDataSet1 = New MeldeRio.PromitheftiXrewseisDataSet
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtChargesSum = New System.Windows.Forms.TextBox
        Me.btnDeleteCharge = New System.Windows.Forms.Button
        Me.btnNewCharge = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.DGYlika, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.YlikaDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGParalaves, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ParalavesDataSet11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGParagelies, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ParageliesDataSet11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.DGPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PromitheftiPlirwmesDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DGCharges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PromitheftiXrewseisDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtAFM
        '
        resources.ApplyResources(Me.txtAFM, "txtAFM")
        Me.txtAFM.Name = "txtAFM"
        '
        'txtPromitheftis
        '
        resources.ApplyResources(Me.txtPromitheftis, "txtPromitheftis")
        Me.txtPromitheftis.Name = "txtPromitheftis"
        '
        'txtNomosPerioxi
        '
        resources.ApplyResources(Me.txtNomosPerioxi, "txtNomosPerioxi")
        Me.txtNomosPerioxi.Name = "txtNomosPerioxi"
        '
        'txtTK
        '
        resources.ApplyResources(Me.txtTK, "txtTK")
        Me.txtTK.Name = "txtTK"
        '
        'txtDieftinsi
        '
        resources.ApplyResources(Me.txtDieftinsi, "txtDieftinsi")
        Me.txtDieftinsi.Name = "txtDieftinsi"
        '
        'txtPoli
        '
        resources.ApplyResources(Me.txtPoli, "txtPoli")
        Me.txtPoli.Name = "txtPoli"
        '
        'txtBankAccountNumber
        '
        resources.ApplyResources(Me.txtBankAccountNumber, "txtBankAccountNumber")
        Me.txtBankAccountNumber.Name = "txtBankAccountNumber"
        '
        'txtBankName
        '
        resources.ApplyResources(Me.txtBankName, "txtBankName")
        Me.txtBankName.Name = "txtBankName"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'txtSimioseis
        '
        Me.txtSimioseis.AcceptsReturn = True
        resources.ApplyResources(Me.txtSimioseis, "txtSimioseis")
        Me.txtSimioseis.Name = "txtSimioseis"
        '
        'txtParageliesTotal
        '
        resources.ApplyResources(Me.txtParageliesTotal, "txtParageliesTotal")
        Me.txtParageliesTotal.Name = "txtParageliesTotal"
        Me.txtParageliesTotal.ReadOnly = True
        '
        'txtIstoselida
        '
        resources.ApplyResources(Me.txtIstoselida, "txtIstoselida")
        Me.txtIstoselida.Name = "txtIstoselida"
        '
        'txtEMail
        '
        resources.ApplyResources(Me.txtEMail, "txtEMail")
        Me.txtEMail.Name = "txtEMail"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'TabControl1
        '
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.TabStop = False
        '
        'TabPage1
        '
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TabPage1.Controls.Add(Me.txtTil4)
        Me.TabPage1.Controls.Add(Me.txtTil3)
        Me.TabPage1.Controls.Add(Me.txtTil2)
        Me.TabPage1.Controls.Add(Me.txtTil1)
        Me.TabPage1.Controls.Add(Me.lblPerTil3)
        Me.TabPage1.Controls.Add(Me.lblPerTil1)
        Me.TabPage1.Controls.Add(Me.lblPerTil4)
        Me.TabPage1.Controls.Add(Me.lblPerTil2)
        Me.TabPage1.Controls.Add(Me.txtIstoselida)
        Me.TabPage1.Controls.Add(Me.txtEMail)
        Me.TabPage1.Controls.Add(Me.txtSimioseis)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.txtBankName)
        Me.TabPage1.Controls.Add(Me.txtBankAccountNumber)
        Me.TabPage1.Controls.Add(Me.txtTK)
        Me.TabPage1.Controls.Add(Me.txtNomosPerioxi)
        Me.TabPage1.Controls.Add(Me.txtPoli)
        Me.TabPage1.Controls.Add(Me.txtDieftinsi)
        Me.TabPage1.Controls.Add(Me.txtAFM)
        Me.TabPage1.Controls.Add(Me.txtPromitheftis)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Name = "TabPage1"
        '
        'txtTil4
        '
        resources.ApplyResources(Me.txtTil4, "txtTil4")
        Me.txtTil4.Name = "txtTil4"
        '
        'txtTil3
        '
        resources.ApplyResources(Me.txtTil3, "txtTil3")
        Me.txtTil3.Name = "txtTil3"
        '
        'txtTil2
        '
        resources.ApplyResources(Me.txtTil2, "txtTil2")
        Me.txtTil2.Name = "txtTil2"
        '
        'txtTil1
        '
        resources.ApplyResources(Me.txtTil1, "txtTil1")
        Me.txtTil1.Name = "txtTil1"
        '
        'lblPerTil3
        '
        resources.ApplyResources(Me.lblPerTil3, "lblPerTil3")
        Me.lblPerTil3.Name = "lblPerTil3"
        '
        'lblPerTil1
        '
        resources.ApplyResources(Me.lblPerTil1, "lblPerTil1")
        Me.lblPerTil1.Name = "lblPerTil1"
        '
        'lblPerTil4
        '
        resources.ApplyResources(Me.lblPerTil4, "lblPerTil4")
        Me.lblPerTil4.Name = "lblPerTil4"
        '
        'lblPerTil2
        '
        resources.ApplyResources(Me.lblPerTil2, "lblPerTil2")
        Me.lblPerTil2.Name = "lblPerTil2"
        '
        'TabPage5
        '
        resources.ApplyResources(Me.TabPage5, "TabPage5")
        Me.TabPage5.BackColor = System.Drawing.Color.White
        Me.TabPage5.Controls.Add(Me.GroupBox5)
        Me.TabPage5.Name = "TabPage5"
        '
        'GroupBox5
        '
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.Controls.Add(Me.DGYlika)
        Me.GroupBox5.Controls.Add(Me.btnDeleteYliko)
        Me.GroupBox5.Controls.Add(Me.btnNeoYliko)
        Me.GroupBox5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'DGYlika
        '
        resources.ApplyResources(Me.DGYlika, "DGYlika")
        Me.DGYlika.DataSource = Me.YlikaDataSet1.PromitheftiYlika
        Me.DGYlika.DisplayLayout.AddNewBox.Prompt = resources.GetString("DGYlika.DisplayLayout.AddNewBox.Prompt")
        Appearance12.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.DGYlika.DisplayLayout.Appearance = Appearance12
        resources.ApplyResources(UltraGridBand6, "UltraGridBand6")
        UltraGridColumn37.Hidden = True
        UltraGridColumn37.Width = 42
        Appearance20.TextHAlign = Infragistics.Win.HAlign.Left
        UltraGridColumn38.Header.Appearance = Appearance20
        UltraGridColumn38.Header.Caption = resources.GetString("resource.Caption")
        UltraGridColumn38.Width = 347
        resources.ApplyResources(UltraGridColumn33, "UltraGridColumn33")
        Appearance21.TextHAlign = Infragistics.Win.HAlign.Left
        UltraGridColumn33.Header.Appearance = Appearance21
        UltraGridColumn33.Header.Caption = resources.GetString("resource.Caption1")
        UltraGridColumn33.Width = 75
        UltraGridBand6.Columns.Add(UltraGridColumn37)
        UltraGridBand6.Columns.Add(UltraGridColumn38)
        UltraGridBand6.Columns.Add(UltraGridColumn33)
        Appearance1.ForeColor = System.Drawing.Color.Black
        UltraGridBand6.Override.ActiveRowAppearance = Appearance1
        Appearance2.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        UltraGridBand6.Override.HeaderAppearance = Appearance2
        Me.DGYlika.DisplayLayout.BandsSerializer.Add(UltraGridBand6)
        Me.DGYlika.DisplayLayout.GroupByBox.Prompt = resources.GetString("DGYlika.DisplayLayout.GroupByBox.Prompt")
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGYlika.DisplayLayout.Override.ActiveRowAppearance = Appearance3
        Me.DGYlika.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.DGYlika.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        Me.DGYlika.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
        Appearance4.ForeColor = System.Drawing.Color.Black
        Me.DGYlika.DisplayLayout.Override.CellAppearance = Appearance4
        Me.DGYlika.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.DGYlika.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        Me.DGYlika.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.DGYlika.DisplayLayout.Override.NullText = resources.GetString("resource.NullText")
        Appearance5.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.DGYlika.DisplayLayout.Override.RowAppearance = Appearance5
        Appearance6.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.DGYlika.DisplayLayout.Override.RowSelectorAppearance = Appearance6
        Me.DGYlika.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
        Me.DGYlika.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.DGYlika.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.DGYlika.FlatMode = True
        Me.DGYlika.Name = "DGYlika"
        Me.DGYlika.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
        '
        'YlikaDataSet1
        '
        Me.YlikaDataSet1.DataSetName = "YlikaDataSet"
        Me.YlikaDataSet1.Locale = New System.Globalization.CultureInfo("el-GR")
        Me.YlikaDataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'btnDeleteYliko
        '
        resources.ApplyResources(Me.btnDeleteYliko, "btnDeleteYliko")
        Me.btnDeleteYliko.Name = "btnDeleteYliko"
        '
        'btnNeoYliko
        '
        resources.ApplyResources(Me.btnNeoYliko, "btnNeoYliko")
        Me.btnNeoYliko.Name = "btnNeoYliko"
        '
        'TabPage2
        '
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Name = "TabPage2"
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.btnParalavesEpistrofi)
        Me.GroupBox1.Controls.Add(Me.DGParalaves)
        Me.GroupBox1.Controls.Add(Me.btnParalavesAdd)
        Me.GroupBox1.Controls.Add(Me.btnParalavesDelete)
        Me.GroupBox1.Controls.Add(Me.txtParalavesTotal)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'btnParalavesEpistrofi
        '
        resources.ApplyResources(Me.btnParalavesEpistrofi, "btnParalavesEpistrofi")
        Me.btnParalavesEpistrofi.Name = "btnParalavesEpistrofi"
        '
        'DGParalaves
        '
        resources.ApplyResources(Me.DGParalaves, "DGParalaves")
        Me.DGParalaves.Cursor = System.Windows.Forms.Cursors.Default
        Me.DGParalaves.DataSource = Me.ParalavesDataSet11.PromitheftiParageliesParalaves
        Appearance7.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance7.TextHAlign = Infragistics.Win.HAlign.Left
        Me.DGParalaves.DisplayLayout.Appearance = Appearance7
        resources.ApplyResources(UltraGridBand7, "UltraGridBand7")
        UltraGridColumn23.Hidden = True
        UltraGridColumn23.Width = 39
        UltraGridColumn24.Header.VisiblePosition = 8
        UltraGridColumn24.Hidden = True
        UltraGridColumn28.Header.Caption = resources.GetString("resource.Caption2")
        UltraGridColumn28.Header.VisiblePosition = 1
        UltraGridColumn28.Width = 80
        UltraGridColumn29.Header.Caption = resources.GetString("resource.Caption3")
        UltraGridColumn29.Header.VisiblePosition = 2
        UltraGridColumn29.Width = 79
        UltraGridColumn30.Header.Caption = resources.GetString("resource.Caption4")
        UltraGridColumn30.Header.VisiblePosition = 3
        UltraGridColumn30.Width = 62
        resources.ApplyResources(UltraGridColumn31, "UltraGridColumn39")
        UltraGridColumn31.Header.Caption = resources.GetString("resource.Caption5")
        UltraGridColumn31.Header.VisiblePosition = 4
        UltraGridColumn31.Width = 57
        resources.ApplyResources(UltraGridColumn32, "UltraGridColumn40")
        UltraGridColumn32.Header.Caption = resources.GetString("resource.Caption6")
        UltraGridColumn32.Header.VisiblePosition = 5
        UltraGridColumn32.Width = 59
        Appearance22.FontData.Bold = CType(resources.GetObject("resource.Bold"), Infragistics.Win.DefaultableBoolean)
        Appearance22.FontData.Italic = CType(resources.GetObject("resource.Italic"), Infragistics.Win.DefaultableBoolean)
        Appearance22.FontData.Name = resources.GetString("resource.Name")
        Appearance22.FontData.SizeInPoints = CType(resources.GetObject("resource.SizeInPoints"), Single)
        Appearance22.FontData.Strikeout = CType(resources.GetObject("resource.Strikeout"), Infragistics.Win.DefaultableBoolean)
        Appearance22.FontData.Underline = CType(resources.GetObject("resource.Underline"), Infragistics.Win.DefaultableBoolean)
        UltraGridColumn34.CellAppearance = Appearance22
        UltraGridColumn34.Header.Caption = resources.GetString("resource.Caption7")
        UltraGridColumn35.Header.Caption = resources.GetString("resource.Caption8")
        UltraGridColumn35.Header.VisiblePosition = 6
        UltraGridBand7.Columns.Add(UltraGridColumn23)
        UltraGridBand7.Columns.Add(UltraGridColumn24)
        UltraGridBand7.Columns.Add(UltraGridColumn28)
        UltraGridBand7.Columns.Add(UltraGridColumn29)
        UltraGridBand7.Columns.Add(UltraGridColumn30)
        UltraGridBand7.Columns.Add(UltraGridColumn31)
        UltraGridBand7.Columns.Add(UltraGridColumn32)
        UltraGridBand7.Columns.Add(UltraGridColumn34)
        UltraGridBand7.Columns.Add(UltraGridColumn35)
        Me.DGParalaves.DisplayLayout.BandsSerializer.Add(UltraGridBand7)
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance8.ForeColor = System.Drawing.Color.Black
        Me.DGParalaves.DisplayLayout.Override.ActiveRowAppearance = Appearance8
        Me.DGParalaves.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.DGParalaves.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        Me.DGParalaves.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
        Appearance9.ForeColor = System.Drawing.Color.Black
        Me.DGParalaves.DisplayLayout.Override.CellAppearance = Appearance9
        Me.DGParalaves.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.DGParalaves.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        Appearance10.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.DGParalaves.DisplayLayout.Override.HeaderAppearance = Appearance10
        Me.DGParalaves.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Appearance11.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.DGParalaves.DisplayLayout.Override.RowAppearance = Appearance11
        Appearance29.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.DGParalaves.DisplayLayout.Override.RowSelectorAppearance = Appearance29
        Me.DGParalaves.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
        Me.DGParalaves.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.DGParalaves.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.DGParalaves.FlatMode = True
        Me.DGParalaves.Name = "DGParalaves"
        Me.DGParalaves.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
        '
        'ParalavesDataSet11
        '
        Me.ParalavesDataSet11.DataSetName = "ParalavesDataSet1"
        Me.ParalavesDataSet11.Locale = New System.Globalization.CultureInfo("el-GR")
        Me.ParalavesDataSet11.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'btnParalavesAdd
        '
        resources.ApplyResources(Me.btnParalavesAdd, "btnParalavesAdd")
        Me.btnParalavesAdd.Name = "btnParalavesAdd"
        '
        'btnParalavesDelete
        '
        resources.ApplyResources(Me.btnParalavesDelete, "btnParalavesDelete")
        Me.btnParalavesDelete.Name = "btnParalavesDelete"
        '
        'txtParalavesTotal
        '
        resources.ApplyResources(Me.txtParalavesTotal, "txtParalavesTotal")
        Me.txtParalavesTotal.Name = "txtParalavesTotal"
        Me.txtParalavesTotal.ReadOnly = True
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'GroupBox2
        '
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Controls.Add(Me.DGParagelies)
        Me.GroupBox2.Controls.Add(Me.btnParalavi)
        Me.GroupBox2.Controls.Add(Me.btnParageliesAdd)
        Me.GroupBox2.Controls.Add(Me.btnParageliesDelete)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.txtParageliesTotal)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'DGParagelies
        '
        resources.ApplyResources(Me.DGParagelies, "DGParagelies")
        Me.DGParagelies.Cursor = System.Windows.Forms.Cursors.Default
        Me.DGParagelies.DataSource = Me.ParageliesDataSet11.PromitheftiParageliesParalaves
        Appearance13.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance13.TextHAlign = Infragistics.Win.HAlign.Left
        Me.DGParagelies.DisplayLayout.Appearance = Appearance13
        UltraGridColumn6.Hidden = True
        UltraGridColumn6.Width = 42
        UltraGridColumn7.Header.VisiblePosition = 5
        UltraGridColumn7.Hidden = True
        UltraGridColumn7.Width = 51
        resources.ApplyResources(UltraGridColumn13, "UltraGridColumn45")
        UltraGridColumn13.Header.Caption = resources.GetString("resource.Caption9")
        UltraGridColumn13.Header.VisiblePosition = 1
        UltraGridColumn13.Width = 80
        UltraGridColumn14.Header.Caption = resources.GetString("resource.Caption10")
        UltraGridColumn14.Header.VisiblePosition = 2
        UltraGridColumn14.Width = 63
        resources.ApplyResources(UltraGridColumn15, "UltraGridColumn47")
        UltraGridColumn15.Header.Caption = resources.GetString("resource.Caption11")
        UltraGridColumn15.Header.VisiblePosition = 3
        UltraGridColumn15.Width = 57
        Appearance31.FontData.Bold = CType(resources.GetObject("resource.Bold1"), Infragistics.Win.DefaultableBoolean)
        Appearance31.FontData.Italic = CType(resources.GetObject("resource.Italic1"), Infragistics.Win.DefaultableBoolean)
        Appearance31.FontData.Name = resources.GetString("resource.Name1")
        Appearance31.FontData.SizeInPoints = CType(resources.GetObject("resource.SizeInPoints1"), Single)
        Appearance31.FontData.Strikeout = CType(resources.GetObject("resource.Strikeout1"), Infragistics.Win.DefaultableBoolean)
        Appearance31.FontData.Underline = CType(resources.GetObject("resource.Underline1"), Infragistics.Win.DefaultableBoolean)
        UltraGridColumn16.CellAppearance = Appearance31
        UltraGridColumn16.Header.Caption = resources.GetString("resource.Caption12")
        UltraGridColumn16.Header.VisiblePosition = 7
        UltraGridColumn16.Width = 68
        resources.ApplyResources(UltraGridColumn17, "UltraGridColumn49")
        UltraGridColumn17.Header.Caption = resources.GetString("resource.Caption13")
        UltraGridColumn17.Header.VisiblePosition = 4
        UltraGridColumn18.Header.Caption = resources.GetString("resource.Caption14")
        UltraGridColumn18.Header.VisiblePosition = 6
        UltraGridColumn18.Width = 87
        UltraGridBand2.Columns.Add(UltraGridColumn6)
        UltraGridBand2.Columns.Add(UltraGridColumn7)
        UltraGridBand2.Columns.Add(UltraGridColumn13)
        UltraGridBand2.Columns.Add(UltraGridColumn14)
        UltraGridBand2.Columns.Add(UltraGridColumn15)
        UltraGridBand2.Columns.Add(UltraGridColumn16)
        UltraGridBand2.Columns.Add(UltraGridColumn17)
        UltraGridBand2.Columns.Add(UltraGridColumn18)
        Me.DGParagelies.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Appearance32.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance32.ForeColor = System.Drawing.Color.Black
        Me.DGParagelies.DisplayLayout.Override.ActiveRowAppearance = Appearance32
        Me.DGParagelies.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.DGParagelies.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        Me.DGParagelies.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
        Appearance33.ForeColor = System.Drawing.Color.Black
        Me.DGParagelies.DisplayLayout.Override.CellAppearance = Appearance33
        Me.DGParagelies.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.DGParagelies.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        Appearance34.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.DGParagelies.DisplayLayout.Override.HeaderAppearance = Appearance34
        Me.DGParagelies.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Appearance35.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.DGParagelies.DisplayLayout.Override.RowAppearance = Appearance35
        Appearance36.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.DGParagelies.DisplayLayout.Override.RowSelectorAppearance = Appearance36
        Me.DGParagelies.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
        Me.DGParagelies.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.DGParagelies.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.DGParagelies.FlatMode = True
        Me.DGParagelies.Name = "DGParagelies"
        Me.DGParagelies.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
        '
        'ParageliesDataSet11
        '
        Me.ParageliesDataSet11.DataSetName = "ParageliesDataSet1"
        Me.ParageliesDataSet11.Locale = New System.Globalization.CultureInfo("el-GR")
        Me.ParageliesDataSet11.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'btnParalavi
        '
        resources.ApplyResources(Me.btnParalavi, "btnParalavi")
        Me.btnParalavi.Name = "btnParalavi"
        '
        'btnParageliesAdd
        '
        resources.ApplyResources(Me.btnParageliesAdd, "btnParageliesAdd")
        Me.btnParageliesAdd.Name = "btnParageliesAdd"
        '
        'btnParageliesDelete
        '
        resources.ApplyResources(Me.btnParageliesDelete, "btnParageliesDelete")
        Me.btnParageliesDelete.Name = "btnParageliesDelete"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'TabPage4
        '
        resources.ApplyResources(Me.TabPage4, "TabPage4")
        Me.TabPage4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TabPage4.Controls.Add(Me.Label27)
        Me.TabPage4.Controls.Add(Me.txtChargesPaymentsSum)
        Me.TabPage4.Controls.Add(Me.GroupBox4)
        Me.TabPage4.Controls.Add(Me.GroupBox3)
        Me.TabPage4.Name = "TabPage4"
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.Name = "Label27"
        '
        'txtChargesPaymentsSum
        '
        resources.ApplyResources(Me.txtChargesPaymentsSum, "txtChargesPaymentsSum")
        Me.txtChargesPaymentsSum.Name = "txtChargesPaymentsSum"
        Me.txtChargesPaymentsSum.ReadOnly = True
        '
        'GroupBox4
        '
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Controls.Add(Me.DGPayments)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.txtPaymentsSum)
        Me.GroupBox4.Controls.Add(Me.btnDeletePayment)
        Me.GroupBox4.Controls.Add(Me.btnNewPayment)
        Me.GroupBox4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'DGPayments
        '
        resources.ApplyResources(Me.DGPayments, "DGPayments")
        Me.DGPayments.Cursor = System.Windows.Forms.Cursors.Default
        Me.DGPayments.DataSource = Me.PromitheftiPlirwmesDataSet1.PromitheftiPlirwmes
        Appearance14.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance14.TextHAlign = Infragistics.Win.HAlign.Left
        Me.DGPayments.DisplayLayout.Appearance = Appearance14
        UltraGridColumn2.Hidden = True
        UltraGridColumn3.Header.Caption = resources.GetString("resource.Caption15")
        UltraGridColumn3.Width = 80
        resources.ApplyResources(UltraGridColumn4, "UltraGridColumn53")
        UltraGridColumn4.Header.Caption = resources.GetString("resource.Caption16")
        UltraGridColumn4.Width = 84
        Appearance25.FontData.Bold = CType(resources.GetObject("resource.Bold2"), Infragistics.Win.DefaultableBoolean)
        Appearance25.FontData.Italic = CType(resources.GetObject("resource.Italic2"), Infragistics.Win.DefaultableBoolean)
        Appearance25.FontData.Name = resources.GetString("resource.Name2")
        Appearance25.FontData.SizeInPoints = CType(resources.GetObject("resource.SizeInPoints2"), Single)
        Appearance25.FontData.Strikeout = CType(resources.GetObject("resource.Strikeout2"), Infragistics.Win.DefaultableBoolean)
        Appearance25.FontData.Underline = CType(resources.GetObject("resource.Underline2"), Infragistics.Win.DefaultableBoolean)
        UltraGridColumn5.CellAppearance = Appearance25
        UltraGridColumn5.Header.Caption = resources.GetString("resource.Caption17")
        UltraGridColumn5.Width = 269
        UltraGridBand3.Columns.Add(UltraGridColumn2)
        UltraGridBand3.Columns.Add(UltraGridColumn3)
        UltraGridBand3.Columns.Add(UltraGridColumn4)
        UltraGridBand3.Columns.Add(UltraGridColumn5)
        Me.DGPayments.DisplayLayout.BandsSerializer.Add(UltraGridBand3)
        Appearance26.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance26.ForeColor = System.Drawing.Color.Black
        Me.DGPayments.DisplayLayout.Override.ActiveRowAppearance = Appearance26
        Me.DGPayments.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.DGPayments.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        Me.DGPayments.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
        Appearance27.ForeColor = System.Drawing.Color.Black
        Me.DGPayments.DisplayLayout.Override.CellAppearance = Appearance27
        Me.DGPayments.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.DGPayments.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        Appearance28.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.DGPayments.DisplayLayout.Override.HeaderAppearance = Appearance28
        Me.DGPayments.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Appearance42.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.DGPayments.DisplayLayout.Override.RowAppearance = Appearance42
        Appearance43.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.DGPayments.DisplayLayout.Override.RowSelectorAppearance = Appearance43
        Me.DGPayments.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
        Me.DGPayments.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.DGPayments.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.DGPayments.FlatMode = True
        Me.DGPayments.Name = "DGPayments"
        Me.DGPayments.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
        '
        'PromitheftiPlirwmesDataSet1
        '
        Me.PromitheftiPlirwmesDataSet1.DataSetName = "PromitheftiPlirwmesDataSet"
        Me.PromitheftiPlirwmesDataSet1.Locale = New System.Globalization.CultureInfo("el-GR")
        Me.PromitheftiPlirwmesDataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'txtPaymentsSum
        '
        resources.ApplyResources(Me.txtPaymentsSum, "txtPaymentsSum")
        Me.txtPaymentsSum.Name = "txtPaymentsSum"
        Me.txtPaymentsSum.ReadOnly = True
        '
        'btnDeletePayment
        '
        resources.ApplyResources(Me.btnDeletePayment, "btnDeletePayment")
        Me.btnDeletePayment.Name = "btnDeletePayment"
        '
        'btnNewPayment
        '
        resources.ApplyResources(Me.btnNewPayment, "btnNewPayment")
        Me.btnNewPayment.Name = "btnNewPayment"
        '
        'GroupBox3
        '
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Controls.Add(Me.DGCharges)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.txtChargesSum)
        Me.GroupBox3.Controls.Add(Me.btnDeleteCharge)
        Me.GroupBox3.Controls.Add(Me.btnNewCharge)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'DGCharges
        '
        resources.ApplyResources(Me.DGCharges, "DGCharges")
        Me.DGCharges.Cursor = System.Windows.Forms.Cursors.Default
        Me.DGCharges.DataSource = Me.PromitheftiXrewseisDataSet1.PromitheftiXrewseis
        Appearance15.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance15.TextHAlign = Infragistics.Win.HAlign.Left
        Me.DGCharges.DisplayLayout.Appearance = Appearance15
        UltraGridColumn8.Hidden = True
        resources.ApplyResources(UltraGridColumn9, "UltraGridColumn56")
        UltraGridColumn9.Header.Caption = resources.GetString("resource.Caption18")
        UltraGridColumn9.Width = 80
        resources.ApplyResources(UltraGridColumn10, "UltraGridColumn57")
        UltraGridColumn10.Header.Caption = resources.GetString("resource.Caption19")
        UltraGridColumn10.Width = 84
        Appearance38.FontData.Bold = CType(resources.GetObject("resource.Bold3"), Infragistics.Win.DefaultableBoolean)
        Appearance38.FontData.Italic = CType(resources.GetObject("resource.Italic3"), Infragistics.Win.DefaultableBoolean)
        Appearance38.FontData.Name = resources.GetString("resource.Name3")
        Appearance38.FontData.SizeInPoints = CType(resources.GetObject("resource.SizeInPoints3"), Single)
        Appearance38.FontData.Strikeout = CType(resources.GetObject("resource.Strikeout3"), Infragistics.Win.DefaultableBoolean)
        Appearance38.FontData.Underline = CType(resources.GetObject("resource.Underline3"), Infragistics.Win.DefaultableBoolean)
        UltraGridColumn11.CellAppearance = Appearance38
        UltraGridColumn11.Header.Caption = resources.GetString("resource.Caption20")
        UltraGridColumn11.Header.VisiblePosition = 5
        UltraGridColumn11.Width = 277
        UltraGridColumn12.Hidden = True
        UltraGridColumn19.Header.Caption = resources.GetString("resource.Caption21")
        UltraGridColumn19.Header.VisiblePosition = 3
        UltraGridBand1.Columns.Add(UltraGridColumn8)
        UltraGridBand1.Columns.Add(UltraGridColumn9)
        UltraGridBand1.Columns.Add(UltraGridColumn10)
        UltraGridBand1.Columns.Add(UltraGridColumn11)
        UltraGridBand1.Columns.Add(UltraGridColumn12)
        UltraGridBand1.Columns.Add(UltraGridColumn19)
        Me.DGCharges.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Appearance39.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance39.ForeColor = System.Drawing.Color.Black
        Me.DGCharges.DisplayLayout.Override.ActiveRowAppearance = Appearance39
        Me.DGCharges.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.DGCharges.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        Me.DGCharges.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
        Appearance40.ForeColor = System.Drawing.Color.Black
        Me.DGCharges.DisplayLayout.Override.CellAppearance = Appearance40
        Me.DGCharges.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.DGCharges.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        Appearance41.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.DGCharges.DisplayLayout.Override.HeaderAppearance = Appearance41
        Me.DGCharges.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Appearance45.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.DGCharges.DisplayLayout.Override.RowAppearance = Appearance45
        Appearance46.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.DGCharges.DisplayLayout.Override.RowSelectorAppearance = Appearance46
        Me.DGCharges.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
        Me.DGCharges.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.DGCharges.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.DGCharges.FlatMode = True
        Me.DGCharges.Name = "DGCharges"
        Me.DGCharges.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
        '
        'PromitheftiXrewseisDataSet1
        '
        Me.PromitheftiXrewseisDataSet1.DataSetName = "PromitheftiXrewseisDataSet"
        Me.PromitheftiXrewseisDataSet1.Locale = New System.Globalization.CultureInfo("el-GR")
        Me.PromitheftiXrewseisDataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'txtChargesSum
        '
        resources.ApplyResources(Me.txtChargesSum, "txtChargesSum")
        Me.txtChargesSum.Name = "txtChargesSum"
        Me.txtChargesSum.ReadOnly = True
        '
        'btnDeleteCharge
        '
        resources.ApplyResources(Me.btnDeleteCharge, "btnDeleteCharge")
        Me.btnDeleteCharge.Name = "btnDeleteCharge"
        '
        'btnNewCharge
        '
        resources.ApplyResources(Me.btnNewCharge, "btnNewCharge")
        Me.btnNewCharge.Name = "btnNewCharge"
        '
        'btnClose
        '
        resources.ApplyResources(Me.btnClose, "btnClose")
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Name = "btnClose"
        '
        'btnDelete
        '
        resources.ApplyResources(Me.btnDelete, "btnDelete")
        Me.btnDelete.Name = "btnDelete"
        '
        'btnSave
        '
        resources.ApplyResources(Me.btnSave, "btnSave")
        Me.btnSave.Name = "btnSave"
        '
        'OleDbConnection1
        '
        '
        'OleDbYlikaDataAdapter
        '
        '
        'OleDbSelectCommand1
        '
        '
        'ParageliesOleDbDataAdapter1
        '
        '
        'OleDbSelectCommand2
        '
        '
        'ParalavesOleDbDataAdapter1
        '
        '
        'OleDbSelectCommand3
        '
        '
        'PromitheftiXrewseisOleDbDataAdapter
        '
        '
        'OleDbSelectCommand4
        '
        '
        'PromitheftiPlirwmesOleDbDataAdapter
        '
        '
        'OleDbSelectCommand5
        '
        '
        'frmPromitheftis
        '
        Me.AcceptButton = Me.btnSave
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "frmPromitheftis"
        Me.ShowIcon = False
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.DGYlika, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.YlikaDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DGParalaves, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ParalavesDataSet11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.DGParagelies, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ParageliesDataSet11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.DGPayments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PromitheftiPlirwmesDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.DGCharges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PromitheftiXrewseisDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class

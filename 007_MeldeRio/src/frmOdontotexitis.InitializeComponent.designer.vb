Partial Class frmOdontotexitis
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOdontotexitis))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand3 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("OdontotexnitiErgasies", -1)
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ID")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Description")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Price")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand4 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("OdontotexnitiParageliesParalave", -1)
        Dim UltraGridColumn40 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ID")
        Dim UltraGridColumn41 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IDYlikou")
        Dim UltraGridColumn42 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ImerominiaParagelias")
        Dim UltraGridColumn43 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ImerominiaParalavis")
        Dim UltraGridColumn44 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Posotita")
        Dim UltraGridColumn45 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Price")
        Dim UltraGridColumn46 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Synolo")
        Dim UltraGridColumn47 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Simioseis")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn48 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UBDescriptionErgasias", 0)
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand5 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("OdontotexnitiParageliesParalave", -1)
        Dim UltraGridColumn49 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ID")
        Dim UltraGridColumn50 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IDYlikou")
        Dim UltraGridColumn51 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ImerominiaParagelias")
        Dim UltraGridColumn52 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Posotita")
        Dim UltraGridColumn53 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Price")
        Dim UltraGridColumn54 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Synolo")
        Dim UltraGridColumn55 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Simioseis")
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn56 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UBDescriptionErgasias", 0)
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand6 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("OdontotexnitiPlirwmes", -1)
        Dim UltraGridColumn57 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ID")
        Dim UltraGridColumn58 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ImerominiaKataxwrisis")
        Dim UltraGridColumn59 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Poso")
        Dim UltraGridColumn60 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Notes")
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("OdontotexnitiXrewseis", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ID")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ImerominiaKataxwrisis")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Poso")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Notes")
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ParalaviID")
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UBDescriptionErgasias", 0)
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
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
        Me.txtIstoselida = New System.Windows.Forms.TextBox
        Me.txtEMail = New System.Windows.Forms.TextBox
        Me.txtSimioseis = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtBankName = New System.Windows.Forms.TextBox
        Me.txtBankAccountNumber = New System.Windows.Forms.TextBox
        Me.txtTK = New System.Windows.Forms.TextBox
        Me.txtNomosPerioxi = New System.Windows.Forms.TextBox
        Me.txtPoli = New System.Windows.Forms.TextBox
        Me.txtDieftinsi = New System.Windows.Forms.TextBox
        Me.txtAFM = New System.Windows.Forms.TextBox
        Me.txtOdontotexnitis = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.DGErgasies = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.ErgasiesDataSet1 = New MeldeRio.ErgasiesDataSet
        Me.btnDeleteErgasia = New System.Windows.Forms.Button
        Me.btnNeaErgasia = New System.Windows.Forms.Button
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnParalavesEpistrofi = New System.Windows.Forms.Button
        Me.DGParalaves = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.ParalavesDataSet1 = New MeldeRio.ParalavesDataSet
        Me.btnParalavesAdd = New System.Windows.Forms.Button
        Me.btnParalavesDelete = New System.Windows.Forms.Button
        Me.txtParalavesTotal = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.DGParagelies = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.ParageliesDataSet1 = New MeldeRio.ParageliesDataSet
        Me.btnParalavi = New System.Windows.Forms.Button
        Me.btnParageliesAdd = New System.Windows.Forms.Button
        Me.btnParageliesDelete = New System.Windows.Forms.Button
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtParageliesTotal = New System.Windows.Forms.TextBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtChargesPaymentsSum = New System.Windows.Forms.TextBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.DGPayments = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.PlirwmesDataSet1 = New MeldeRio.PlirwmesDataSet
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtPaymentsSum = New System.Windows.Forms.TextBox
        Me.btnDeletePayment = New System.Windows.Forms.Button
        Me.btnNewPayment = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.DGCharges = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.XrewseisDataSet1 = New MeldeRio.XrewseisDataSet
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtChargesSum = New System.Windows.Forms.TextBox
        Me.btnDeleteCharge = New System.Windows.Forms.Button
        Me.btnNewCharge = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.DGErgasies, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErgasiesDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGParalaves, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ParalavesDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGParagelies, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ParageliesDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.DGPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PlirwmesDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DGCharges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XrewseisDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.TabPage1.Controls.Add(Me.txtOdontotexnitis)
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
        'txtSimioseis
        '
        Me.txtSimioseis.AcceptsReturn = True
        resources.ApplyResources(Me.txtSimioseis, "txtSimioseis")
        Me.txtSimioseis.Name = "txtSimioseis"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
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
        'txtBankName
        '
        resources.ApplyResources(Me.txtBankName, "txtBankName")
        Me.txtBankName.Name = "txtBankName"
        '
        'txtBankAccountNumber
        '
        resources.ApplyResources(Me.txtBankAccountNumber, "txtBankAccountNumber")
        Me.txtBankAccountNumber.Name = "txtBankAccountNumber"
        '
        'txtTK
        '
        resources.ApplyResources(Me.txtTK, "txtTK")
        Me.txtTK.Name = "txtTK"
        '
        'txtNomosPerioxi
        '
        resources.ApplyResources(Me.txtNomosPerioxi, "txtNomosPerioxi")
        Me.txtNomosPerioxi.Name = "txtNomosPerioxi"
        '
        'txtPoli
        '
        resources.ApplyResources(Me.txtPoli, "txtPoli")
        Me.txtPoli.Name = "txtPoli"
        '
        'txtDieftinsi
        '
        resources.ApplyResources(Me.txtDieftinsi, "txtDieftinsi")
        Me.txtDieftinsi.Name = "txtDieftinsi"
        '
        'txtAFM
        '
        resources.ApplyResources(Me.txtAFM, "txtAFM")
        Me.txtAFM.Name = "txtAFM"
        '
        'txtOdontotexnitis
        '
        resources.ApplyResources(Me.txtOdontotexnitis, "txtOdontotexnitis")
        Me.txtOdontotexnitis.Name = "txtOdontotexnitis"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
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
        Me.GroupBox5.Controls.Add(Me.DGErgasies)
        Me.GroupBox5.Controls.Add(Me.btnDeleteErgasia)
        Me.GroupBox5.Controls.Add(Me.btnNeaErgasia)
        Me.GroupBox5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'DGErgasies
        '
        resources.ApplyResources(Me.DGErgasies, "DGErgasies")
        Me.DGErgasies.DataSource = Me.ErgasiesDataSet1.OdontotexnitiErgasies
        Me.DGErgasies.DisplayLayout.AddNewBox.Prompt = resources.GetString("DGErgasies.DisplayLayout.AddNewBox.Prompt")
        Appearance1.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.DGErgasies.DisplayLayout.Appearance = Appearance1
        UltraGridColumn6.Hidden = True
        Appearance2.TextHAlign = Infragistics.Win.HAlign.Left
        UltraGridColumn7.Header.Appearance = Appearance2
        UltraGridColumn7.Header.Caption = resources.GetString("resource.Caption")
        UltraGridColumn7.Width = 342
        resources.ApplyResources(UltraGridColumn8, "UltraGridColumn33")
        Appearance3.TextHAlign = Infragistics.Win.HAlign.Left
        UltraGridColumn8.Header.Appearance = Appearance3
        UltraGridColumn8.Header.Caption = resources.GetString("resource.Caption1")
        UltraGridBand3.Columns.Add(UltraGridColumn6)
        UltraGridBand3.Columns.Add(UltraGridColumn7)
        UltraGridBand3.Columns.Add(UltraGridColumn8)
        Appearance4.ForeColor = System.Drawing.Color.Black
        UltraGridBand3.Override.ActiveRowAppearance = Appearance4
        Appearance5.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        UltraGridBand3.Override.HeaderAppearance = Appearance5
        Me.DGErgasies.DisplayLayout.BandsSerializer.Add(UltraGridBand3)
        Me.DGErgasies.DisplayLayout.GroupByBox.Prompt = resources.GetString("DGErgasies.DisplayLayout.GroupByBox.Prompt")
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGErgasies.DisplayLayout.Override.ActiveRowAppearance = Appearance6
        Me.DGErgasies.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.DGErgasies.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        Me.DGErgasies.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
        Appearance7.ForeColor = System.Drawing.Color.Black
        Me.DGErgasies.DisplayLayout.Override.CellAppearance = Appearance7
        Me.DGErgasies.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.DGErgasies.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        Me.DGErgasies.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.DGErgasies.DisplayLayout.Override.NullText = resources.GetString("resource.NullText")
        Appearance8.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.DGErgasies.DisplayLayout.Override.RowAppearance = Appearance8
        Appearance9.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.DGErgasies.DisplayLayout.Override.RowSelectorAppearance = Appearance9
        Me.DGErgasies.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
        Me.DGErgasies.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.DGErgasies.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.DGErgasies.FlatMode = True
        Me.DGErgasies.Name = "DGErgasies"
        Me.DGErgasies.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
        '
        'ErgasiesDataSet1
        '
        Me.ErgasiesDataSet1.DataSetName = "ErgasiesDataSet"
        Me.ErgasiesDataSet1.Locale = New System.Globalization.CultureInfo("el-GR")
        Me.ErgasiesDataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'btnDeleteErgasia
        '
        resources.ApplyResources(Me.btnDeleteErgasia, "btnDeleteErgasia")
        Me.btnDeleteErgasia.Name = "btnDeleteErgasia"
        '
        'btnNeaErgasia
        '
        resources.ApplyResources(Me.btnNeaErgasia, "btnNeaErgasia")
        Me.btnNeaErgasia.Name = "btnNeaErgasia"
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
        Me.DGParalaves.DataSource = Me.ParalavesDataSet1.OdontotexnitiParageliesParalave
        Appearance10.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance10.TextHAlign = Infragistics.Win.HAlign.Left
        Me.DGParalaves.DisplayLayout.Appearance = Appearance10
        UltraGridColumn40.Hidden = True
        UltraGridColumn41.Hidden = True
        UltraGridColumn42.Header.Caption = resources.GetString("resource.Caption2")
        UltraGridColumn42.Width = 82
        UltraGridColumn43.Header.Caption = resources.GetString("resource.Caption3")
        UltraGridColumn43.Width = 78
        UltraGridColumn44.Header.Caption = resources.GetString("resource.Caption4")
        UltraGridColumn44.Width = 66
        resources.ApplyResources(UltraGridColumn45, "UltraGridColumn39")
        UltraGridColumn45.Header.Caption = resources.GetString("resource.Caption5")
        UltraGridColumn45.Width = 63
        resources.ApplyResources(UltraGridColumn46, "UltraGridColumn40")
        UltraGridColumn46.Header.Caption = resources.GetString("resource.Caption6")
        UltraGridColumn46.Width = 55
        Appearance11.FontData.Bold = CType(resources.GetObject("resource.Bold"), Infragistics.Win.DefaultableBoolean)
        Appearance11.FontData.Italic = CType(resources.GetObject("resource.Italic"), Infragistics.Win.DefaultableBoolean)
        Appearance11.FontData.Name = resources.GetString("resource.Name")
        Appearance11.FontData.SizeInPoints = CType(resources.GetObject("resource.SizeInPoints"), Single)
        Appearance11.FontData.Strikeout = CType(resources.GetObject("resource.Strikeout"), Infragistics.Win.DefaultableBoolean)
        Appearance11.FontData.Underline = CType(resources.GetObject("resource.Underline"), Infragistics.Win.DefaultableBoolean)
        UltraGridColumn47.CellAppearance = Appearance11
        UltraGridColumn47.Header.Caption = resources.GetString("resource.Caption7")
        UltraGridColumn47.Header.VisiblePosition = 8
        UltraGridColumn48.Header.Caption = resources.GetString("resource.Caption8")
        UltraGridColumn48.Header.VisiblePosition = 7
        UltraGridBand4.Columns.Add(UltraGridColumn40)
        UltraGridBand4.Columns.Add(UltraGridColumn41)
        UltraGridBand4.Columns.Add(UltraGridColumn42)
        UltraGridBand4.Columns.Add(UltraGridColumn43)
        UltraGridBand4.Columns.Add(UltraGridColumn44)
        UltraGridBand4.Columns.Add(UltraGridColumn45)
        UltraGridBand4.Columns.Add(UltraGridColumn46)
        UltraGridBand4.Columns.Add(UltraGridColumn47)
        UltraGridBand4.Columns.Add(UltraGridColumn48)
        Me.DGParalaves.DisplayLayout.BandsSerializer.Add(UltraGridBand4)
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance12.ForeColor = System.Drawing.Color.Black
        Me.DGParalaves.DisplayLayout.Override.ActiveRowAppearance = Appearance12
        Me.DGParalaves.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.DGParalaves.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        Me.DGParalaves.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
        Appearance13.ForeColor = System.Drawing.Color.Black
        Me.DGParalaves.DisplayLayout.Override.CellAppearance = Appearance13
        Me.DGParalaves.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.DGParalaves.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        Appearance14.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.DGParalaves.DisplayLayout.Override.HeaderAppearance = Appearance14
        Me.DGParalaves.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Appearance15.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.DGParalaves.DisplayLayout.Override.RowAppearance = Appearance15
        Appearance16.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.DGParalaves.DisplayLayout.Override.RowSelectorAppearance = Appearance16
        Me.DGParalaves.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
        Me.DGParalaves.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.DGParalaves.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.DGParalaves.FlatMode = True
        Me.DGParalaves.Name = "DGParalaves"
        Me.DGParalaves.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
        '
        'ParalavesDataSet1
        '
        Me.ParalavesDataSet1.DataSetName = "ParalavesDataSet"
        Me.ParalavesDataSet1.Locale = New System.Globalization.CultureInfo("el-GR")
        Me.ParalavesDataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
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
        Me.DGParagelies.DataSource = Me.ParageliesDataSet1.OdontotexnitiParageliesParalave
        Appearance17.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance17.TextHAlign = Infragistics.Win.HAlign.Left
        Me.DGParagelies.DisplayLayout.Appearance = Appearance17
        UltraGridColumn49.Hidden = True
        UltraGridColumn50.Hidden = True
        UltraGridColumn51.Header.Caption = resources.GetString("resource.Caption9")
        UltraGridColumn51.Width = 80
        UltraGridColumn52.Header.Caption = resources.GetString("resource.Caption10")
        UltraGridColumn52.Width = 64
        resources.ApplyResources(UltraGridColumn53, "UltraGridColumn47")
        UltraGridColumn53.Width = 56
        resources.ApplyResources(UltraGridColumn54, "UltraGridColumn48")
        UltraGridColumn54.Header.Caption = resources.GetString("resource.Caption11")
        UltraGridColumn54.Width = 57
        Appearance18.FontData.Bold = CType(resources.GetObject("resource.Bold1"), Infragistics.Win.DefaultableBoolean)
        Appearance18.FontData.Italic = CType(resources.GetObject("resource.Italic1"), Infragistics.Win.DefaultableBoolean)
        Appearance18.FontData.Name = resources.GetString("resource.Name1")
        Appearance18.FontData.SizeInPoints = CType(resources.GetObject("resource.SizeInPoints1"), Single)
        Appearance18.FontData.Strikeout = CType(resources.GetObject("resource.Strikeout1"), Infragistics.Win.DefaultableBoolean)
        Appearance18.FontData.Underline = CType(resources.GetObject("resource.Underline1"), Infragistics.Win.DefaultableBoolean)
        UltraGridColumn55.CellAppearance = Appearance18
        UltraGridColumn55.Header.Caption = resources.GetString("resource.Caption12")
        UltraGridColumn55.Header.VisiblePosition = 7
        UltraGridColumn56.Header.Caption = resources.GetString("resource.Caption13")
        UltraGridColumn56.Header.VisiblePosition = 6
        UltraGridColumn56.Width = 91
        UltraGridBand5.Columns.Add(UltraGridColumn49)
        UltraGridBand5.Columns.Add(UltraGridColumn50)
        UltraGridBand5.Columns.Add(UltraGridColumn51)
        UltraGridBand5.Columns.Add(UltraGridColumn52)
        UltraGridBand5.Columns.Add(UltraGridColumn53)
        UltraGridBand5.Columns.Add(UltraGridColumn54)
        UltraGridBand5.Columns.Add(UltraGridColumn55)
        UltraGridBand5.Columns.Add(UltraGridColumn56)
        Me.DGParagelies.DisplayLayout.BandsSerializer.Add(UltraGridBand5)
        Appearance19.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance19.ForeColor = System.Drawing.Color.Black
        Me.DGParagelies.DisplayLayout.Override.ActiveRowAppearance = Appearance19
        Me.DGParagelies.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.DGParagelies.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        Me.DGParagelies.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
        Appearance20.ForeColor = System.Drawing.Color.Black
        Me.DGParagelies.DisplayLayout.Override.CellAppearance = Appearance20
        Me.DGParagelies.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.DGParagelies.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        Appearance21.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.DGParagelies.DisplayLayout.Override.HeaderAppearance = Appearance21
        Me.DGParagelies.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Appearance22.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.DGParagelies.DisplayLayout.Override.RowAppearance = Appearance22
        Appearance23.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.DGParagelies.DisplayLayout.Override.RowSelectorAppearance = Appearance23
        Me.DGParagelies.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
        Me.DGParagelies.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.DGParagelies.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.DGParagelies.FlatMode = True
        Me.DGParagelies.Name = "DGParagelies"
        Me.DGParagelies.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
        '
        'ParageliesDataSet1
        '
        Me.ParageliesDataSet1.DataSetName = "ParageliesDataSet"
        Me.ParageliesDataSet1.Locale = New System.Globalization.CultureInfo("el-GR")
        Me.ParageliesDataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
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
        'txtParageliesTotal
        '
        resources.ApplyResources(Me.txtParageliesTotal, "txtParageliesTotal")
        Me.txtParageliesTotal.Name = "txtParageliesTotal"
        Me.txtParageliesTotal.ReadOnly = True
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
        Me.DGPayments.DataSource = Me.PlirwmesDataSet1.OdontotexnitiPlirwmes
        Appearance24.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance24.TextHAlign = Infragistics.Win.HAlign.Left
        Me.DGPayments.DisplayLayout.Appearance = Appearance24
        UltraGridColumn57.Hidden = True
        UltraGridColumn58.Header.Caption = resources.GetString("resource.Caption14")
        resources.ApplyResources(UltraGridColumn59, "UltraGridColumn53")
        UltraGridColumn59.Header.Caption = resources.GetString("resource.Caption15")
        Appearance25.FontData.Bold = CType(resources.GetObject("resource.Bold2"), Infragistics.Win.DefaultableBoolean)
        Appearance25.FontData.Italic = CType(resources.GetObject("resource.Italic2"), Infragistics.Win.DefaultableBoolean)
        Appearance25.FontData.Name = resources.GetString("resource.Name2")
        Appearance25.FontData.SizeInPoints = CType(resources.GetObject("resource.SizeInPoints2"), Single)
        Appearance25.FontData.Strikeout = CType(resources.GetObject("resource.Strikeout2"), Infragistics.Win.DefaultableBoolean)
        Appearance25.FontData.Underline = CType(resources.GetObject("resource.Underline2"), Infragistics.Win.DefaultableBoolean)
        UltraGridColumn60.CellAppearance = Appearance25
        UltraGridColumn60.Width = 264
        UltraGridBand6.Columns.Add(UltraGridColumn57)
        UltraGridBand6.Columns.Add(UltraGridColumn58)
        UltraGridBand6.Columns.Add(UltraGridColumn59)
        UltraGridBand6.Columns.Add(UltraGridColumn60)
        Me.DGPayments.DisplayLayout.BandsSerializer.Add(UltraGridBand6)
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
        Appearance29.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.DGPayments.DisplayLayout.Override.RowAppearance = Appearance29
        Appearance30.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.DGPayments.DisplayLayout.Override.RowSelectorAppearance = Appearance30
        Me.DGPayments.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
        Me.DGPayments.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.DGPayments.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.DGPayments.FlatMode = True
        Me.DGPayments.Name = "DGPayments"
        Me.DGPayments.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
        '
        'PlirwmesDataSet1
        '
        Me.PlirwmesDataSet1.DataSetName = "PlirwmesDataSet"
        Me.PlirwmesDataSet1.Locale = New System.Globalization.CultureInfo("el-GR")
        Me.PlirwmesDataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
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
        Me.DGCharges.DataSource = Me.XrewseisDataSet1.OdontotexnitiXrewseis
        Appearance31.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance31.TextHAlign = Infragistics.Win.HAlign.Left
        Me.DGCharges.DisplayLayout.Appearance = Appearance31
        UltraGridColumn1.Hidden = True
        UltraGridColumn2.Header.Caption = resources.GetString("resource.Caption16")
        resources.ApplyResources(UltraGridColumn3, "UltraGridColumn57")
        UltraGridColumn3.Header.Caption = resources.GetString("resource.Caption17")
        Appearance32.FontData.Bold = CType(resources.GetObject("resource.Bold3"), Infragistics.Win.DefaultableBoolean)
        Appearance32.FontData.Italic = CType(resources.GetObject("resource.Italic3"), Infragistics.Win.DefaultableBoolean)
        Appearance32.FontData.Name = resources.GetString("resource.Name3")
        Appearance32.FontData.SizeInPoints = CType(resources.GetObject("resource.SizeInPoints3"), Single)
        Appearance32.FontData.Strikeout = CType(resources.GetObject("resource.Strikeout3"), Infragistics.Win.DefaultableBoolean)
        Appearance32.FontData.Underline = CType(resources.GetObject("resource.Underline3"), Infragistics.Win.DefaultableBoolean)
        UltraGridColumn4.CellAppearance = Appearance32
        UltraGridColumn4.Header.Caption = resources.GetString("resource.Caption18")
        UltraGridColumn4.Header.VisiblePosition = 5
        UltraGridColumn4.Width = 158
        UltraGridColumn5.Hidden = True
        UltraGridColumn25.Header.Caption = resources.GetString("resource.Caption19")
        UltraGridColumn25.Header.VisiblePosition = 3
        UltraGridColumn25.Width = 150
        UltraGridBand1.Columns.Add(UltraGridColumn1)
        UltraGridBand1.Columns.Add(UltraGridColumn2)
        UltraGridBand1.Columns.Add(UltraGridColumn3)
        UltraGridBand1.Columns.Add(UltraGridColumn4)
        UltraGridBand1.Columns.Add(UltraGridColumn5)
        UltraGridBand1.Columns.Add(UltraGridColumn25)
        Me.DGCharges.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Appearance33.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance33.ForeColor = System.Drawing.Color.Black
        Me.DGCharges.DisplayLayout.Override.ActiveRowAppearance = Appearance33
        Me.DGCharges.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.DGCharges.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        Me.DGCharges.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
        Appearance34.ForeColor = System.Drawing.Color.Black
        Me.DGCharges.DisplayLayout.Override.CellAppearance = Appearance34
        Me.DGCharges.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.DGCharges.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.False
        Appearance35.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.DGCharges.DisplayLayout.Override.HeaderAppearance = Appearance35
        Me.DGCharges.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Appearance36.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.DGCharges.DisplayLayout.Override.RowAppearance = Appearance36
        Appearance37.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.DGCharges.DisplayLayout.Override.RowSelectorAppearance = Appearance37
        Me.DGCharges.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
        Me.DGCharges.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.Vertical
        Me.DGCharges.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.DGCharges.FlatMode = True
        Me.DGCharges.Name = "DGCharges"
        Me.DGCharges.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
        '
        'XrewseisDataSet1
        '
        Me.XrewseisDataSet1.DataSetName = "XrewseisDataSet"
        Me.XrewseisDataSet1.Locale = New System.Globalization.CultureInfo("el-GR")
        Me.XrewseisDataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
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
        'OleDbConnection1
        '
        '
        'ErgasiesOleDbDataAdapter1
        '
        '
        'OleDbSelectCommand1
        '
        '
        'ParageliesOleDbDataAdapter
        '
        '
        'OleDbSelectCommand2
        '
        '
        'ParalavesOleDbDataAdapter
        '
        '
        'OleDbSelectCommand3
        '
        '
        'XrewseisOleDbDataAdapter
        '
        '
        'OleDbSelectCommand4
        '
        '
        'PlirwmesOleDbDataAdapter
        '
        '
        'OleDbSelectCommand5
        '
        '
        'frmOdontotexitis
        '
        Me.AcceptButton = Me.btnSave
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "frmOdontotexitis"
        Me.ShowIcon = False
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.DGErgasies, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErgasiesDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DGParalaves, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ParalavesDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.DGParagelies, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ParageliesDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.DGPayments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PlirwmesDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.DGCharges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XrewseisDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class

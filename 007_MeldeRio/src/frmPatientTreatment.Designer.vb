<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPatientTreatment
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblToothNumber As System.Windows.Forms.Label
    Friend WithEvents dtKataxwrisi As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblTreatment As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents txtCharge As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents txtNoCharge As System.Windows.Forms.TextBox
    Friend WithEvents pFacesContainer As System.Windows.Forms.Panel
    Friend WithEvents pImageContainer As System.Windows.Forms.Panel
    Friend WithEvents pButtonsContainer As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtXrwma As System.Windows.Forms.TextBox
    Friend WithEvents cboGefyraApo As System.Windows.Forms.ComboBox
    Friend WithEvents cboGefyraEws As System.Windows.Forms.ComboBox
    Friend WithEvents lblGefyraApo As System.Windows.Forms.Label
    Friend WithEvents lblGefyraEws As System.Windows.Forms.Label
    Friend WithEvents picToothFaces As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chAfxeniko As System.Windows.Forms.CheckBox
    Friend WithEvents chEpifaneias As System.Windows.Forms.CheckBox
    Friend WithEvents chVothriou As System.Windows.Forms.CheckBox
    Friend WithEvents CtlPicEdit1 As MeldeRio.ctlPicEdit
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPatientTreatment))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblToothNumber = New System.Windows.Forms.Label
        Me.lblTreatment = New System.Windows.Forms.Label
        Me.dtKataxwrisi = New System.Windows.Forms.DateTimePicker
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.pImageContainer = New System.Windows.Forms.Panel
        Me.CtlPicEdit1 = New MeldeRio.ctlPicEdit
        Me.txtCharge = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.txtNoCharge = New System.Windows.Forms.TextBox
        Me.pFacesContainer = New System.Windows.Forms.Panel
        Me.chVothriou = New System.Windows.Forms.CheckBox
        Me.chEpifaneias = New System.Windows.Forms.CheckBox
        Me.chAfxeniko = New System.Windows.Forms.CheckBox
        Me.picToothFaces = New System.Windows.Forms.PictureBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.pButtonsContainer = New System.Windows.Forms.Panel
        Me.txtXrwma = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblGefyraApo = New System.Windows.Forms.Label
        Me.lblGefyraEws = New System.Windows.Forms.Label
        Me.cboGefyraApo = New System.Windows.Forms.ComboBox
        Me.cboGefyraEws = New System.Windows.Forms.ComboBox
        Me.pImageContainer.SuspendLayout()
        CType(Me.txtCharge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pFacesContainer.SuspendLayout()
        CType(Me.picToothFaces, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pButtonsContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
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
        'lblToothNumber
        '
        Me.lblToothNumber.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblToothNumber, "lblToothNumber")
        Me.lblToothNumber.Name = "lblToothNumber"
        '
        'lblTreatment
        '
        Me.lblTreatment.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.lblTreatment, "lblTreatment")
        Me.lblTreatment.Name = "lblTreatment"
        '
        'dtKataxwrisi
        '
        resources.ApplyResources(Me.dtKataxwrisi, "dtKataxwrisi")
        Me.dtKataxwrisi.Name = "dtKataxwrisi"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'txtNotes
        '
        Me.txtNotes.AcceptsReturn = True
        resources.ApplyResources(Me.txtNotes, "txtNotes")
        Me.txtNotes.Name = "txtNotes"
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
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'pImageContainer
        '
        resources.ApplyResources(Me.pImageContainer, "pImageContainer")
        Me.pImageContainer.Controls.Add(Me.CtlPicEdit1)
        Me.pImageContainer.Name = "pImageContainer"
        '
        'CtlPicEdit1
        '
        resources.ApplyResources(Me.CtlPicEdit1, "CtlPicEdit1")
        Me.CtlPicEdit1.Name = "CtlPicEdit1"
        '
        'txtCharge
        '
        Appearance1.FontData.Bold = CType(resources.GetObject("resource.Bold"), Infragistics.Win.DefaultableBoolean)
        Appearance1.FontData.Italic = CType(resources.GetObject("resource.Italic"), Infragistics.Win.DefaultableBoolean)
        Appearance1.FontData.Name = resources.GetString("resource.Name")
        Appearance1.FontData.SizeInPoints = CType(resources.GetObject("resource.SizeInPoints"), Single)
        Appearance1.FontData.Strikeout = CType(resources.GetObject("resource.Strikeout"), Infragistics.Win.DefaultableBoolean)
        Appearance1.FontData.Underline = CType(resources.GetObject("resource.Underline"), Infragistics.Win.DefaultableBoolean)
        Me.txtCharge.Appearance = Appearance1
        Me.txtCharge.FormatString = ""
        resources.ApplyResources(Me.txtCharge, "txtCharge")
        Me.txtCharge.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        Me.txtCharge.MaskInput = ""
        Me.txtCharge.Name = "txtCharge"
        Me.txtCharge.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        '
        'txtNoCharge
        '
        resources.ApplyResources(Me.txtNoCharge, "txtNoCharge")
        Me.txtNoCharge.Name = "txtNoCharge"
        '
        'pFacesContainer
        '
        Me.pFacesContainer.Controls.Add(Me.chVothriou)
        Me.pFacesContainer.Controls.Add(Me.chEpifaneias)
        Me.pFacesContainer.Controls.Add(Me.chAfxeniko)
        Me.pFacesContainer.Controls.Add(Me.picToothFaces)
        Me.pFacesContainer.Controls.Add(Me.Label6)
        resources.ApplyResources(Me.pFacesContainer, "pFacesContainer")
        Me.pFacesContainer.Name = "pFacesContainer"
        '
        'chVothriou
        '
        resources.ApplyResources(Me.chVothriou, "chVothriou")
        Me.chVothriou.Name = "chVothriou"
        '
        'chEpifaneias
        '
        resources.ApplyResources(Me.chEpifaneias, "chEpifaneias")
        Me.chEpifaneias.Name = "chEpifaneias"
        '
        'chAfxeniko
        '
        resources.ApplyResources(Me.chAfxeniko, "chAfxeniko")
        Me.chAfxeniko.Name = "chAfxeniko"
        '
        'picToothFaces
        '
        resources.ApplyResources(Me.picToothFaces, "picToothFaces")
        Me.picToothFaces.Name = "picToothFaces"
        Me.picToothFaces.TabStop = False
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'pButtonsContainer
        '
        resources.ApplyResources(Me.pButtonsContainer, "pButtonsContainer")
        Me.pButtonsContainer.Controls.Add(Me.btnClose)
        Me.pButtonsContainer.Controls.Add(Me.btnDelete)
        Me.pButtonsContainer.Controls.Add(Me.btnSave)
        Me.pButtonsContainer.Name = "pButtonsContainer"
        '
        'txtXrwma
        '
        resources.ApplyResources(Me.txtXrwma, "txtXrwma")
        Me.txtXrwma.Name = "txtXrwma"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'lblGefyraApo
        '
        resources.ApplyResources(Me.lblGefyraApo, "lblGefyraApo")
        Me.lblGefyraApo.Name = "lblGefyraApo"
        '
        'lblGefyraEws
        '
        resources.ApplyResources(Me.lblGefyraEws, "lblGefyraEws")
        Me.lblGefyraEws.Name = "lblGefyraEws"
        '
        'cboGefyraApo
        '
        Me.cboGefyraApo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboGefyraApo, "cboGefyraApo")
        Me.cboGefyraApo.Name = "cboGefyraApo"
        '
        'cboGefyraEws
        '
        Me.cboGefyraEws.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboGefyraEws, "cboGefyraEws")
        Me.cboGefyraEws.Name = "cboGefyraEws"
        '
        'frmPatientTreatment
        '
        Me.AcceptButton = Me.btnSave
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnClose
        Me.Controls.Add(Me.txtXrwma)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.txtNoCharge)
        Me.Controls.Add(Me.dtKataxwrisi)
        Me.Controls.Add(Me.cboGefyraEws)
        Me.Controls.Add(Me.cboGefyraApo)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.pButtonsContainer)
        Me.Controls.Add(Me.pFacesContainer)
        Me.Controls.Add(Me.txtCharge)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.pImageContainer)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblToothNumber)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblGefyraApo)
        Me.Controls.Add(Me.lblGefyraEws)
        Me.Controls.Add(Me.lblTreatment)
        Me.Controls.Add(Me.Label3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPatientTreatment"
        Me.ShowInTaskbar = False
        Me.pImageContainer.ResumeLayout(False)
        CType(Me.txtCharge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pFacesContainer.ResumeLayout(False)
        CType(Me.picToothFaces, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pButtonsContainer.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmMore
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnTransfer As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboFrom As System.Windows.Forms.ComboBox
    Friend WithEvents cboUntil As System.Windows.Forms.ComboBox
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents chKinites As System.Windows.Forms.CheckBox
    Friend WithEvents lblUntil As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ColorPickerCombo1 As ColorPickerCombo.ColorPickerCombo
    Friend WithEvents ColorPickerCombo2 As ColorPickerCombo.ColorPickerCombo
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents chPagosmies As System.Windows.Forms.CheckBox
    Friend WithEvents chEthnikes As System.Windows.Forms.CheckBox
    Friend WithEvents chThriskeftikes As System.Windows.Forms.CheckBox
    Friend WithEvents chOnomastikes As System.Windows.Forms.CheckBox
    Friend WithEvents ColorPickerCombo3 As ColorPickerCombo.ColorPickerCombo
    Friend WithEvents chSimeiwseis As System.Windows.Forms.CheckBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblPercent As System.Windows.Forms.Label
    Friend WithEvents cboKinites As ColorPickerCombo.ColorPickerCombo
    Friend WithEvents cboSimeiwseis As ColorPickerCombo.ColorPickerCombo
    Friend WithEvents cboPagosmies As ColorPickerCombo.ColorPickerCombo
    Friend WithEvents cboEthnikes As ColorPickerCombo.ColorPickerCombo
    Friend WithEvents cboThriskeftikes As ColorPickerCombo.ColorPickerCombo
    Friend WithEvents cboOnomastikes As ColorPickerCombo.ColorPickerCombo
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chTray As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cboLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtDataDesc As System.Windows.Forms.TextBox
    Friend WithEvents cboDatabase As System.Windows.Forms.ComboBox
    Friend WithEvents lblVersion As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMore))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.btnDelete = New System.Windows.Forms.Button
        Me.cboUntil = New System.Windows.Forms.ComboBox
        Me.lblUntil = New System.Windows.Forms.Label
        Me.cboFrom = New System.Windows.Forms.ComboBox
        Me.chKinites = New System.Windows.Forms.CheckBox
        Me.chSimeiwseis = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.chPagosmies = New System.Windows.Forms.CheckBox
        Me.chEthnikes = New System.Windows.Forms.CheckBox
        Me.chThriskeftikes = New System.Windows.Forms.CheckBox
        Me.chOnomastikes = New System.Windows.Forms.CheckBox
        Me.btnTransfer = New System.Windows.Forms.Button
        Me.lblFrom = New System.Windows.Forms.Label
        Me.lblPercent = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblVersion = New System.Windows.Forms.Label
        Me.txtDataDesc = New System.Windows.Forms.TextBox
        Me.cboDatabase = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cboLanguage = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.cboKinites = New ColorPickerCombo.ColorPickerCombo
        Me.cboSimeiwseis = New ColorPickerCombo.ColorPickerCombo
        Me.cboPagosmies = New ColorPickerCombo.ColorPickerCombo
        Me.cboEthnikes = New ColorPickerCombo.ColorPickerCombo
        Me.cboThriskeftikes = New ColorPickerCombo.ColorPickerCombo
        Me.cboOnomastikes = New ColorPickerCombo.ColorPickerCombo
        Me.Label8 = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.chTray = New System.Windows.Forms.CheckBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = resources.GetString("GroupBox1.AccessibleDescription")
        Me.GroupBox1.AccessibleName = resources.GetString("GroupBox1.AccessibleName")
        Me.GroupBox1.Anchor = CType(resources.GetObject("GroupBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackgroundImage = CType(resources.GetObject("GroupBox1.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox1.Controls.Add(Me.ProgressBar1)
        Me.GroupBox1.Controls.Add(Me.btnDelete)
        Me.GroupBox1.Controls.Add(Me.cboUntil)
        Me.GroupBox1.Controls.Add(Me.lblUntil)
        Me.GroupBox1.Controls.Add(Me.cboFrom)
        Me.GroupBox1.Controls.Add(Me.chKinites)
        Me.GroupBox1.Controls.Add(Me.chSimeiwseis)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.chPagosmies)
        Me.GroupBox1.Controls.Add(Me.chEthnikes)
        Me.GroupBox1.Controls.Add(Me.chThriskeftikes)
        Me.GroupBox1.Controls.Add(Me.chOnomastikes)
        Me.GroupBox1.Controls.Add(Me.btnTransfer)
        Me.GroupBox1.Controls.Add(Me.lblFrom)
        Me.GroupBox1.Controls.Add(Me.lblPercent)
        Me.GroupBox1.Dock = CType(resources.GetObject("GroupBox1.Dock"), System.Windows.Forms.DockStyle)
        Me.GroupBox1.Enabled = CType(resources.GetObject("GroupBox1.Enabled"), Boolean)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Font = CType(resources.GetObject("GroupBox1.Font"), System.Drawing.Font)
        Me.GroupBox1.ImeMode = CType(resources.GetObject("GroupBox1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GroupBox1.Location = CType(resources.GetObject("GroupBox1.Location"), System.Drawing.Point)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = CType(resources.GetObject("GroupBox1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GroupBox1.Size = CType(resources.GetObject("GroupBox1.Size"), System.Drawing.Size)
        Me.GroupBox1.TabIndex = CType(resources.GetObject("GroupBox1.TabIndex"), Integer)
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = resources.GetString("GroupBox1.Text")
        Me.GroupBox1.Visible = CType(resources.GetObject("GroupBox1.Visible"), Boolean)
        '
        'ProgressBar1
        '
        Me.ProgressBar1.AccessibleDescription = resources.GetString("ProgressBar1.AccessibleDescription")
        Me.ProgressBar1.AccessibleName = resources.GetString("ProgressBar1.AccessibleName")
        Me.ProgressBar1.Anchor = CType(resources.GetObject("ProgressBar1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.BackgroundImage = CType(resources.GetObject("ProgressBar1.BackgroundImage"), System.Drawing.Image)
        Me.ProgressBar1.Dock = CType(resources.GetObject("ProgressBar1.Dock"), System.Windows.Forms.DockStyle)
        Me.ProgressBar1.Enabled = CType(resources.GetObject("ProgressBar1.Enabled"), Boolean)
        Me.ProgressBar1.Font = CType(resources.GetObject("ProgressBar1.Font"), System.Drawing.Font)
        Me.ProgressBar1.ImeMode = CType(resources.GetObject("ProgressBar1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ProgressBar1.Location = CType(resources.GetObject("ProgressBar1.Location"), System.Drawing.Point)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.RightToLeft = CType(resources.GetObject("ProgressBar1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ProgressBar1.Size = CType(resources.GetObject("ProgressBar1.Size"), System.Drawing.Size)
        Me.ProgressBar1.Step = 2
        Me.ProgressBar1.TabIndex = CType(resources.GetObject("ProgressBar1.TabIndex"), Integer)
        Me.ProgressBar1.Text = resources.GetString("ProgressBar1.Text")
        Me.ProgressBar1.Visible = CType(resources.GetObject("ProgressBar1.Visible"), Boolean)
        '
        'btnDelete
        '
        Me.btnDelete.AccessibleDescription = resources.GetString("btnDelete.AccessibleDescription")
        Me.btnDelete.AccessibleName = resources.GetString("btnDelete.AccessibleName")
        Me.btnDelete.Anchor = CType(resources.GetObject("btnDelete.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.BackgroundImage = CType(resources.GetObject("btnDelete.BackgroundImage"), System.Drawing.Image)
        Me.btnDelete.Dock = CType(resources.GetObject("btnDelete.Dock"), System.Windows.Forms.DockStyle)
        Me.btnDelete.Enabled = CType(resources.GetObject("btnDelete.Enabled"), Boolean)
        Me.btnDelete.FlatStyle = CType(resources.GetObject("btnDelete.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnDelete.Font = CType(resources.GetObject("btnDelete.Font"), System.Drawing.Font)
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.ImageAlign = CType(resources.GetObject("btnDelete.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnDelete.ImageIndex = CType(resources.GetObject("btnDelete.ImageIndex"), Integer)
        Me.btnDelete.ImeMode = CType(resources.GetObject("btnDelete.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnDelete.Location = CType(resources.GetObject("btnDelete.Location"), System.Drawing.Point)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.RightToLeft = CType(resources.GetObject("btnDelete.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnDelete.Size = CType(resources.GetObject("btnDelete.Size"), System.Drawing.Size)
        Me.btnDelete.TabIndex = CType(resources.GetObject("btnDelete.TabIndex"), Integer)
        Me.btnDelete.Text = resources.GetString("btnDelete.Text")
        Me.btnDelete.TextAlign = CType(resources.GetObject("btnDelete.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnDelete.Visible = CType(resources.GetObject("btnDelete.Visible"), Boolean)
        '
        'cboUntil
        '
        Me.cboUntil.AccessibleDescription = resources.GetString("cboUntil.AccessibleDescription")
        Me.cboUntil.AccessibleName = resources.GetString("cboUntil.AccessibleName")
        Me.cboUntil.Anchor = CType(resources.GetObject("cboUntil.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cboUntil.BackgroundImage = CType(resources.GetObject("cboUntil.BackgroundImage"), System.Drawing.Image)
        Me.cboUntil.Dock = CType(resources.GetObject("cboUntil.Dock"), System.Windows.Forms.DockStyle)
        Me.cboUntil.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUntil.Enabled = CType(resources.GetObject("cboUntil.Enabled"), Boolean)
        Me.cboUntil.Font = CType(resources.GetObject("cboUntil.Font"), System.Drawing.Font)
        Me.cboUntil.ImeMode = CType(resources.GetObject("cboUntil.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cboUntil.IntegralHeight = CType(resources.GetObject("cboUntil.IntegralHeight"), Boolean)
        Me.cboUntil.ItemHeight = CType(resources.GetObject("cboUntil.ItemHeight"), Integer)
        Me.cboUntil.Location = CType(resources.GetObject("cboUntil.Location"), System.Drawing.Point)
        Me.cboUntil.MaxDropDownItems = CType(resources.GetObject("cboUntil.MaxDropDownItems"), Integer)
        Me.cboUntil.MaxLength = CType(resources.GetObject("cboUntil.MaxLength"), Integer)
        Me.cboUntil.Name = "cboUntil"
        Me.cboUntil.RightToLeft = CType(resources.GetObject("cboUntil.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cboUntil.Size = CType(resources.GetObject("cboUntil.Size"), System.Drawing.Size)
        Me.cboUntil.TabIndex = CType(resources.GetObject("cboUntil.TabIndex"), Integer)
        Me.cboUntil.Text = resources.GetString("cboUntil.Text")
        Me.cboUntil.Visible = CType(resources.GetObject("cboUntil.Visible"), Boolean)
        '
        'lblUntil
        '
        Me.lblUntil.AccessibleDescription = resources.GetString("lblUntil.AccessibleDescription")
        Me.lblUntil.AccessibleName = resources.GetString("lblUntil.AccessibleName")
        Me.lblUntil.Anchor = CType(resources.GetObject("lblUntil.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblUntil.AutoSize = CType(resources.GetObject("lblUntil.AutoSize"), Boolean)
        Me.lblUntil.Dock = CType(resources.GetObject("lblUntil.Dock"), System.Windows.Forms.DockStyle)
        Me.lblUntil.Enabled = CType(resources.GetObject("lblUntil.Enabled"), Boolean)
        Me.lblUntil.Font = CType(resources.GetObject("lblUntil.Font"), System.Drawing.Font)
        Me.lblUntil.Image = CType(resources.GetObject("lblUntil.Image"), System.Drawing.Image)
        Me.lblUntil.ImageAlign = CType(resources.GetObject("lblUntil.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblUntil.ImageIndex = CType(resources.GetObject("lblUntil.ImageIndex"), Integer)
        Me.lblUntil.ImeMode = CType(resources.GetObject("lblUntil.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblUntil.Location = CType(resources.GetObject("lblUntil.Location"), System.Drawing.Point)
        Me.lblUntil.Name = "lblUntil"
        Me.lblUntil.RightToLeft = CType(resources.GetObject("lblUntil.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblUntil.Size = CType(resources.GetObject("lblUntil.Size"), System.Drawing.Size)
        Me.lblUntil.TabIndex = CType(resources.GetObject("lblUntil.TabIndex"), Integer)
        Me.lblUntil.Text = resources.GetString("lblUntil.Text")
        Me.lblUntil.TextAlign = CType(resources.GetObject("lblUntil.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblUntil.Visible = CType(resources.GetObject("lblUntil.Visible"), Boolean)
        '
        'cboFrom
        '
        Me.cboFrom.AccessibleDescription = resources.GetString("cboFrom.AccessibleDescription")
        Me.cboFrom.AccessibleName = resources.GetString("cboFrom.AccessibleName")
        Me.cboFrom.Anchor = CType(resources.GetObject("cboFrom.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cboFrom.BackgroundImage = CType(resources.GetObject("cboFrom.BackgroundImage"), System.Drawing.Image)
        Me.cboFrom.Dock = CType(resources.GetObject("cboFrom.Dock"), System.Windows.Forms.DockStyle)
        Me.cboFrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFrom.Enabled = CType(resources.GetObject("cboFrom.Enabled"), Boolean)
        Me.cboFrom.Font = CType(resources.GetObject("cboFrom.Font"), System.Drawing.Font)
        Me.cboFrom.ImeMode = CType(resources.GetObject("cboFrom.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cboFrom.IntegralHeight = CType(resources.GetObject("cboFrom.IntegralHeight"), Boolean)
        Me.cboFrom.ItemHeight = CType(resources.GetObject("cboFrom.ItemHeight"), Integer)
        Me.cboFrom.Location = CType(resources.GetObject("cboFrom.Location"), System.Drawing.Point)
        Me.cboFrom.MaxDropDownItems = CType(resources.GetObject("cboFrom.MaxDropDownItems"), Integer)
        Me.cboFrom.MaxLength = CType(resources.GetObject("cboFrom.MaxLength"), Integer)
        Me.cboFrom.Name = "cboFrom"
        Me.cboFrom.RightToLeft = CType(resources.GetObject("cboFrom.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cboFrom.Size = CType(resources.GetObject("cboFrom.Size"), System.Drawing.Size)
        Me.cboFrom.TabIndex = CType(resources.GetObject("cboFrom.TabIndex"), Integer)
        Me.cboFrom.Text = resources.GetString("cboFrom.Text")
        Me.cboFrom.Visible = CType(resources.GetObject("cboFrom.Visible"), Boolean)
        '
        'chKinites
        '
        Me.chKinites.AccessibleDescription = resources.GetString("chKinites.AccessibleDescription")
        Me.chKinites.AccessibleName = resources.GetString("chKinites.AccessibleName")
        Me.chKinites.Anchor = CType(resources.GetObject("chKinites.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chKinites.Appearance = CType(resources.GetObject("chKinites.Appearance"), System.Windows.Forms.Appearance)
        Me.chKinites.BackgroundImage = CType(resources.GetObject("chKinites.BackgroundImage"), System.Drawing.Image)
        Me.chKinites.CheckAlign = CType(resources.GetObject("chKinites.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chKinites.Checked = True
        Me.chKinites.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chKinites.Dock = CType(resources.GetObject("chKinites.Dock"), System.Windows.Forms.DockStyle)
        Me.chKinites.Enabled = CType(resources.GetObject("chKinites.Enabled"), Boolean)
        Me.chKinites.FlatStyle = CType(resources.GetObject("chKinites.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chKinites.Font = CType(resources.GetObject("chKinites.Font"), System.Drawing.Font)
        Me.chKinites.Image = CType(resources.GetObject("chKinites.Image"), System.Drawing.Image)
        Me.chKinites.ImageAlign = CType(resources.GetObject("chKinites.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chKinites.ImageIndex = CType(resources.GetObject("chKinites.ImageIndex"), Integer)
        Me.chKinites.ImeMode = CType(resources.GetObject("chKinites.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chKinites.Location = CType(resources.GetObject("chKinites.Location"), System.Drawing.Point)
        Me.chKinites.Name = "chKinites"
        Me.chKinites.RightToLeft = CType(resources.GetObject("chKinites.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chKinites.Size = CType(resources.GetObject("chKinites.Size"), System.Drawing.Size)
        Me.chKinites.TabIndex = CType(resources.GetObject("chKinites.TabIndex"), Integer)
        Me.chKinites.Text = resources.GetString("chKinites.Text")
        Me.chKinites.TextAlign = CType(resources.GetObject("chKinites.TextAlign"), System.Drawing.ContentAlignment)
        Me.chKinites.Visible = CType(resources.GetObject("chKinites.Visible"), Boolean)
        '
        'chSimeiwseis
        '
        Me.chSimeiwseis.AccessibleDescription = resources.GetString("chSimeiwseis.AccessibleDescription")
        Me.chSimeiwseis.AccessibleName = resources.GetString("chSimeiwseis.AccessibleName")
        Me.chSimeiwseis.Anchor = CType(resources.GetObject("chSimeiwseis.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chSimeiwseis.Appearance = CType(resources.GetObject("chSimeiwseis.Appearance"), System.Windows.Forms.Appearance)
        Me.chSimeiwseis.BackgroundImage = CType(resources.GetObject("chSimeiwseis.BackgroundImage"), System.Drawing.Image)
        Me.chSimeiwseis.CheckAlign = CType(resources.GetObject("chSimeiwseis.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chSimeiwseis.Checked = True
        Me.chSimeiwseis.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chSimeiwseis.Dock = CType(resources.GetObject("chSimeiwseis.Dock"), System.Windows.Forms.DockStyle)
        Me.chSimeiwseis.Enabled = CType(resources.GetObject("chSimeiwseis.Enabled"), Boolean)
        Me.chSimeiwseis.FlatStyle = CType(resources.GetObject("chSimeiwseis.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chSimeiwseis.Font = CType(resources.GetObject("chSimeiwseis.Font"), System.Drawing.Font)
        Me.chSimeiwseis.Image = CType(resources.GetObject("chSimeiwseis.Image"), System.Drawing.Image)
        Me.chSimeiwseis.ImageAlign = CType(resources.GetObject("chSimeiwseis.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chSimeiwseis.ImageIndex = CType(resources.GetObject("chSimeiwseis.ImageIndex"), Integer)
        Me.chSimeiwseis.ImeMode = CType(resources.GetObject("chSimeiwseis.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chSimeiwseis.Location = CType(resources.GetObject("chSimeiwseis.Location"), System.Drawing.Point)
        Me.chSimeiwseis.Name = "chSimeiwseis"
        Me.chSimeiwseis.RightToLeft = CType(resources.GetObject("chSimeiwseis.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chSimeiwseis.Size = CType(resources.GetObject("chSimeiwseis.Size"), System.Drawing.Size)
        Me.chSimeiwseis.TabIndex = CType(resources.GetObject("chSimeiwseis.TabIndex"), Integer)
        Me.chSimeiwseis.Text = resources.GetString("chSimeiwseis.Text")
        Me.chSimeiwseis.TextAlign = CType(resources.GetObject("chSimeiwseis.TextAlign"), System.Drawing.ContentAlignment)
        Me.chSimeiwseis.Visible = CType(resources.GetObject("chSimeiwseis.Visible"), Boolean)
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = resources.GetString("Label2.AccessibleDescription")
        Me.Label2.AccessibleName = resources.GetString("Label2.AccessibleName")
        Me.Label2.Anchor = CType(resources.GetObject("Label2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = CType(resources.GetObject("Label2.AutoSize"), Boolean)
        Me.Label2.Dock = CType(resources.GetObject("Label2.Dock"), System.Windows.Forms.DockStyle)
        Me.Label2.Enabled = CType(resources.GetObject("Label2.Enabled"), Boolean)
        Me.Label2.Font = CType(resources.GetObject("Label2.Font"), System.Drawing.Font)
        Me.Label2.Image = CType(resources.GetObject("Label2.Image"), System.Drawing.Image)
        Me.Label2.ImageAlign = CType(resources.GetObject("Label2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label2.ImageIndex = CType(resources.GetObject("Label2.ImageIndex"), Integer)
        Me.Label2.ImeMode = CType(resources.GetObject("Label2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label2.Location = CType(resources.GetObject("Label2.Location"), System.Drawing.Point)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = CType(resources.GetObject("Label2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label2.Size = CType(resources.GetObject("Label2.Size"), System.Drawing.Size)
        Me.Label2.TabIndex = CType(resources.GetObject("Label2.TabIndex"), Integer)
        Me.Label2.Text = resources.GetString("Label2.Text")
        Me.Label2.TextAlign = CType(resources.GetObject("Label2.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label2.Visible = CType(resources.GetObject("Label2.Visible"), Boolean)
        '
        'chPagosmies
        '
        Me.chPagosmies.AccessibleDescription = resources.GetString("chPagosmies.AccessibleDescription")
        Me.chPagosmies.AccessibleName = resources.GetString("chPagosmies.AccessibleName")
        Me.chPagosmies.Anchor = CType(resources.GetObject("chPagosmies.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chPagosmies.Appearance = CType(resources.GetObject("chPagosmies.Appearance"), System.Windows.Forms.Appearance)
        Me.chPagosmies.BackgroundImage = CType(resources.GetObject("chPagosmies.BackgroundImage"), System.Drawing.Image)
        Me.chPagosmies.CheckAlign = CType(resources.GetObject("chPagosmies.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chPagosmies.Checked = True
        Me.chPagosmies.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chPagosmies.Dock = CType(resources.GetObject("chPagosmies.Dock"), System.Windows.Forms.DockStyle)
        Me.chPagosmies.Enabled = CType(resources.GetObject("chPagosmies.Enabled"), Boolean)
        Me.chPagosmies.FlatStyle = CType(resources.GetObject("chPagosmies.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chPagosmies.Font = CType(resources.GetObject("chPagosmies.Font"), System.Drawing.Font)
        Me.chPagosmies.Image = CType(resources.GetObject("chPagosmies.Image"), System.Drawing.Image)
        Me.chPagosmies.ImageAlign = CType(resources.GetObject("chPagosmies.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chPagosmies.ImageIndex = CType(resources.GetObject("chPagosmies.ImageIndex"), Integer)
        Me.chPagosmies.ImeMode = CType(resources.GetObject("chPagosmies.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chPagosmies.Location = CType(resources.GetObject("chPagosmies.Location"), System.Drawing.Point)
        Me.chPagosmies.Name = "chPagosmies"
        Me.chPagosmies.RightToLeft = CType(resources.GetObject("chPagosmies.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chPagosmies.Size = CType(resources.GetObject("chPagosmies.Size"), System.Drawing.Size)
        Me.chPagosmies.TabIndex = CType(resources.GetObject("chPagosmies.TabIndex"), Integer)
        Me.chPagosmies.Text = resources.GetString("chPagosmies.Text")
        Me.chPagosmies.TextAlign = CType(resources.GetObject("chPagosmies.TextAlign"), System.Drawing.ContentAlignment)
        Me.chPagosmies.Visible = CType(resources.GetObject("chPagosmies.Visible"), Boolean)
        '
        'chEthnikes
        '
        Me.chEthnikes.AccessibleDescription = resources.GetString("chEthnikes.AccessibleDescription")
        Me.chEthnikes.AccessibleName = resources.GetString("chEthnikes.AccessibleName")
        Me.chEthnikes.Anchor = CType(resources.GetObject("chEthnikes.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chEthnikes.Appearance = CType(resources.GetObject("chEthnikes.Appearance"), System.Windows.Forms.Appearance)
        Me.chEthnikes.BackgroundImage = CType(resources.GetObject("chEthnikes.BackgroundImage"), System.Drawing.Image)
        Me.chEthnikes.CheckAlign = CType(resources.GetObject("chEthnikes.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chEthnikes.Checked = True
        Me.chEthnikes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chEthnikes.Dock = CType(resources.GetObject("chEthnikes.Dock"), System.Windows.Forms.DockStyle)
        Me.chEthnikes.Enabled = CType(resources.GetObject("chEthnikes.Enabled"), Boolean)
        Me.chEthnikes.FlatStyle = CType(resources.GetObject("chEthnikes.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chEthnikes.Font = CType(resources.GetObject("chEthnikes.Font"), System.Drawing.Font)
        Me.chEthnikes.Image = CType(resources.GetObject("chEthnikes.Image"), System.Drawing.Image)
        Me.chEthnikes.ImageAlign = CType(resources.GetObject("chEthnikes.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chEthnikes.ImageIndex = CType(resources.GetObject("chEthnikes.ImageIndex"), Integer)
        Me.chEthnikes.ImeMode = CType(resources.GetObject("chEthnikes.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chEthnikes.Location = CType(resources.GetObject("chEthnikes.Location"), System.Drawing.Point)
        Me.chEthnikes.Name = "chEthnikes"
        Me.chEthnikes.RightToLeft = CType(resources.GetObject("chEthnikes.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chEthnikes.Size = CType(resources.GetObject("chEthnikes.Size"), System.Drawing.Size)
        Me.chEthnikes.TabIndex = CType(resources.GetObject("chEthnikes.TabIndex"), Integer)
        Me.chEthnikes.Text = resources.GetString("chEthnikes.Text")
        Me.chEthnikes.TextAlign = CType(resources.GetObject("chEthnikes.TextAlign"), System.Drawing.ContentAlignment)
        Me.chEthnikes.Visible = CType(resources.GetObject("chEthnikes.Visible"), Boolean)
        '
        'chThriskeftikes
        '
        Me.chThriskeftikes.AccessibleDescription = resources.GetString("chThriskeftikes.AccessibleDescription")
        Me.chThriskeftikes.AccessibleName = resources.GetString("chThriskeftikes.AccessibleName")
        Me.chThriskeftikes.Anchor = CType(resources.GetObject("chThriskeftikes.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chThriskeftikes.Appearance = CType(resources.GetObject("chThriskeftikes.Appearance"), System.Windows.Forms.Appearance)
        Me.chThriskeftikes.BackgroundImage = CType(resources.GetObject("chThriskeftikes.BackgroundImage"), System.Drawing.Image)
        Me.chThriskeftikes.CheckAlign = CType(resources.GetObject("chThriskeftikes.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chThriskeftikes.Checked = True
        Me.chThriskeftikes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chThriskeftikes.Dock = CType(resources.GetObject("chThriskeftikes.Dock"), System.Windows.Forms.DockStyle)
        Me.chThriskeftikes.Enabled = CType(resources.GetObject("chThriskeftikes.Enabled"), Boolean)
        Me.chThriskeftikes.FlatStyle = CType(resources.GetObject("chThriskeftikes.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chThriskeftikes.Font = CType(resources.GetObject("chThriskeftikes.Font"), System.Drawing.Font)
        Me.chThriskeftikes.Image = CType(resources.GetObject("chThriskeftikes.Image"), System.Drawing.Image)
        Me.chThriskeftikes.ImageAlign = CType(resources.GetObject("chThriskeftikes.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chThriskeftikes.ImageIndex = CType(resources.GetObject("chThriskeftikes.ImageIndex"), Integer)
        Me.chThriskeftikes.ImeMode = CType(resources.GetObject("chThriskeftikes.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chThriskeftikes.Location = CType(resources.GetObject("chThriskeftikes.Location"), System.Drawing.Point)
        Me.chThriskeftikes.Name = "chThriskeftikes"
        Me.chThriskeftikes.RightToLeft = CType(resources.GetObject("chThriskeftikes.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chThriskeftikes.Size = CType(resources.GetObject("chThriskeftikes.Size"), System.Drawing.Size)
        Me.chThriskeftikes.TabIndex = CType(resources.GetObject("chThriskeftikes.TabIndex"), Integer)
        Me.chThriskeftikes.Text = resources.GetString("chThriskeftikes.Text")
        Me.chThriskeftikes.TextAlign = CType(resources.GetObject("chThriskeftikes.TextAlign"), System.Drawing.ContentAlignment)
        Me.chThriskeftikes.Visible = CType(resources.GetObject("chThriskeftikes.Visible"), Boolean)
        '
        'chOnomastikes
        '
        Me.chOnomastikes.AccessibleDescription = resources.GetString("chOnomastikes.AccessibleDescription")
        Me.chOnomastikes.AccessibleName = resources.GetString("chOnomastikes.AccessibleName")
        Me.chOnomastikes.Anchor = CType(resources.GetObject("chOnomastikes.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chOnomastikes.Appearance = CType(resources.GetObject("chOnomastikes.Appearance"), System.Windows.Forms.Appearance)
        Me.chOnomastikes.BackgroundImage = CType(resources.GetObject("chOnomastikes.BackgroundImage"), System.Drawing.Image)
        Me.chOnomastikes.CheckAlign = CType(resources.GetObject("chOnomastikes.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chOnomastikes.Checked = True
        Me.chOnomastikes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chOnomastikes.Dock = CType(resources.GetObject("chOnomastikes.Dock"), System.Windows.Forms.DockStyle)
        Me.chOnomastikes.Enabled = CType(resources.GetObject("chOnomastikes.Enabled"), Boolean)
        Me.chOnomastikes.FlatStyle = CType(resources.GetObject("chOnomastikes.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chOnomastikes.Font = CType(resources.GetObject("chOnomastikes.Font"), System.Drawing.Font)
        Me.chOnomastikes.Image = CType(resources.GetObject("chOnomastikes.Image"), System.Drawing.Image)
        Me.chOnomastikes.ImageAlign = CType(resources.GetObject("chOnomastikes.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chOnomastikes.ImageIndex = CType(resources.GetObject("chOnomastikes.ImageIndex"), Integer)
        Me.chOnomastikes.ImeMode = CType(resources.GetObject("chOnomastikes.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chOnomastikes.Location = CType(resources.GetObject("chOnomastikes.Location"), System.Drawing.Point)
        Me.chOnomastikes.Name = "chOnomastikes"
        Me.chOnomastikes.RightToLeft = CType(resources.GetObject("chOnomastikes.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chOnomastikes.Size = CType(resources.GetObject("chOnomastikes.Size"), System.Drawing.Size)
        Me.chOnomastikes.TabIndex = CType(resources.GetObject("chOnomastikes.TabIndex"), Integer)
        Me.chOnomastikes.Text = resources.GetString("chOnomastikes.Text")
        Me.chOnomastikes.TextAlign = CType(resources.GetObject("chOnomastikes.TextAlign"), System.Drawing.ContentAlignment)
        Me.chOnomastikes.Visible = CType(resources.GetObject("chOnomastikes.Visible"), Boolean)
        '
        'btnTransfer
        '
        Me.btnTransfer.AccessibleDescription = resources.GetString("btnTransfer.AccessibleDescription")
        Me.btnTransfer.AccessibleName = resources.GetString("btnTransfer.AccessibleName")
        Me.btnTransfer.Anchor = CType(resources.GetObject("btnTransfer.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnTransfer.BackgroundImage = CType(resources.GetObject("btnTransfer.BackgroundImage"), System.Drawing.Image)
        Me.btnTransfer.Dock = CType(resources.GetObject("btnTransfer.Dock"), System.Windows.Forms.DockStyle)
        Me.btnTransfer.Enabled = CType(resources.GetObject("btnTransfer.Enabled"), Boolean)
        Me.btnTransfer.FlatStyle = CType(resources.GetObject("btnTransfer.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnTransfer.Font = CType(resources.GetObject("btnTransfer.Font"), System.Drawing.Font)
        Me.btnTransfer.Image = CType(resources.GetObject("btnTransfer.Image"), System.Drawing.Image)
        Me.btnTransfer.ImageAlign = CType(resources.GetObject("btnTransfer.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnTransfer.ImageIndex = CType(resources.GetObject("btnTransfer.ImageIndex"), Integer)
        Me.btnTransfer.ImeMode = CType(resources.GetObject("btnTransfer.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnTransfer.Location = CType(resources.GetObject("btnTransfer.Location"), System.Drawing.Point)
        Me.btnTransfer.Name = "btnTransfer"
        Me.btnTransfer.RightToLeft = CType(resources.GetObject("btnTransfer.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnTransfer.Size = CType(resources.GetObject("btnTransfer.Size"), System.Drawing.Size)
        Me.btnTransfer.TabIndex = CType(resources.GetObject("btnTransfer.TabIndex"), Integer)
        Me.btnTransfer.Text = resources.GetString("btnTransfer.Text")
        Me.btnTransfer.TextAlign = CType(resources.GetObject("btnTransfer.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnTransfer.Visible = CType(resources.GetObject("btnTransfer.Visible"), Boolean)
        '
        'lblFrom
        '
        Me.lblFrom.AccessibleDescription = resources.GetString("lblFrom.AccessibleDescription")
        Me.lblFrom.AccessibleName = resources.GetString("lblFrom.AccessibleName")
        Me.lblFrom.Anchor = CType(resources.GetObject("lblFrom.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblFrom.AutoSize = CType(resources.GetObject("lblFrom.AutoSize"), Boolean)
        Me.lblFrom.Dock = CType(resources.GetObject("lblFrom.Dock"), System.Windows.Forms.DockStyle)
        Me.lblFrom.Enabled = CType(resources.GetObject("lblFrom.Enabled"), Boolean)
        Me.lblFrom.Font = CType(resources.GetObject("lblFrom.Font"), System.Drawing.Font)
        Me.lblFrom.Image = CType(resources.GetObject("lblFrom.Image"), System.Drawing.Image)
        Me.lblFrom.ImageAlign = CType(resources.GetObject("lblFrom.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblFrom.ImageIndex = CType(resources.GetObject("lblFrom.ImageIndex"), Integer)
        Me.lblFrom.ImeMode = CType(resources.GetObject("lblFrom.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblFrom.Location = CType(resources.GetObject("lblFrom.Location"), System.Drawing.Point)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.RightToLeft = CType(resources.GetObject("lblFrom.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblFrom.Size = CType(resources.GetObject("lblFrom.Size"), System.Drawing.Size)
        Me.lblFrom.TabIndex = CType(resources.GetObject("lblFrom.TabIndex"), Integer)
        Me.lblFrom.Text = resources.GetString("lblFrom.Text")
        Me.lblFrom.TextAlign = CType(resources.GetObject("lblFrom.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblFrom.Visible = CType(resources.GetObject("lblFrom.Visible"), Boolean)
        '
        'lblPercent
        '
        Me.lblPercent.AccessibleDescription = resources.GetString("lblPercent.AccessibleDescription")
        Me.lblPercent.AccessibleName = resources.GetString("lblPercent.AccessibleName")
        Me.lblPercent.Anchor = CType(resources.GetObject("lblPercent.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblPercent.AutoSize = CType(resources.GetObject("lblPercent.AutoSize"), Boolean)
        Me.lblPercent.Dock = CType(resources.GetObject("lblPercent.Dock"), System.Windows.Forms.DockStyle)
        Me.lblPercent.Enabled = CType(resources.GetObject("lblPercent.Enabled"), Boolean)
        Me.lblPercent.Font = CType(resources.GetObject("lblPercent.Font"), System.Drawing.Font)
        Me.lblPercent.Image = CType(resources.GetObject("lblPercent.Image"), System.Drawing.Image)
        Me.lblPercent.ImageAlign = CType(resources.GetObject("lblPercent.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblPercent.ImageIndex = CType(resources.GetObject("lblPercent.ImageIndex"), Integer)
        Me.lblPercent.ImeMode = CType(resources.GetObject("lblPercent.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblPercent.Location = CType(resources.GetObject("lblPercent.Location"), System.Drawing.Point)
        Me.lblPercent.Name = "lblPercent"
        Me.lblPercent.RightToLeft = CType(resources.GetObject("lblPercent.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblPercent.Size = CType(resources.GetObject("lblPercent.Size"), System.Drawing.Size)
        Me.lblPercent.TabIndex = CType(resources.GetObject("lblPercent.TabIndex"), Integer)
        Me.lblPercent.Text = resources.GetString("lblPercent.Text")
        Me.lblPercent.TextAlign = CType(resources.GetObject("lblPercent.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblPercent.Visible = CType(resources.GetObject("lblPercent.Visible"), Boolean)
        '
        'GroupBox3
        '
        Me.GroupBox3.AccessibleDescription = resources.GetString("GroupBox3.AccessibleDescription")
        Me.GroupBox3.AccessibleName = resources.GetString("GroupBox3.AccessibleName")
        Me.GroupBox3.Anchor = CType(resources.GetObject("GroupBox3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.BackgroundImage = CType(resources.GetObject("GroupBox3.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox3.Controls.Add(Me.Panel1)
        Me.GroupBox3.Dock = CType(resources.GetObject("GroupBox3.Dock"), System.Windows.Forms.DockStyle)
        Me.GroupBox3.Enabled = CType(resources.GetObject("GroupBox3.Enabled"), Boolean)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox3.Font = CType(resources.GetObject("GroupBox3.Font"), System.Drawing.Font)
        Me.GroupBox3.ImeMode = CType(resources.GetObject("GroupBox3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GroupBox3.Location = CType(resources.GetObject("GroupBox3.Location"), System.Drawing.Point)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = CType(resources.GetObject("GroupBox3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GroupBox3.Size = CType(resources.GetObject("GroupBox3.Size"), System.Drawing.Size)
        Me.GroupBox3.TabIndex = CType(resources.GetObject("GroupBox3.TabIndex"), Integer)
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = resources.GetString("GroupBox3.Text")
        Me.GroupBox3.Visible = CType(resources.GetObject("GroupBox3.Visible"), Boolean)
        '
        'Panel1
        '
        Me.Panel1.AccessibleDescription = resources.GetString("Panel1.AccessibleDescription")
        Me.Panel1.AccessibleName = resources.GetString("Panel1.AccessibleName")
        Me.Panel1.Anchor = CType(resources.GetObject("Panel1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = CType(resources.GetObject("Panel1.AutoScroll"), Boolean)
        Me.Panel1.AutoScrollMargin = CType(resources.GetObject("Panel1.AutoScrollMargin"), System.Drawing.Size)
        Me.Panel1.AutoScrollMinSize = CType(resources.GetObject("Panel1.AutoScrollMinSize"), System.Drawing.Size)
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.Controls.Add(Me.lblVersion)
        Me.Panel1.Controls.Add(Me.txtDataDesc)
        Me.Panel1.Controls.Add(Me.cboDatabase)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.cboLanguage)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.cboKinites)
        Me.Panel1.Controls.Add(Me.cboSimeiwseis)
        Me.Panel1.Controls.Add(Me.cboPagosmies)
        Me.Panel1.Controls.Add(Me.cboEthnikes)
        Me.Panel1.Controls.Add(Me.cboThriskeftikes)
        Me.Panel1.Controls.Add(Me.cboOnomastikes)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.chTray)
        Me.Panel1.Dock = CType(resources.GetObject("Panel1.Dock"), System.Windows.Forms.DockStyle)
        Me.Panel1.Enabled = CType(resources.GetObject("Panel1.Enabled"), Boolean)
        Me.Panel1.Font = CType(resources.GetObject("Panel1.Font"), System.Drawing.Font)
        Me.Panel1.ImeMode = CType(resources.GetObject("Panel1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Panel1.Location = CType(resources.GetObject("Panel1.Location"), System.Drawing.Point)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.RightToLeft = CType(resources.GetObject("Panel1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Panel1.Size = CType(resources.GetObject("Panel1.Size"), System.Drawing.Size)
        Me.Panel1.TabIndex = CType(resources.GetObject("Panel1.TabIndex"), Integer)
        Me.Panel1.Text = resources.GetString("Panel1.Text")
        Me.Panel1.Visible = CType(resources.GetObject("Panel1.Visible"), Boolean)
        '
        'lblVersion
        '
        Me.lblVersion.AccessibleDescription = resources.GetString("lblVersion.AccessibleDescription")
        Me.lblVersion.AccessibleName = resources.GetString("lblVersion.AccessibleName")
        Me.lblVersion.Anchor = CType(resources.GetObject("lblVersion.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblVersion.AutoSize = CType(resources.GetObject("lblVersion.AutoSize"), Boolean)
        Me.lblVersion.Dock = CType(resources.GetObject("lblVersion.Dock"), System.Windows.Forms.DockStyle)
        Me.lblVersion.Enabled = CType(resources.GetObject("lblVersion.Enabled"), Boolean)
        Me.lblVersion.Font = CType(resources.GetObject("lblVersion.Font"), System.Drawing.Font)
        Me.lblVersion.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblVersion.Image = CType(resources.GetObject("lblVersion.Image"), System.Drawing.Image)
        Me.lblVersion.ImageAlign = CType(resources.GetObject("lblVersion.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblVersion.ImageIndex = CType(resources.GetObject("lblVersion.ImageIndex"), Integer)
        Me.lblVersion.ImeMode = CType(resources.GetObject("lblVersion.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblVersion.Location = CType(resources.GetObject("lblVersion.Location"), System.Drawing.Point)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.RightToLeft = CType(resources.GetObject("lblVersion.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblVersion.Size = CType(resources.GetObject("lblVersion.Size"), System.Drawing.Size)
        Me.lblVersion.TabIndex = CType(resources.GetObject("lblVersion.TabIndex"), Integer)
        Me.lblVersion.Text = resources.GetString("lblVersion.Text")
        Me.lblVersion.TextAlign = CType(resources.GetObject("lblVersion.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblVersion.Visible = CType(resources.GetObject("lblVersion.Visible"), Boolean)
        '
        'txtDataDesc
        '
        Me.txtDataDesc.AccessibleDescription = resources.GetString("txtDataDesc.AccessibleDescription")
        Me.txtDataDesc.AccessibleName = resources.GetString("txtDataDesc.AccessibleName")
        Me.txtDataDesc.Anchor = CType(resources.GetObject("txtDataDesc.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtDataDesc.AutoSize = CType(resources.GetObject("txtDataDesc.AutoSize"), Boolean)
        Me.txtDataDesc.BackColor = System.Drawing.SystemColors.Control
        Me.txtDataDesc.BackgroundImage = CType(resources.GetObject("txtDataDesc.BackgroundImage"), System.Drawing.Image)
        Me.txtDataDesc.Dock = CType(resources.GetObject("txtDataDesc.Dock"), System.Windows.Forms.DockStyle)
        Me.txtDataDesc.Enabled = CType(resources.GetObject("txtDataDesc.Enabled"), Boolean)
        Me.txtDataDesc.Font = CType(resources.GetObject("txtDataDesc.Font"), System.Drawing.Font)
        Me.txtDataDesc.ImeMode = CType(resources.GetObject("txtDataDesc.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtDataDesc.Location = CType(resources.GetObject("txtDataDesc.Location"), System.Drawing.Point)
        Me.txtDataDesc.MaxLength = CType(resources.GetObject("txtDataDesc.MaxLength"), Integer)
        Me.txtDataDesc.Multiline = CType(resources.GetObject("txtDataDesc.Multiline"), Boolean)
        Me.txtDataDesc.Name = "txtDataDesc"
        Me.txtDataDesc.PasswordChar = CType(resources.GetObject("txtDataDesc.PasswordChar"), Char)
        Me.txtDataDesc.RightToLeft = CType(resources.GetObject("txtDataDesc.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtDataDesc.ScrollBars = CType(resources.GetObject("txtDataDesc.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtDataDesc.Size = CType(resources.GetObject("txtDataDesc.Size"), System.Drawing.Size)
        Me.txtDataDesc.TabIndex = CType(resources.GetObject("txtDataDesc.TabIndex"), Integer)
        Me.txtDataDesc.Text = resources.GetString("txtDataDesc.Text")
        Me.txtDataDesc.TextAlign = CType(resources.GetObject("txtDataDesc.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtDataDesc.Visible = CType(resources.GetObject("txtDataDesc.Visible"), Boolean)
        Me.txtDataDesc.WordWrap = CType(resources.GetObject("txtDataDesc.WordWrap"), Boolean)
        '
        'cboDatabase
        '
        Me.cboDatabase.AccessibleDescription = resources.GetString("cboDatabase.AccessibleDescription")
        Me.cboDatabase.AccessibleName = resources.GetString("cboDatabase.AccessibleName")
        Me.cboDatabase.Anchor = CType(resources.GetObject("cboDatabase.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cboDatabase.BackgroundImage = CType(resources.GetObject("cboDatabase.BackgroundImage"), System.Drawing.Image)
        Me.cboDatabase.Dock = CType(resources.GetObject("cboDatabase.Dock"), System.Windows.Forms.DockStyle)
        Me.cboDatabase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDatabase.Enabled = CType(resources.GetObject("cboDatabase.Enabled"), Boolean)
        Me.cboDatabase.Font = CType(resources.GetObject("cboDatabase.Font"), System.Drawing.Font)
        Me.cboDatabase.ImeMode = CType(resources.GetObject("cboDatabase.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cboDatabase.IntegralHeight = CType(resources.GetObject("cboDatabase.IntegralHeight"), Boolean)
        Me.cboDatabase.ItemHeight = CType(resources.GetObject("cboDatabase.ItemHeight"), Integer)
        Me.cboDatabase.Location = CType(resources.GetObject("cboDatabase.Location"), System.Drawing.Point)
        Me.cboDatabase.MaxDropDownItems = CType(resources.GetObject("cboDatabase.MaxDropDownItems"), Integer)
        Me.cboDatabase.MaxLength = CType(resources.GetObject("cboDatabase.MaxLength"), Integer)
        Me.cboDatabase.Name = "cboDatabase"
        Me.cboDatabase.RightToLeft = CType(resources.GetObject("cboDatabase.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cboDatabase.Size = CType(resources.GetObject("cboDatabase.Size"), System.Drawing.Size)
        Me.cboDatabase.TabIndex = CType(resources.GetObject("cboDatabase.TabIndex"), Integer)
        Me.cboDatabase.Text = resources.GetString("cboDatabase.Text")
        Me.cboDatabase.Visible = CType(resources.GetObject("cboDatabase.Visible"), Boolean)
        '
        'Label11
        '
        Me.Label11.AccessibleDescription = resources.GetString("Label11.AccessibleDescription")
        Me.Label11.AccessibleName = resources.GetString("Label11.AccessibleName")
        Me.Label11.Anchor = CType(resources.GetObject("Label11.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = CType(resources.GetObject("Label11.AutoSize"), Boolean)
        Me.Label11.Dock = CType(resources.GetObject("Label11.Dock"), System.Windows.Forms.DockStyle)
        Me.Label11.Enabled = CType(resources.GetObject("Label11.Enabled"), Boolean)
        Me.Label11.Font = CType(resources.GetObject("Label11.Font"), System.Drawing.Font)
        Me.Label11.Image = CType(resources.GetObject("Label11.Image"), System.Drawing.Image)
        Me.Label11.ImageAlign = CType(resources.GetObject("Label11.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label11.ImageIndex = CType(resources.GetObject("Label11.ImageIndex"), Integer)
        Me.Label11.ImeMode = CType(resources.GetObject("Label11.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label11.Location = CType(resources.GetObject("Label11.Location"), System.Drawing.Point)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = CType(resources.GetObject("Label11.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label11.Size = CType(resources.GetObject("Label11.Size"), System.Drawing.Size)
        Me.Label11.TabIndex = CType(resources.GetObject("Label11.TabIndex"), Integer)
        Me.Label11.Text = resources.GetString("Label11.Text")
        Me.Label11.TextAlign = CType(resources.GetObject("Label11.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label11.Visible = CType(resources.GetObject("Label11.Visible"), Boolean)
        '
        'cboLanguage
        '
        Me.cboLanguage.AccessibleDescription = resources.GetString("cboLanguage.AccessibleDescription")
        Me.cboLanguage.AccessibleName = resources.GetString("cboLanguage.AccessibleName")
        Me.cboLanguage.Anchor = CType(resources.GetObject("cboLanguage.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cboLanguage.BackgroundImage = CType(resources.GetObject("cboLanguage.BackgroundImage"), System.Drawing.Image)
        Me.cboLanguage.Dock = CType(resources.GetObject("cboLanguage.Dock"), System.Windows.Forms.DockStyle)
        Me.cboLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLanguage.Enabled = CType(resources.GetObject("cboLanguage.Enabled"), Boolean)
        Me.cboLanguage.Font = CType(resources.GetObject("cboLanguage.Font"), System.Drawing.Font)
        Me.cboLanguage.ImeMode = CType(resources.GetObject("cboLanguage.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cboLanguage.IntegralHeight = CType(resources.GetObject("cboLanguage.IntegralHeight"), Boolean)
        Me.cboLanguage.ItemHeight = CType(resources.GetObject("cboLanguage.ItemHeight"), Integer)
        Me.cboLanguage.Location = CType(resources.GetObject("cboLanguage.Location"), System.Drawing.Point)
        Me.cboLanguage.MaxDropDownItems = CType(resources.GetObject("cboLanguage.MaxDropDownItems"), Integer)
        Me.cboLanguage.MaxLength = CType(resources.GetObject("cboLanguage.MaxLength"), Integer)
        Me.cboLanguage.Name = "cboLanguage"
        Me.cboLanguage.RightToLeft = CType(resources.GetObject("cboLanguage.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cboLanguage.Size = CType(resources.GetObject("cboLanguage.Size"), System.Drawing.Size)
        Me.cboLanguage.TabIndex = CType(resources.GetObject("cboLanguage.TabIndex"), Integer)
        Me.cboLanguage.Text = resources.GetString("cboLanguage.Text")
        Me.cboLanguage.Visible = CType(resources.GetObject("cboLanguage.Visible"), Boolean)
        '
        'Label10
        '
        Me.Label10.AccessibleDescription = resources.GetString("Label10.AccessibleDescription")
        Me.Label10.AccessibleName = resources.GetString("Label10.AccessibleName")
        Me.Label10.Anchor = CType(resources.GetObject("Label10.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = CType(resources.GetObject("Label10.AutoSize"), Boolean)
        Me.Label10.Dock = CType(resources.GetObject("Label10.Dock"), System.Windows.Forms.DockStyle)
        Me.Label10.Enabled = CType(resources.GetObject("Label10.Enabled"), Boolean)
        Me.Label10.Font = CType(resources.GetObject("Label10.Font"), System.Drawing.Font)
        Me.Label10.Image = CType(resources.GetObject("Label10.Image"), System.Drawing.Image)
        Me.Label10.ImageAlign = CType(resources.GetObject("Label10.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label10.ImageIndex = CType(resources.GetObject("Label10.ImageIndex"), Integer)
        Me.Label10.ImeMode = CType(resources.GetObject("Label10.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label10.Location = CType(resources.GetObject("Label10.Location"), System.Drawing.Point)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = CType(resources.GetObject("Label10.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label10.Size = CType(resources.GetObject("Label10.Size"), System.Drawing.Size)
        Me.Label10.TabIndex = CType(resources.GetObject("Label10.TabIndex"), Integer)
        Me.Label10.Text = resources.GetString("Label10.Text")
        Me.Label10.TextAlign = CType(resources.GetObject("Label10.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label10.Visible = CType(resources.GetObject("Label10.Visible"), Boolean)
        '
        'Label9
        '
        Me.Label9.AccessibleDescription = resources.GetString("Label9.AccessibleDescription")
        Me.Label9.AccessibleName = resources.GetString("Label9.AccessibleName")
        Me.Label9.Anchor = CType(resources.GetObject("Label9.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = CType(resources.GetObject("Label9.AutoSize"), Boolean)
        Me.Label9.Dock = CType(resources.GetObject("Label9.Dock"), System.Windows.Forms.DockStyle)
        Me.Label9.Enabled = CType(resources.GetObject("Label9.Enabled"), Boolean)
        Me.Label9.Font = CType(resources.GetObject("Label9.Font"), System.Drawing.Font)
        Me.Label9.Image = CType(resources.GetObject("Label9.Image"), System.Drawing.Image)
        Me.Label9.ImageAlign = CType(resources.GetObject("Label9.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label9.ImageIndex = CType(resources.GetObject("Label9.ImageIndex"), Integer)
        Me.Label9.ImeMode = CType(resources.GetObject("Label9.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label9.Location = CType(resources.GetObject("Label9.Location"), System.Drawing.Point)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = CType(resources.GetObject("Label9.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label9.Size = CType(resources.GetObject("Label9.Size"), System.Drawing.Size)
        Me.Label9.TabIndex = CType(resources.GetObject("Label9.TabIndex"), Integer)
        Me.Label9.Text = resources.GetString("Label9.Text")
        Me.Label9.TextAlign = CType(resources.GetObject("Label9.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label9.Visible = CType(resources.GetObject("Label9.Visible"), Boolean)
        '
        'cboKinites
        '
        Me.cboKinites.AccessibleDescription = resources.GetString("cboKinites.AccessibleDescription")
        Me.cboKinites.AccessibleName = resources.GetString("cboKinites.AccessibleName")
        Me.cboKinites.Anchor = CType(resources.GetObject("cboKinites.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cboKinites.AutoScroll = CType(resources.GetObject("cboKinites.AutoScroll"), Boolean)
        Me.cboKinites.AutoScrollMargin = CType(resources.GetObject("cboKinites.AutoScrollMargin"), System.Drawing.Size)
        Me.cboKinites.AutoScrollMinSize = CType(resources.GetObject("cboKinites.AutoScrollMinSize"), System.Drawing.Size)
        Me.cboKinites.BackgroundImage = CType(resources.GetObject("cboKinites.BackgroundImage"), System.Drawing.Image)
        Me.cboKinites.ColorType = ColorPickerCombo.ColorPickerCombo.ColorEnum.KnownColors
        Me.cboKinites.Dock = CType(resources.GetObject("cboKinites.Dock"), System.Windows.Forms.DockStyle)
        Me.cboKinites.Enabled = CType(resources.GetObject("cboKinites.Enabled"), Boolean)
        Me.cboKinites.FocusStyle = ColorPickerCombo.ColorPickerCombo.FocusStyleEnum.None
        Me.cboKinites.Font = CType(resources.GetObject("cboKinites.Font"), System.Drawing.Font)
        Me.cboKinites.ImeMode = CType(resources.GetObject("cboKinites.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cboKinites.Location = CType(resources.GetObject("cboKinites.Location"), System.Drawing.Point)
        Me.cboKinites.Name = "cboKinites"
        Me.cboKinites.RightToLeft = CType(resources.GetObject("cboKinites.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cboKinites.SelectedColor = System.Drawing.Color.Empty
        Me.cboKinites.Size = CType(resources.GetObject("cboKinites.Size"), System.Drawing.Size)
        Me.cboKinites.TabIndex = CType(resources.GetObject("cboKinites.TabIndex"), Integer)
        Me.cboKinites.Visible = CType(resources.GetObject("cboKinites.Visible"), Boolean)
        '
        'cboSimeiwseis
        '
        Me.cboSimeiwseis.AccessibleDescription = resources.GetString("cboSimeiwseis.AccessibleDescription")
        Me.cboSimeiwseis.AccessibleName = resources.GetString("cboSimeiwseis.AccessibleName")
        Me.cboSimeiwseis.Anchor = CType(resources.GetObject("cboSimeiwseis.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cboSimeiwseis.AutoScroll = CType(resources.GetObject("cboSimeiwseis.AutoScroll"), Boolean)
        Me.cboSimeiwseis.AutoScrollMargin = CType(resources.GetObject("cboSimeiwseis.AutoScrollMargin"), System.Drawing.Size)
        Me.cboSimeiwseis.AutoScrollMinSize = CType(resources.GetObject("cboSimeiwseis.AutoScrollMinSize"), System.Drawing.Size)
        Me.cboSimeiwseis.BackgroundImage = CType(resources.GetObject("cboSimeiwseis.BackgroundImage"), System.Drawing.Image)
        Me.cboSimeiwseis.ColorType = ColorPickerCombo.ColorPickerCombo.ColorEnum.KnownColors
        Me.cboSimeiwseis.Dock = CType(resources.GetObject("cboSimeiwseis.Dock"), System.Windows.Forms.DockStyle)
        Me.cboSimeiwseis.Enabled = CType(resources.GetObject("cboSimeiwseis.Enabled"), Boolean)
        Me.cboSimeiwseis.FocusStyle = ColorPickerCombo.ColorPickerCombo.FocusStyleEnum.None
        Me.cboSimeiwseis.Font = CType(resources.GetObject("cboSimeiwseis.Font"), System.Drawing.Font)
        Me.cboSimeiwseis.ImeMode = CType(resources.GetObject("cboSimeiwseis.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cboSimeiwseis.Location = CType(resources.GetObject("cboSimeiwseis.Location"), System.Drawing.Point)
        Me.cboSimeiwseis.Name = "cboSimeiwseis"
        Me.cboSimeiwseis.RightToLeft = CType(resources.GetObject("cboSimeiwseis.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cboSimeiwseis.SelectedColor = System.Drawing.Color.Empty
        Me.cboSimeiwseis.Size = CType(resources.GetObject("cboSimeiwseis.Size"), System.Drawing.Size)
        Me.cboSimeiwseis.TabIndex = CType(resources.GetObject("cboSimeiwseis.TabIndex"), Integer)
        Me.cboSimeiwseis.Visible = CType(resources.GetObject("cboSimeiwseis.Visible"), Boolean)
        '
        'cboPagosmies
        '
        Me.cboPagosmies.AccessibleDescription = resources.GetString("cboPagosmies.AccessibleDescription")
        Me.cboPagosmies.AccessibleName = resources.GetString("cboPagosmies.AccessibleName")
        Me.cboPagosmies.Anchor = CType(resources.GetObject("cboPagosmies.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cboPagosmies.AutoScroll = CType(resources.GetObject("cboPagosmies.AutoScroll"), Boolean)
        Me.cboPagosmies.AutoScrollMargin = CType(resources.GetObject("cboPagosmies.AutoScrollMargin"), System.Drawing.Size)
        Me.cboPagosmies.AutoScrollMinSize = CType(resources.GetObject("cboPagosmies.AutoScrollMinSize"), System.Drawing.Size)
        Me.cboPagosmies.BackgroundImage = CType(resources.GetObject("cboPagosmies.BackgroundImage"), System.Drawing.Image)
        Me.cboPagosmies.ColorType = ColorPickerCombo.ColorPickerCombo.ColorEnum.KnownColors
        Me.cboPagosmies.Dock = CType(resources.GetObject("cboPagosmies.Dock"), System.Windows.Forms.DockStyle)
        Me.cboPagosmies.Enabled = CType(resources.GetObject("cboPagosmies.Enabled"), Boolean)
        Me.cboPagosmies.FocusStyle = ColorPickerCombo.ColorPickerCombo.FocusStyleEnum.None
        Me.cboPagosmies.Font = CType(resources.GetObject("cboPagosmies.Font"), System.Drawing.Font)
        Me.cboPagosmies.ImeMode = CType(resources.GetObject("cboPagosmies.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cboPagosmies.Location = CType(resources.GetObject("cboPagosmies.Location"), System.Drawing.Point)
        Me.cboPagosmies.Name = "cboPagosmies"
        Me.cboPagosmies.RightToLeft = CType(resources.GetObject("cboPagosmies.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cboPagosmies.SelectedColor = System.Drawing.Color.Empty
        Me.cboPagosmies.Size = CType(resources.GetObject("cboPagosmies.Size"), System.Drawing.Size)
        Me.cboPagosmies.TabIndex = CType(resources.GetObject("cboPagosmies.TabIndex"), Integer)
        Me.cboPagosmies.Visible = CType(resources.GetObject("cboPagosmies.Visible"), Boolean)
        '
        'cboEthnikes
        '
        Me.cboEthnikes.AccessibleDescription = resources.GetString("cboEthnikes.AccessibleDescription")
        Me.cboEthnikes.AccessibleName = resources.GetString("cboEthnikes.AccessibleName")
        Me.cboEthnikes.Anchor = CType(resources.GetObject("cboEthnikes.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cboEthnikes.AutoScroll = CType(resources.GetObject("cboEthnikes.AutoScroll"), Boolean)
        Me.cboEthnikes.AutoScrollMargin = CType(resources.GetObject("cboEthnikes.AutoScrollMargin"), System.Drawing.Size)
        Me.cboEthnikes.AutoScrollMinSize = CType(resources.GetObject("cboEthnikes.AutoScrollMinSize"), System.Drawing.Size)
        Me.cboEthnikes.BackgroundImage = CType(resources.GetObject("cboEthnikes.BackgroundImage"), System.Drawing.Image)
        Me.cboEthnikes.ColorType = ColorPickerCombo.ColorPickerCombo.ColorEnum.KnownColors
        Me.cboEthnikes.Dock = CType(resources.GetObject("cboEthnikes.Dock"), System.Windows.Forms.DockStyle)
        Me.cboEthnikes.Enabled = CType(resources.GetObject("cboEthnikes.Enabled"), Boolean)
        Me.cboEthnikes.FocusStyle = ColorPickerCombo.ColorPickerCombo.FocusStyleEnum.None
        Me.cboEthnikes.Font = CType(resources.GetObject("cboEthnikes.Font"), System.Drawing.Font)
        Me.cboEthnikes.ImeMode = CType(resources.GetObject("cboEthnikes.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cboEthnikes.Location = CType(resources.GetObject("cboEthnikes.Location"), System.Drawing.Point)
        Me.cboEthnikes.Name = "cboEthnikes"
        Me.cboEthnikes.RightToLeft = CType(resources.GetObject("cboEthnikes.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cboEthnikes.SelectedColor = System.Drawing.Color.Empty
        Me.cboEthnikes.Size = CType(resources.GetObject("cboEthnikes.Size"), System.Drawing.Size)
        Me.cboEthnikes.TabIndex = CType(resources.GetObject("cboEthnikes.TabIndex"), Integer)
        Me.cboEthnikes.Visible = CType(resources.GetObject("cboEthnikes.Visible"), Boolean)
        '
        'cboThriskeftikes
        '
        Me.cboThriskeftikes.AccessibleDescription = resources.GetString("cboThriskeftikes.AccessibleDescription")
        Me.cboThriskeftikes.AccessibleName = resources.GetString("cboThriskeftikes.AccessibleName")
        Me.cboThriskeftikes.Anchor = CType(resources.GetObject("cboThriskeftikes.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cboThriskeftikes.AutoScroll = CType(resources.GetObject("cboThriskeftikes.AutoScroll"), Boolean)
        Me.cboThriskeftikes.AutoScrollMargin = CType(resources.GetObject("cboThriskeftikes.AutoScrollMargin"), System.Drawing.Size)
        Me.cboThriskeftikes.AutoScrollMinSize = CType(resources.GetObject("cboThriskeftikes.AutoScrollMinSize"), System.Drawing.Size)
        Me.cboThriskeftikes.BackgroundImage = CType(resources.GetObject("cboThriskeftikes.BackgroundImage"), System.Drawing.Image)
        Me.cboThriskeftikes.ColorType = ColorPickerCombo.ColorPickerCombo.ColorEnum.KnownColors
        Me.cboThriskeftikes.Dock = CType(resources.GetObject("cboThriskeftikes.Dock"), System.Windows.Forms.DockStyle)
        Me.cboThriskeftikes.Enabled = CType(resources.GetObject("cboThriskeftikes.Enabled"), Boolean)
        Me.cboThriskeftikes.FocusStyle = ColorPickerCombo.ColorPickerCombo.FocusStyleEnum.None
        Me.cboThriskeftikes.Font = CType(resources.GetObject("cboThriskeftikes.Font"), System.Drawing.Font)
        Me.cboThriskeftikes.ImeMode = CType(resources.GetObject("cboThriskeftikes.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cboThriskeftikes.Location = CType(resources.GetObject("cboThriskeftikes.Location"), System.Drawing.Point)
        Me.cboThriskeftikes.Name = "cboThriskeftikes"
        Me.cboThriskeftikes.RightToLeft = CType(resources.GetObject("cboThriskeftikes.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cboThriskeftikes.SelectedColor = System.Drawing.Color.Empty
        Me.cboThriskeftikes.Size = CType(resources.GetObject("cboThriskeftikes.Size"), System.Drawing.Size)
        Me.cboThriskeftikes.TabIndex = CType(resources.GetObject("cboThriskeftikes.TabIndex"), Integer)
        Me.cboThriskeftikes.Visible = CType(resources.GetObject("cboThriskeftikes.Visible"), Boolean)
        '
        'cboOnomastikes
        '
        Me.cboOnomastikes.AccessibleDescription = resources.GetString("cboOnomastikes.AccessibleDescription")
        Me.cboOnomastikes.AccessibleName = resources.GetString("cboOnomastikes.AccessibleName")
        Me.cboOnomastikes.Anchor = CType(resources.GetObject("cboOnomastikes.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cboOnomastikes.AutoScroll = CType(resources.GetObject("cboOnomastikes.AutoScroll"), Boolean)
        Me.cboOnomastikes.AutoScrollMargin = CType(resources.GetObject("cboOnomastikes.AutoScrollMargin"), System.Drawing.Size)
        Me.cboOnomastikes.AutoScrollMinSize = CType(resources.GetObject("cboOnomastikes.AutoScrollMinSize"), System.Drawing.Size)
        Me.cboOnomastikes.BackgroundImage = CType(resources.GetObject("cboOnomastikes.BackgroundImage"), System.Drawing.Image)
        Me.cboOnomastikes.ColorType = ColorPickerCombo.ColorPickerCombo.ColorEnum.KnownColors
        Me.cboOnomastikes.Dock = CType(resources.GetObject("cboOnomastikes.Dock"), System.Windows.Forms.DockStyle)
        Me.cboOnomastikes.Enabled = CType(resources.GetObject("cboOnomastikes.Enabled"), Boolean)
        Me.cboOnomastikes.FocusStyle = ColorPickerCombo.ColorPickerCombo.FocusStyleEnum.None
        Me.cboOnomastikes.Font = CType(resources.GetObject("cboOnomastikes.Font"), System.Drawing.Font)
        Me.cboOnomastikes.ImeMode = CType(resources.GetObject("cboOnomastikes.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cboOnomastikes.Location = CType(resources.GetObject("cboOnomastikes.Location"), System.Drawing.Point)
        Me.cboOnomastikes.Name = "cboOnomastikes"
        Me.cboOnomastikes.RightToLeft = CType(resources.GetObject("cboOnomastikes.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cboOnomastikes.SelectedColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(64, Byte), CType(0, Byte))
        Me.cboOnomastikes.Size = CType(resources.GetObject("cboOnomastikes.Size"), System.Drawing.Size)
        Me.cboOnomastikes.TabIndex = CType(resources.GetObject("cboOnomastikes.TabIndex"), Integer)
        Me.cboOnomastikes.Visible = CType(resources.GetObject("cboOnomastikes.Visible"), Boolean)
        '
        'Label8
        '
        Me.Label8.AccessibleDescription = resources.GetString("Label8.AccessibleDescription")
        Me.Label8.AccessibleName = resources.GetString("Label8.AccessibleName")
        Me.Label8.Anchor = CType(resources.GetObject("Label8.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = CType(resources.GetObject("Label8.AutoSize"), Boolean)
        Me.Label8.Dock = CType(resources.GetObject("Label8.Dock"), System.Windows.Forms.DockStyle)
        Me.Label8.Enabled = CType(resources.GetObject("Label8.Enabled"), Boolean)
        Me.Label8.Font = CType(resources.GetObject("Label8.Font"), System.Drawing.Font)
        Me.Label8.Image = CType(resources.GetObject("Label8.Image"), System.Drawing.Image)
        Me.Label8.ImageAlign = CType(resources.GetObject("Label8.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label8.ImageIndex = CType(resources.GetObject("Label8.ImageIndex"), Integer)
        Me.Label8.ImeMode = CType(resources.GetObject("Label8.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label8.Location = CType(resources.GetObject("Label8.Location"), System.Drawing.Point)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = CType(resources.GetObject("Label8.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label8.Size = CType(resources.GetObject("Label8.Size"), System.Drawing.Size)
        Me.Label8.TabIndex = CType(resources.GetObject("Label8.TabIndex"), Integer)
        Me.Label8.Text = resources.GetString("Label8.Text")
        Me.Label8.TextAlign = CType(resources.GetObject("Label8.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label8.Visible = CType(resources.GetObject("Label8.Visible"), Boolean)
        '
        'btnSave
        '
        Me.btnSave.AccessibleDescription = resources.GetString("btnSave.AccessibleDescription")
        Me.btnSave.AccessibleName = resources.GetString("btnSave.AccessibleName")
        Me.btnSave.Anchor = CType(resources.GetObject("btnSave.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnSave.BackgroundImage = CType(resources.GetObject("btnSave.BackgroundImage"), System.Drawing.Image)
        Me.btnSave.Dock = CType(resources.GetObject("btnSave.Dock"), System.Windows.Forms.DockStyle)
        Me.btnSave.Enabled = CType(resources.GetObject("btnSave.Enabled"), Boolean)
        Me.btnSave.FlatStyle = CType(resources.GetObject("btnSave.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnSave.Font = CType(resources.GetObject("btnSave.Font"), System.Drawing.Font)
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.ImageAlign = CType(resources.GetObject("btnSave.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnSave.ImageIndex = CType(resources.GetObject("btnSave.ImageIndex"), Integer)
        Me.btnSave.ImeMode = CType(resources.GetObject("btnSave.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnSave.Location = CType(resources.GetObject("btnSave.Location"), System.Drawing.Point)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.RightToLeft = CType(resources.GetObject("btnSave.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnSave.Size = CType(resources.GetObject("btnSave.Size"), System.Drawing.Size)
        Me.btnSave.TabIndex = CType(resources.GetObject("btnSave.TabIndex"), Integer)
        Me.btnSave.Text = resources.GetString("btnSave.Text")
        Me.btnSave.TextAlign = CType(resources.GetObject("btnSave.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnSave.Visible = CType(resources.GetObject("btnSave.Visible"), Boolean)
        '
        'Label7
        '
        Me.Label7.AccessibleDescription = resources.GetString("Label7.AccessibleDescription")
        Me.Label7.AccessibleName = resources.GetString("Label7.AccessibleName")
        Me.Label7.Anchor = CType(resources.GetObject("Label7.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = CType(resources.GetObject("Label7.AutoSize"), Boolean)
        Me.Label7.Dock = CType(resources.GetObject("Label7.Dock"), System.Windows.Forms.DockStyle)
        Me.Label7.Enabled = CType(resources.GetObject("Label7.Enabled"), Boolean)
        Me.Label7.Font = CType(resources.GetObject("Label7.Font"), System.Drawing.Font)
        Me.Label7.Image = CType(resources.GetObject("Label7.Image"), System.Drawing.Image)
        Me.Label7.ImageAlign = CType(resources.GetObject("Label7.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label7.ImageIndex = CType(resources.GetObject("Label7.ImageIndex"), Integer)
        Me.Label7.ImeMode = CType(resources.GetObject("Label7.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label7.Location = CType(resources.GetObject("Label7.Location"), System.Drawing.Point)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = CType(resources.GetObject("Label7.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label7.Size = CType(resources.GetObject("Label7.Size"), System.Drawing.Size)
        Me.Label7.TabIndex = CType(resources.GetObject("Label7.TabIndex"), Integer)
        Me.Label7.Text = resources.GetString("Label7.Text")
        Me.Label7.TextAlign = CType(resources.GetObject("Label7.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label7.Visible = CType(resources.GetObject("Label7.Visible"), Boolean)
        '
        'Label6
        '
        Me.Label6.AccessibleDescription = resources.GetString("Label6.AccessibleDescription")
        Me.Label6.AccessibleName = resources.GetString("Label6.AccessibleName")
        Me.Label6.Anchor = CType(resources.GetObject("Label6.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = CType(resources.GetObject("Label6.AutoSize"), Boolean)
        Me.Label6.Dock = CType(resources.GetObject("Label6.Dock"), System.Windows.Forms.DockStyle)
        Me.Label6.Enabled = CType(resources.GetObject("Label6.Enabled"), Boolean)
        Me.Label6.Font = CType(resources.GetObject("Label6.Font"), System.Drawing.Font)
        Me.Label6.Image = CType(resources.GetObject("Label6.Image"), System.Drawing.Image)
        Me.Label6.ImageAlign = CType(resources.GetObject("Label6.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label6.ImageIndex = CType(resources.GetObject("Label6.ImageIndex"), Integer)
        Me.Label6.ImeMode = CType(resources.GetObject("Label6.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label6.Location = CType(resources.GetObject("Label6.Location"), System.Drawing.Point)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = CType(resources.GetObject("Label6.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label6.Size = CType(resources.GetObject("Label6.Size"), System.Drawing.Size)
        Me.Label6.TabIndex = CType(resources.GetObject("Label6.TabIndex"), Integer)
        Me.Label6.Text = resources.GetString("Label6.Text")
        Me.Label6.TextAlign = CType(resources.GetObject("Label6.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label6.Visible = CType(resources.GetObject("Label6.Visible"), Boolean)
        '
        'Label5
        '
        Me.Label5.AccessibleDescription = resources.GetString("Label5.AccessibleDescription")
        Me.Label5.AccessibleName = resources.GetString("Label5.AccessibleName")
        Me.Label5.Anchor = CType(resources.GetObject("Label5.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = CType(resources.GetObject("Label5.AutoSize"), Boolean)
        Me.Label5.Dock = CType(resources.GetObject("Label5.Dock"), System.Windows.Forms.DockStyle)
        Me.Label5.Enabled = CType(resources.GetObject("Label5.Enabled"), Boolean)
        Me.Label5.Font = CType(resources.GetObject("Label5.Font"), System.Drawing.Font)
        Me.Label5.Image = CType(resources.GetObject("Label5.Image"), System.Drawing.Image)
        Me.Label5.ImageAlign = CType(resources.GetObject("Label5.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label5.ImageIndex = CType(resources.GetObject("Label5.ImageIndex"), Integer)
        Me.Label5.ImeMode = CType(resources.GetObject("Label5.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label5.Location = CType(resources.GetObject("Label5.Location"), System.Drawing.Point)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = CType(resources.GetObject("Label5.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label5.Size = CType(resources.GetObject("Label5.Size"), System.Drawing.Size)
        Me.Label5.TabIndex = CType(resources.GetObject("Label5.TabIndex"), Integer)
        Me.Label5.Text = resources.GetString("Label5.Text")
        Me.Label5.TextAlign = CType(resources.GetObject("Label5.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label5.Visible = CType(resources.GetObject("Label5.Visible"), Boolean)
        '
        'Label4
        '
        Me.Label4.AccessibleDescription = resources.GetString("Label4.AccessibleDescription")
        Me.Label4.AccessibleName = resources.GetString("Label4.AccessibleName")
        Me.Label4.Anchor = CType(resources.GetObject("Label4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = CType(resources.GetObject("Label4.AutoSize"), Boolean)
        Me.Label4.Dock = CType(resources.GetObject("Label4.Dock"), System.Windows.Forms.DockStyle)
        Me.Label4.Enabled = CType(resources.GetObject("Label4.Enabled"), Boolean)
        Me.Label4.Font = CType(resources.GetObject("Label4.Font"), System.Drawing.Font)
        Me.Label4.Image = CType(resources.GetObject("Label4.Image"), System.Drawing.Image)
        Me.Label4.ImageAlign = CType(resources.GetObject("Label4.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label4.ImageIndex = CType(resources.GetObject("Label4.ImageIndex"), Integer)
        Me.Label4.ImeMode = CType(resources.GetObject("Label4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label4.Location = CType(resources.GetObject("Label4.Location"), System.Drawing.Point)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = CType(resources.GetObject("Label4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label4.Size = CType(resources.GetObject("Label4.Size"), System.Drawing.Size)
        Me.Label4.TabIndex = CType(resources.GetObject("Label4.TabIndex"), Integer)
        Me.Label4.Text = resources.GetString("Label4.Text")
        Me.Label4.TextAlign = CType(resources.GetObject("Label4.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label4.Visible = CType(resources.GetObject("Label4.Visible"), Boolean)
        '
        'Label3
        '
        Me.Label3.AccessibleDescription = resources.GetString("Label3.AccessibleDescription")
        Me.Label3.AccessibleName = resources.GetString("Label3.AccessibleName")
        Me.Label3.Anchor = CType(resources.GetObject("Label3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = CType(resources.GetObject("Label3.AutoSize"), Boolean)
        Me.Label3.Dock = CType(resources.GetObject("Label3.Dock"), System.Windows.Forms.DockStyle)
        Me.Label3.Enabled = CType(resources.GetObject("Label3.Enabled"), Boolean)
        Me.Label3.Font = CType(resources.GetObject("Label3.Font"), System.Drawing.Font)
        Me.Label3.Image = CType(resources.GetObject("Label3.Image"), System.Drawing.Image)
        Me.Label3.ImageAlign = CType(resources.GetObject("Label3.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label3.ImageIndex = CType(resources.GetObject("Label3.ImageIndex"), Integer)
        Me.Label3.ImeMode = CType(resources.GetObject("Label3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label3.Location = CType(resources.GetObject("Label3.Location"), System.Drawing.Point)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = CType(resources.GetObject("Label3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label3.Size = CType(resources.GetObject("Label3.Size"), System.Drawing.Size)
        Me.Label3.TabIndex = CType(resources.GetObject("Label3.TabIndex"), Integer)
        Me.Label3.Text = resources.GetString("Label3.Text")
        Me.Label3.TextAlign = CType(resources.GetObject("Label3.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label3.Visible = CType(resources.GetObject("Label3.Visible"), Boolean)
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = resources.GetString("Label1.AccessibleDescription")
        Me.Label1.AccessibleName = resources.GetString("Label1.AccessibleName")
        Me.Label1.Anchor = CType(resources.GetObject("Label1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = CType(resources.GetObject("Label1.AutoSize"), Boolean)
        Me.Label1.Dock = CType(resources.GetObject("Label1.Dock"), System.Windows.Forms.DockStyle)
        Me.Label1.Enabled = CType(resources.GetObject("Label1.Enabled"), Boolean)
        Me.Label1.Font = CType(resources.GetObject("Label1.Font"), System.Drawing.Font)
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.ImageAlign = CType(resources.GetObject("Label1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label1.ImageIndex = CType(resources.GetObject("Label1.ImageIndex"), Integer)
        Me.Label1.ImeMode = CType(resources.GetObject("Label1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label1.Location = CType(resources.GetObject("Label1.Location"), System.Drawing.Point)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = CType(resources.GetObject("Label1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label1.Size = CType(resources.GetObject("Label1.Size"), System.Drawing.Size)
        Me.Label1.TabIndex = CType(resources.GetObject("Label1.TabIndex"), Integer)
        Me.Label1.Text = resources.GetString("Label1.Text")
        Me.Label1.TextAlign = CType(resources.GetObject("Label1.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label1.Visible = CType(resources.GetObject("Label1.Visible"), Boolean)
        '
        'chTray
        '
        Me.chTray.AccessibleDescription = resources.GetString("chTray.AccessibleDescription")
        Me.chTray.AccessibleName = resources.GetString("chTray.AccessibleName")
        Me.chTray.Anchor = CType(resources.GetObject("chTray.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.chTray.Appearance = CType(resources.GetObject("chTray.Appearance"), System.Windows.Forms.Appearance)
        Me.chTray.BackgroundImage = CType(resources.GetObject("chTray.BackgroundImage"), System.Drawing.Image)
        Me.chTray.CheckAlign = CType(resources.GetObject("chTray.CheckAlign"), System.Drawing.ContentAlignment)
        Me.chTray.Dock = CType(resources.GetObject("chTray.Dock"), System.Windows.Forms.DockStyle)
        Me.chTray.Enabled = CType(resources.GetObject("chTray.Enabled"), Boolean)
        Me.chTray.FlatStyle = CType(resources.GetObject("chTray.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.chTray.Font = CType(resources.GetObject("chTray.Font"), System.Drawing.Font)
        Me.chTray.Image = CType(resources.GetObject("chTray.Image"), System.Drawing.Image)
        Me.chTray.ImageAlign = CType(resources.GetObject("chTray.ImageAlign"), System.Drawing.ContentAlignment)
        Me.chTray.ImageIndex = CType(resources.GetObject("chTray.ImageIndex"), Integer)
        Me.chTray.ImeMode = CType(resources.GetObject("chTray.ImeMode"), System.Windows.Forms.ImeMode)
        Me.chTray.Location = CType(resources.GetObject("chTray.Location"), System.Drawing.Point)
        Me.chTray.Name = "chTray"
        Me.chTray.RightToLeft = CType(resources.GetObject("chTray.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.chTray.Size = CType(resources.GetObject("chTray.Size"), System.Drawing.Size)
        Me.chTray.TabIndex = CType(resources.GetObject("chTray.TabIndex"), Integer)
        Me.chTray.Text = resources.GetString("chTray.Text")
        Me.chTray.TextAlign = CType(resources.GetObject("chTray.TextAlign"), System.Drawing.ContentAlignment)
        Me.chTray.Visible = CType(resources.GetObject("chTray.Visible"), Boolean)
        '
        'frmMore
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmMore"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class

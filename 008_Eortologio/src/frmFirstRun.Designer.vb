<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFirstRun
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDataDesc As System.Windows.Forms.TextBox
    Friend WithEvents cboLang As System.Windows.Forms.ComboBox
    Friend WithEvents cboData As System.Windows.Forms.ComboBox
    Friend WithEvents btnSelect As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmFirstRun))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboLang = New System.Windows.Forms.ComboBox
        Me.cboData = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnSelect = New System.Windows.Forms.Button
        Me.txtDataDesc = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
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
        'cboLang
        '
        Me.cboLang.AccessibleDescription = resources.GetString("cboLang.AccessibleDescription")
        Me.cboLang.AccessibleName = resources.GetString("cboLang.AccessibleName")
        Me.cboLang.Anchor = CType(resources.GetObject("cboLang.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cboLang.BackgroundImage = CType(resources.GetObject("cboLang.BackgroundImage"), System.Drawing.Image)
        Me.cboLang.Dock = CType(resources.GetObject("cboLang.Dock"), System.Windows.Forms.DockStyle)
        Me.cboLang.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLang.Enabled = CType(resources.GetObject("cboLang.Enabled"), Boolean)
        Me.cboLang.Font = CType(resources.GetObject("cboLang.Font"), System.Drawing.Font)
        Me.cboLang.ImeMode = CType(resources.GetObject("cboLang.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cboLang.IntegralHeight = CType(resources.GetObject("cboLang.IntegralHeight"), Boolean)
        Me.cboLang.ItemHeight = CType(resources.GetObject("cboLang.ItemHeight"), Integer)
        Me.cboLang.Location = CType(resources.GetObject("cboLang.Location"), System.Drawing.Point)
        Me.cboLang.MaxDropDownItems = CType(resources.GetObject("cboLang.MaxDropDownItems"), Integer)
        Me.cboLang.MaxLength = CType(resources.GetObject("cboLang.MaxLength"), Integer)
        Me.cboLang.Name = "cboLang"
        Me.cboLang.RightToLeft = CType(resources.GetObject("cboLang.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cboLang.Size = CType(resources.GetObject("cboLang.Size"), System.Drawing.Size)
        Me.cboLang.TabIndex = CType(resources.GetObject("cboLang.TabIndex"), Integer)
        Me.cboLang.Text = resources.GetString("cboLang.Text")
        Me.cboLang.Visible = CType(resources.GetObject("cboLang.Visible"), Boolean)
        '
        'cboData
        '
        Me.cboData.AccessibleDescription = resources.GetString("cboData.AccessibleDescription")
        Me.cboData.AccessibleName = resources.GetString("cboData.AccessibleName")
        Me.cboData.Anchor = CType(resources.GetObject("cboData.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.cboData.BackgroundImage = CType(resources.GetObject("cboData.BackgroundImage"), System.Drawing.Image)
        Me.cboData.Dock = CType(resources.GetObject("cboData.Dock"), System.Windows.Forms.DockStyle)
        Me.cboData.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboData.Enabled = CType(resources.GetObject("cboData.Enabled"), Boolean)
        Me.cboData.Font = CType(resources.GetObject("cboData.Font"), System.Drawing.Font)
        Me.cboData.ImeMode = CType(resources.GetObject("cboData.ImeMode"), System.Windows.Forms.ImeMode)
        Me.cboData.IntegralHeight = CType(resources.GetObject("cboData.IntegralHeight"), Boolean)
        Me.cboData.ItemHeight = CType(resources.GetObject("cboData.ItemHeight"), Integer)
        Me.cboData.Location = CType(resources.GetObject("cboData.Location"), System.Drawing.Point)
        Me.cboData.MaxDropDownItems = CType(resources.GetObject("cboData.MaxDropDownItems"), Integer)
        Me.cboData.MaxLength = CType(resources.GetObject("cboData.MaxLength"), Integer)
        Me.cboData.Name = "cboData"
        Me.cboData.RightToLeft = CType(resources.GetObject("cboData.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.cboData.Size = CType(resources.GetObject("cboData.Size"), System.Drawing.Size)
        Me.cboData.TabIndex = CType(resources.GetObject("cboData.TabIndex"), Integer)
        Me.cboData.Text = resources.GetString("cboData.Text")
        Me.cboData.Visible = CType(resources.GetObject("cboData.Visible"), Boolean)
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = resources.GetString("GroupBox1.AccessibleDescription")
        Me.GroupBox1.AccessibleName = resources.GetString("GroupBox1.AccessibleName")
        Me.GroupBox1.Anchor = CType(resources.GetObject("GroupBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackgroundImage = CType(resources.GetObject("GroupBox1.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox1.Dock = CType(resources.GetObject("GroupBox1.Dock"), System.Windows.Forms.DockStyle)
        Me.GroupBox1.Enabled = CType(resources.GetObject("GroupBox1.Enabled"), Boolean)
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
        'btnSelect
        '
        Me.btnSelect.AccessibleDescription = resources.GetString("btnSelect.AccessibleDescription")
        Me.btnSelect.AccessibleName = resources.GetString("btnSelect.AccessibleName")
        Me.btnSelect.Anchor = CType(resources.GetObject("btnSelect.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnSelect.BackgroundImage = CType(resources.GetObject("btnSelect.BackgroundImage"), System.Drawing.Image)
        Me.btnSelect.Dock = CType(resources.GetObject("btnSelect.Dock"), System.Windows.Forms.DockStyle)
        Me.btnSelect.Enabled = CType(resources.GetObject("btnSelect.Enabled"), Boolean)
        Me.btnSelect.FlatStyle = CType(resources.GetObject("btnSelect.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnSelect.Font = CType(resources.GetObject("btnSelect.Font"), System.Drawing.Font)
        Me.btnSelect.Image = CType(resources.GetObject("btnSelect.Image"), System.Drawing.Image)
        Me.btnSelect.ImageAlign = CType(resources.GetObject("btnSelect.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnSelect.ImageIndex = CType(resources.GetObject("btnSelect.ImageIndex"), Integer)
        Me.btnSelect.ImeMode = CType(resources.GetObject("btnSelect.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnSelect.Location = CType(resources.GetObject("btnSelect.Location"), System.Drawing.Point)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.RightToLeft = CType(resources.GetObject("btnSelect.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnSelect.Size = CType(resources.GetObject("btnSelect.Size"), System.Drawing.Size)
        Me.btnSelect.TabIndex = CType(resources.GetObject("btnSelect.TabIndex"), Integer)
        Me.btnSelect.Text = resources.GetString("btnSelect.Text")
        Me.btnSelect.TextAlign = CType(resources.GetObject("btnSelect.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnSelect.Visible = CType(resources.GetObject("btnSelect.Visible"), Boolean)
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
        'frmFirstRun
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.txtDataDesc)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cboData)
        Me.Controls.Add(Me.cboLang)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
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
        Me.Name = "frmFirstRun"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub

End Class

Partial Class frmAllo
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnKataxwrisi As System.Windows.Forms.Button
    Friend WithEvents btnAkyrwsi As System.Windows.Forms.Button
    Friend WithEvents lblPerigrafi As System.Windows.Forms.Label
    Friend WithEvents txtPerigrafi As System.Windows.Forms.TextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAllo))
        Me.btnKataxwrisi = New System.Windows.Forms.Button
        Me.btnAkyrwsi = New System.Windows.Forms.Button
        Me.lblPerigrafi = New System.Windows.Forms.Label
        Me.txtPerigrafi = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'btnKataxwrisi
        '
        Me.btnKataxwrisi.AccessibleDescription = resources.GetString("btnKataxwrisi.AccessibleDescription")
        Me.btnKataxwrisi.AccessibleName = resources.GetString("btnKataxwrisi.AccessibleName")
        Me.btnKataxwrisi.Anchor = CType(resources.GetObject("btnKataxwrisi.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnKataxwrisi.BackgroundImage = CType(resources.GetObject("btnKataxwrisi.BackgroundImage"), System.Drawing.Image)
        Me.btnKataxwrisi.Dock = CType(resources.GetObject("btnKataxwrisi.Dock"), System.Windows.Forms.DockStyle)
        Me.btnKataxwrisi.Enabled = CType(resources.GetObject("btnKataxwrisi.Enabled"), Boolean)
        Me.btnKataxwrisi.FlatStyle = CType(resources.GetObject("btnKataxwrisi.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnKataxwrisi.Font = CType(resources.GetObject("btnKataxwrisi.Font"), System.Drawing.Font)
        Me.btnKataxwrisi.Image = CType(resources.GetObject("btnKataxwrisi.Image"), System.Drawing.Image)
        Me.btnKataxwrisi.ImageAlign = CType(resources.GetObject("btnKataxwrisi.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnKataxwrisi.ImageIndex = CType(resources.GetObject("btnKataxwrisi.ImageIndex"), Integer)
        Me.btnKataxwrisi.ImeMode = CType(resources.GetObject("btnKataxwrisi.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnKataxwrisi.Location = CType(resources.GetObject("btnKataxwrisi.Location"), System.Drawing.Point)
        Me.btnKataxwrisi.Name = "btnKataxwrisi"
        Me.btnKataxwrisi.RightToLeft = CType(resources.GetObject("btnKataxwrisi.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnKataxwrisi.Size = CType(resources.GetObject("btnKataxwrisi.Size"), System.Drawing.Size)
        Me.btnKataxwrisi.TabIndex = CType(resources.GetObject("btnKataxwrisi.TabIndex"), Integer)
        Me.btnKataxwrisi.Text = resources.GetString("btnKataxwrisi.Text")
        Me.btnKataxwrisi.TextAlign = CType(resources.GetObject("btnKataxwrisi.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnKataxwrisi.Visible = CType(resources.GetObject("btnKataxwrisi.Visible"), Boolean)
        '
        'btnAkyrwsi
        '
        Me.btnAkyrwsi.AccessibleDescription = resources.GetString("btnAkyrwsi.AccessibleDescription")
        Me.btnAkyrwsi.AccessibleName = resources.GetString("btnAkyrwsi.AccessibleName")
        Me.btnAkyrwsi.Anchor = CType(resources.GetObject("btnAkyrwsi.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.btnAkyrwsi.BackgroundImage = CType(resources.GetObject("btnAkyrwsi.BackgroundImage"), System.Drawing.Image)
        Me.btnAkyrwsi.Dock = CType(resources.GetObject("btnAkyrwsi.Dock"), System.Windows.Forms.DockStyle)
        Me.btnAkyrwsi.Enabled = CType(resources.GetObject("btnAkyrwsi.Enabled"), Boolean)
        Me.btnAkyrwsi.FlatStyle = CType(resources.GetObject("btnAkyrwsi.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.btnAkyrwsi.Font = CType(resources.GetObject("btnAkyrwsi.Font"), System.Drawing.Font)
        Me.btnAkyrwsi.Image = CType(resources.GetObject("btnAkyrwsi.Image"), System.Drawing.Image)
        Me.btnAkyrwsi.ImageAlign = CType(resources.GetObject("btnAkyrwsi.ImageAlign"), System.Drawing.ContentAlignment)
        Me.btnAkyrwsi.ImageIndex = CType(resources.GetObject("btnAkyrwsi.ImageIndex"), Integer)
        Me.btnAkyrwsi.ImeMode = CType(resources.GetObject("btnAkyrwsi.ImeMode"), System.Windows.Forms.ImeMode)
        Me.btnAkyrwsi.Location = CType(resources.GetObject("btnAkyrwsi.Location"), System.Drawing.Point)
        Me.btnAkyrwsi.Name = "btnAkyrwsi"
        Me.btnAkyrwsi.RightToLeft = CType(resources.GetObject("btnAkyrwsi.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.btnAkyrwsi.Size = CType(resources.GetObject("btnAkyrwsi.Size"), System.Drawing.Size)
        Me.btnAkyrwsi.TabIndex = CType(resources.GetObject("btnAkyrwsi.TabIndex"), Integer)
        Me.btnAkyrwsi.Text = resources.GetString("btnAkyrwsi.Text")
        Me.btnAkyrwsi.TextAlign = CType(resources.GetObject("btnAkyrwsi.TextAlign"), System.Drawing.ContentAlignment)
        Me.btnAkyrwsi.Visible = CType(resources.GetObject("btnAkyrwsi.Visible"), Boolean)
        '
        'lblPerigrafi
        '
        Me.lblPerigrafi.AccessibleDescription = resources.GetString("lblPerigrafi.AccessibleDescription")
        Me.lblPerigrafi.AccessibleName = resources.GetString("lblPerigrafi.AccessibleName")
        Me.lblPerigrafi.Anchor = CType(resources.GetObject("lblPerigrafi.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblPerigrafi.AutoSize = CType(resources.GetObject("lblPerigrafi.AutoSize"), Boolean)
        Me.lblPerigrafi.Dock = CType(resources.GetObject("lblPerigrafi.Dock"), System.Windows.Forms.DockStyle)
        Me.lblPerigrafi.Enabled = CType(resources.GetObject("lblPerigrafi.Enabled"), Boolean)
        Me.lblPerigrafi.Font = CType(resources.GetObject("lblPerigrafi.Font"), System.Drawing.Font)
        Me.lblPerigrafi.Image = CType(resources.GetObject("lblPerigrafi.Image"), System.Drawing.Image)
        Me.lblPerigrafi.ImageAlign = CType(resources.GetObject("lblPerigrafi.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblPerigrafi.ImageIndex = CType(resources.GetObject("lblPerigrafi.ImageIndex"), Integer)
        Me.lblPerigrafi.ImeMode = CType(resources.GetObject("lblPerigrafi.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblPerigrafi.Location = CType(resources.GetObject("lblPerigrafi.Location"), System.Drawing.Point)
        Me.lblPerigrafi.Name = "lblPerigrafi"
        Me.lblPerigrafi.RightToLeft = CType(resources.GetObject("lblPerigrafi.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblPerigrafi.Size = CType(resources.GetObject("lblPerigrafi.Size"), System.Drawing.Size)
        Me.lblPerigrafi.TabIndex = CType(resources.GetObject("lblPerigrafi.TabIndex"), Integer)
        Me.lblPerigrafi.Text = resources.GetString("lblPerigrafi.Text")
        Me.lblPerigrafi.TextAlign = CType(resources.GetObject("lblPerigrafi.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblPerigrafi.Visible = CType(resources.GetObject("lblPerigrafi.Visible"), Boolean)
        '
        'txtPerigrafi
        '
        Me.txtPerigrafi.AccessibleDescription = resources.GetString("txtPerigrafi.AccessibleDescription")
        Me.txtPerigrafi.AccessibleName = resources.GetString("txtPerigrafi.AccessibleName")
        Me.txtPerigrafi.Anchor = CType(resources.GetObject("txtPerigrafi.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtPerigrafi.AutoSize = CType(resources.GetObject("txtPerigrafi.AutoSize"), Boolean)
        Me.txtPerigrafi.BackgroundImage = CType(resources.GetObject("txtPerigrafi.BackgroundImage"), System.Drawing.Image)
        Me.txtPerigrafi.Dock = CType(resources.GetObject("txtPerigrafi.Dock"), System.Windows.Forms.DockStyle)
        Me.txtPerigrafi.Enabled = CType(resources.GetObject("txtPerigrafi.Enabled"), Boolean)
        Me.txtPerigrafi.Font = CType(resources.GetObject("txtPerigrafi.Font"), System.Drawing.Font)
        Me.txtPerigrafi.ImeMode = CType(resources.GetObject("txtPerigrafi.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtPerigrafi.Location = CType(resources.GetObject("txtPerigrafi.Location"), System.Drawing.Point)
        Me.txtPerigrafi.MaxLength = CType(resources.GetObject("txtPerigrafi.MaxLength"), Integer)
        Me.txtPerigrafi.Multiline = CType(resources.GetObject("txtPerigrafi.Multiline"), Boolean)
        Me.txtPerigrafi.Name = "txtPerigrafi"
        Me.txtPerigrafi.PasswordChar = CType(resources.GetObject("txtPerigrafi.PasswordChar"), Char)
        Me.txtPerigrafi.RightToLeft = CType(resources.GetObject("txtPerigrafi.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtPerigrafi.ScrollBars = CType(resources.GetObject("txtPerigrafi.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtPerigrafi.Size = CType(resources.GetObject("txtPerigrafi.Size"), System.Drawing.Size)
        Me.txtPerigrafi.TabIndex = CType(resources.GetObject("txtPerigrafi.TabIndex"), Integer)
        Me.txtPerigrafi.Text = resources.GetString("txtPerigrafi.Text")
        Me.txtPerigrafi.TextAlign = CType(resources.GetObject("txtPerigrafi.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtPerigrafi.Visible = CType(resources.GetObject("txtPerigrafi.Visible"), Boolean)
        Me.txtPerigrafi.WordWrap = CType(resources.GetObject("txtPerigrafi.WordWrap"), Boolean)
        '
        'frmAllo
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.txtPerigrafi)
        Me.Controls.Add(Me.lblPerigrafi)
        Me.Controls.Add(Me.btnAkyrwsi)
        Me.Controls.Add(Me.btnKataxwrisi)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmAllo"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub

End Class

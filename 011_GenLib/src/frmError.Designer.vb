Partial Class frmError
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtErrorDescription As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txtErrorSubject As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmError))
        Me.txtErrorDescription = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.txtErrorSubject = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'txtErrorDescription
        '
        Me.txtErrorDescription.AccessibleDescription = resources.GetString("txtErrorDescription.AccessibleDescription")
        Me.txtErrorDescription.AccessibleName = resources.GetString("txtErrorDescription.AccessibleName")
        Me.txtErrorDescription.Anchor = CType(resources.GetObject("txtErrorDescription.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtErrorDescription.AutoSize = CType(resources.GetObject("txtErrorDescription.AutoSize"), Boolean)
        Me.txtErrorDescription.BackgroundImage = CType(resources.GetObject("txtErrorDescription.BackgroundImage"), System.Drawing.Image)
        Me.txtErrorDescription.Dock = CType(resources.GetObject("txtErrorDescription.Dock"), System.Windows.Forms.DockStyle)
        Me.txtErrorDescription.Enabled = CType(resources.GetObject("txtErrorDescription.Enabled"), Boolean)
        Me.txtErrorDescription.Font = CType(resources.GetObject("txtErrorDescription.Font"), System.Drawing.Font)
        Me.txtErrorDescription.ImeMode = CType(resources.GetObject("txtErrorDescription.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtErrorDescription.Location = CType(resources.GetObject("txtErrorDescription.Location"), System.Drawing.Point)
        Me.txtErrorDescription.MaxLength = CType(resources.GetObject("txtErrorDescription.MaxLength"), Integer)
        Me.txtErrorDescription.Multiline = CType(resources.GetObject("txtErrorDescription.Multiline"), Boolean)
        Me.txtErrorDescription.Name = "txtErrorDescription"
        Me.txtErrorDescription.PasswordChar = CType(resources.GetObject("txtErrorDescription.PasswordChar"), Char)
        Me.txtErrorDescription.ReadOnly = True
        Me.txtErrorDescription.RightToLeft = CType(resources.GetObject("txtErrorDescription.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtErrorDescription.ScrollBars = CType(resources.GetObject("txtErrorDescription.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtErrorDescription.Size = CType(resources.GetObject("txtErrorDescription.Size"), System.Drawing.Size)
        Me.txtErrorDescription.TabIndex = CType(resources.GetObject("txtErrorDescription.TabIndex"), Integer)
        Me.txtErrorDescription.Text = resources.GetString("txtErrorDescription.Text")
        Me.txtErrorDescription.TextAlign = CType(resources.GetObject("txtErrorDescription.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtErrorDescription.Visible = CType(resources.GetObject("txtErrorDescription.Visible"), Boolean)
        Me.txtErrorDescription.WordWrap = CType(resources.GetObject("txtErrorDescription.WordWrap"), Boolean)
        '
        'Button1
        '
        Me.Button1.AccessibleDescription = resources.GetString("Button1.AccessibleDescription")
        Me.Button1.AccessibleName = resources.GetString("Button1.AccessibleName")
        Me.Button1.Anchor = CType(resources.GetObject("Button1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.Dock = CType(resources.GetObject("Button1.Dock"), System.Windows.Forms.DockStyle)
        Me.Button1.Enabled = CType(resources.GetObject("Button1.Enabled"), Boolean)
        Me.Button1.FlatStyle = CType(resources.GetObject("Button1.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.Button1.Font = CType(resources.GetObject("Button1.Font"), System.Drawing.Font)
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = CType(resources.GetObject("Button1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Button1.ImageIndex = CType(resources.GetObject("Button1.ImageIndex"), Integer)
        Me.Button1.ImeMode = CType(resources.GetObject("Button1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Button1.Location = CType(resources.GetObject("Button1.Location"), System.Drawing.Point)
        Me.Button1.Name = "Button1"
        Me.Button1.RightToLeft = CType(resources.GetObject("Button1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Button1.Size = CType(resources.GetObject("Button1.Size"), System.Drawing.Size)
        Me.Button1.TabIndex = CType(resources.GetObject("Button1.TabIndex"), Integer)
        Me.Button1.Text = resources.GetString("Button1.Text")
        Me.Button1.TextAlign = CType(resources.GetObject("Button1.TextAlign"), System.Drawing.ContentAlignment)
        Me.Button1.Visible = CType(resources.GetObject("Button1.Visible"), Boolean)
        '
        'txtErrorSubject
        '
        Me.txtErrorSubject.AccessibleDescription = resources.GetString("txtErrorSubject.AccessibleDescription")
        Me.txtErrorSubject.AccessibleName = resources.GetString("txtErrorSubject.AccessibleName")
        Me.txtErrorSubject.Anchor = CType(resources.GetObject("txtErrorSubject.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.txtErrorSubject.AutoSize = CType(resources.GetObject("txtErrorSubject.AutoSize"), Boolean)
        Me.txtErrorSubject.BackgroundImage = CType(resources.GetObject("txtErrorSubject.BackgroundImage"), System.Drawing.Image)
        Me.txtErrorSubject.Dock = CType(resources.GetObject("txtErrorSubject.Dock"), System.Windows.Forms.DockStyle)
        Me.txtErrorSubject.Enabled = CType(resources.GetObject("txtErrorSubject.Enabled"), Boolean)
        Me.txtErrorSubject.Font = CType(resources.GetObject("txtErrorSubject.Font"), System.Drawing.Font)
        Me.txtErrorSubject.ImeMode = CType(resources.GetObject("txtErrorSubject.ImeMode"), System.Windows.Forms.ImeMode)
        Me.txtErrorSubject.Location = CType(resources.GetObject("txtErrorSubject.Location"), System.Drawing.Point)
        Me.txtErrorSubject.MaxLength = CType(resources.GetObject("txtErrorSubject.MaxLength"), Integer)
        Me.txtErrorSubject.Multiline = CType(resources.GetObject("txtErrorSubject.Multiline"), Boolean)
        Me.txtErrorSubject.Name = "txtErrorSubject"
        Me.txtErrorSubject.PasswordChar = CType(resources.GetObject("txtErrorSubject.PasswordChar"), Char)
        Me.txtErrorSubject.ReadOnly = True
        Me.txtErrorSubject.RightToLeft = CType(resources.GetObject("txtErrorSubject.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.txtErrorSubject.ScrollBars = CType(resources.GetObject("txtErrorSubject.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.txtErrorSubject.Size = CType(resources.GetObject("txtErrorSubject.Size"), System.Drawing.Size)
        Me.txtErrorSubject.TabIndex = CType(resources.GetObject("txtErrorSubject.TabIndex"), Integer)
        Me.txtErrorSubject.Text = resources.GetString("txtErrorSubject.Text")
        Me.txtErrorSubject.TextAlign = CType(resources.GetObject("txtErrorSubject.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.txtErrorSubject.Visible = CType(resources.GetObject("txtErrorSubject.Visible"), Boolean)
        Me.txtErrorSubject.WordWrap = CType(resources.GetObject("txtErrorSubject.WordWrap"), Boolean)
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
        'frmError
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtErrorSubject)
        Me.Controls.Add(Me.txtErrorDescription)
        Me.Controls.Add(Me.Button1)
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
        Me.Name = "frmError"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.ResumeLayout(False)

    End Sub

End Class

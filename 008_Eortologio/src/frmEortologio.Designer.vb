<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEortologio
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEortologio))
        Me.dtpDate = New System.Windows.Forms.DateTimePicker()
        Me.lstMonthDays = New System.Windows.Forms.ListBox()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.lblOnomastikes = New System.Windows.Forms.Label()
        Me.txtOnomastikes = New System.Windows.Forms.TextBox()
        Me.lblThriskeftikes = New System.Windows.Forms.Label()
        Me.txtThriskeftikes = New System.Windows.Forms.TextBox()
        Me.lblEthnikes = New System.Windows.Forms.Label()
        Me.txtEthnikes = New System.Windows.Forms.TextBox()
        Me.lblPagosmies = New System.Windows.Forms.Label()
        Me.txtPagosmies = New System.Windows.Forms.TextBox()
        Me.lblKinites = New System.Windows.Forms.Label()
        Me.txtKinites = New System.Windows.Forms.TextBox()
        Me.lblSimeiwsi = New System.Windows.Forms.Label()
        Me.txtSimeiwsi = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.lnkMore = New System.Windows.Forms.LinkLabel()
        Me.lblProgrammer = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'dtpDate
        '
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.Long
        Me.dtpDate.Location = New System.Drawing.Point(10, 10)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(226, 20)
        Me.dtpDate.TabIndex = 0
        '
        'lstMonthDays
        '
        Me.lstMonthDays.Location = New System.Drawing.Point(10, 38)
        Me.lstMonthDays.Name = "lstMonthDays"
        Me.lstMonthDays.Size = New System.Drawing.Size(226, 134)
        Me.lstMonthDays.TabIndex = 4
        '
        'lblDate
        '
        Me.lblDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblDate.Location = New System.Drawing.Point(250, 10)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(330, 20)
        '
        'lblOnomastikes
        '
        Me.lblOnomastikes.Location = New System.Drawing.Point(250, 41)
        Me.lblOnomastikes.Name = "lblOnomastikes"
        Me.lblOnomastikes.Size = New System.Drawing.Size(120, 18)
        '
        'txtOnomastikes
        '
        Me.txtOnomastikes.Location = New System.Drawing.Point(372, 38)
        Me.txtOnomastikes.Name = "txtOnomastikes"
        Me.txtOnomastikes.ReadOnly = True
        Me.txtOnomastikes.Size = New System.Drawing.Size(208, 20)
        Me.txtOnomastikes.TabStop = False
        '
        'lblThriskeftikes
        '
        Me.lblThriskeftikes.Location = New System.Drawing.Point(250, 69)
        Me.lblThriskeftikes.Name = "lblThriskeftikes"
        Me.lblThriskeftikes.Size = New System.Drawing.Size(120, 18)
        '
        'txtThriskeftikes
        '
        Me.txtThriskeftikes.Location = New System.Drawing.Point(372, 66)
        Me.txtThriskeftikes.Name = "txtThriskeftikes"
        Me.txtThriskeftikes.ReadOnly = True
        Me.txtThriskeftikes.Size = New System.Drawing.Size(208, 20)
        Me.txtThriskeftikes.TabStop = False
        '
        'lblEthnikes
        '
        Me.lblEthnikes.Location = New System.Drawing.Point(250, 97)
        Me.lblEthnikes.Name = "lblEthnikes"
        Me.lblEthnikes.Size = New System.Drawing.Size(120, 18)
        '
        'txtEthnikes
        '
        Me.txtEthnikes.Location = New System.Drawing.Point(372, 94)
        Me.txtEthnikes.Name = "txtEthnikes"
        Me.txtEthnikes.ReadOnly = True
        Me.txtEthnikes.Size = New System.Drawing.Size(208, 20)
        Me.txtEthnikes.TabStop = False
        '
        'lblPagosmies
        '
        Me.lblPagosmies.Location = New System.Drawing.Point(250, 125)
        Me.lblPagosmies.Name = "lblPagosmies"
        Me.lblPagosmies.Size = New System.Drawing.Size(120, 18)
        '
        'txtPagosmies
        '
        Me.txtPagosmies.Location = New System.Drawing.Point(372, 122)
        Me.txtPagosmies.Name = "txtPagosmies"
        Me.txtPagosmies.ReadOnly = True
        Me.txtPagosmies.Size = New System.Drawing.Size(208, 20)
        Me.txtPagosmies.TabStop = False
        '
        'lblKinites
        '
        Me.lblKinites.Location = New System.Drawing.Point(250, 153)
        Me.lblKinites.Name = "lblKinites"
        Me.lblKinites.Size = New System.Drawing.Size(120, 18)
        '
        'txtKinites
        '
        Me.txtKinites.Location = New System.Drawing.Point(372, 150)
        Me.txtKinites.Name = "txtKinites"
        Me.txtKinites.ReadOnly = True
        Me.txtKinites.Size = New System.Drawing.Size(208, 20)
        Me.txtKinites.TabStop = False
        '
        'lblSimeiwsi
        '
        Me.lblSimeiwsi.Location = New System.Drawing.Point(250, 181)
        Me.lblSimeiwsi.Name = "lblSimeiwsi"
        Me.lblSimeiwsi.Size = New System.Drawing.Size(120, 18)
        '
        'txtSimeiwsi
        '
        Me.txtSimeiwsi.Location = New System.Drawing.Point(372, 178)
        Me.txtSimeiwsi.Multiline = True
        Me.txtSimeiwsi.Name = "txtSimeiwsi"
        Me.txtSimeiwsi.Size = New System.Drawing.Size(208, 48)
        Me.txtSimeiwsi.TabIndex = 1
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(476, 234)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(104, 26)
        Me.btnSave.TabIndex = 2
        resources.ApplyResources(Me.btnSave, "btnSave")
        '
        'lnkMore
        '
        Me.lnkMore.Location = New System.Drawing.Point(10, 180)
        Me.lnkMore.Name = "lnkMore"
        Me.lnkMore.Size = New System.Drawing.Size(120, 18)
        Me.lnkMore.TabIndex = 3
        resources.ApplyResources(Me.lnkMore, "lnkMore")
        '
        'lblProgrammer
        '
        Me.lblProgrammer.ForeColor = System.Drawing.SystemColors.GrayText
        Me.lblProgrammer.Location = New System.Drawing.Point(10, 204)
        Me.lblProgrammer.Name = "lblProgrammer"
        Me.lblProgrammer.Size = New System.Drawing.Size(220, 18)
        '
        'frmEortologio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(592, 270)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.lstMonthDays)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.lblOnomastikes)
        Me.Controls.Add(Me.txtOnomastikes)
        Me.Controls.Add(Me.lblThriskeftikes)
        Me.Controls.Add(Me.txtThriskeftikes)
        Me.Controls.Add(Me.lblEthnikes)
        Me.Controls.Add(Me.txtEthnikes)
        Me.Controls.Add(Me.lblPagosmies)
        Me.Controls.Add(Me.txtPagosmies)
        Me.Controls.Add(Me.lblKinites)
        Me.Controls.Add(Me.txtKinites)
        Me.Controls.Add(Me.lblSimeiwsi)
        Me.Controls.Add(Me.txtSimeiwsi)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lnkMore)
        Me.Controls.Add(Me.lblProgrammer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmEortologio"
        resources.ApplyResources(Me, "$this")
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lstMonthDays As System.Windows.Forms.ListBox
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents lblOnomastikes As System.Windows.Forms.Label
    Friend WithEvents txtOnomastikes As System.Windows.Forms.TextBox
    Friend WithEvents lblThriskeftikes As System.Windows.Forms.Label
    Friend WithEvents txtThriskeftikes As System.Windows.Forms.TextBox
    Friend WithEvents lblEthnikes As System.Windows.Forms.Label
    Friend WithEvents txtEthnikes As System.Windows.Forms.TextBox
    Friend WithEvents lblPagosmies As System.Windows.Forms.Label
    Friend WithEvents txtPagosmies As System.Windows.Forms.TextBox
    Friend WithEvents lblKinites As System.Windows.Forms.Label
    Friend WithEvents txtKinites As System.Windows.Forms.TextBox
    Friend WithEvents lblSimeiwsi As System.Windows.Forms.Label
    Friend WithEvents txtSimeiwsi As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents lnkMore As System.Windows.Forms.LinkLabel
    Friend WithEvents lblProgrammer As System.Windows.Forms.Label
End Class

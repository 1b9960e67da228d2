<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPracticeInfo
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
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtEponimo As System.Windows.Forms.TextBox
    Friend WithEvents txtNomosPerioxi As System.Windows.Forms.TextBox
    Friend WithEvents txtPoli As System.Windows.Forms.TextBox
    Friend WithEvents txtOnoma As System.Windows.Forms.TextBox
    Friend WithEvents txtTK As System.Windows.Forms.TextBox
    Friend WithEvents txtTil4 As System.Windows.Forms.TextBox
    Friend WithEvents txtTil3 As System.Windows.Forms.TextBox
    Friend WithEvents txtIstoselida As System.Windows.Forms.TextBox
    Friend WithEvents txtTrapeza As System.Windows.Forms.TextBox
    Friend WithEvents txtTil1 As System.Windows.Forms.TextBox
    Friend WithEvents txtLogariasmosTrapezas As System.Windows.Forms.TextBox
    Friend WithEvents txtTil2 As System.Windows.Forms.TextBox
    Friend WithEvents txtEMail As System.Windows.Forms.TextBox
    Friend WithEvents txtDieftinsi As System.Windows.Forms.TextBox
    Friend WithEvents lblPerTil4 As TelephonesCtl.TelephonesCtl
    Friend WithEvents lblPerTil2 As TelephonesCtl.TelephonesCtl
    Friend WithEvents lblPerTil1 As TelephonesCtl.TelephonesCtl
    Friend WithEvents lblPerTil3 As TelephonesCtl.TelephonesCtl
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Private components As System.ComponentModel.Container
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtEidikotita As System.Windows.Forms.TextBox
    Friend WithEvents txtAlla As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtAFM As System.Windows.Forms.TextBox

    Friend WithEvents txtBranch As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPracticeInfo))
        Me.txtTrapeza = New System.Windows.Forms.TextBox
        Me.txtLogariasmosTrapezas = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtOnoma = New System.Windows.Forms.TextBox
        Me.txtDieftinsi = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtEMail = New System.Windows.Forms.TextBox
        Me.txtEidikotita = New System.Windows.Forms.TextBox
        Me.txtNomosPerioxi = New System.Windows.Forms.TextBox
        Me.txtEponimo = New System.Windows.Forms.TextBox
        Me.txtIstoselida = New System.Windows.Forms.TextBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.txtPoli = New System.Windows.Forms.TextBox
        Me.txtTK = New System.Windows.Forms.TextBox
        Me.txtTil3 = New System.Windows.Forms.TextBox
        Me.txtTil2 = New System.Windows.Forms.TextBox
        Me.txtTil1 = New System.Windows.Forms.TextBox
        Me.txtTil4 = New System.Windows.Forms.TextBox
        Me.txtAlla = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtAFM = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblPerTil3 = New TelephonesCtl.TelephonesCtl
        Me.lblPerTil4 = New TelephonesCtl.TelephonesCtl
        Me.lblPerTil2 = New TelephonesCtl.TelephonesCtl
        Me.lblPerTil1 = New TelephonesCtl.TelephonesCtl
        Me.txtBranch = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'txtTrapeza
        '
        resources.ApplyResources(Me.txtTrapeza, "txtTrapeza")
        Me.txtTrapeza.Name = "txtTrapeza"
        '
        'txtLogariasmosTrapezas
        '
        resources.ApplyResources(Me.txtLogariasmosTrapezas, "txtLogariasmosTrapezas")
        Me.txtLogariasmosTrapezas.Name = "txtLogariasmosTrapezas"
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
        'txtOnoma
        '
        resources.ApplyResources(Me.txtOnoma, "txtOnoma")
        Me.txtOnoma.Name = "txtOnoma"
        '
        'txtDieftinsi
        '
        resources.ApplyResources(Me.txtDieftinsi, "txtDieftinsi")
        Me.txtDieftinsi.Name = "txtDieftinsi"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'btnSave
        '
        resources.ApplyResources(Me.btnSave, "btnSave")
        Me.btnSave.Name = "btnSave"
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
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'txtEMail
        '
        resources.ApplyResources(Me.txtEMail, "txtEMail")
        Me.txtEMail.Name = "txtEMail"
        '
        'txtEidikotita
        '
        resources.ApplyResources(Me.txtEidikotita, "txtEidikotita")
        Me.txtEidikotita.Name = "txtEidikotita"
        '
        'txtNomosPerioxi
        '
        resources.ApplyResources(Me.txtNomosPerioxi, "txtNomosPerioxi")
        Me.txtNomosPerioxi.Name = "txtNomosPerioxi"
        '
        'txtEponimo
        '
        resources.ApplyResources(Me.txtEponimo, "txtEponimo")
        Me.txtEponimo.Name = "txtEponimo"
        '
        'txtIstoselida
        '
        resources.ApplyResources(Me.txtIstoselida, "txtIstoselida")
        Me.txtIstoselida.Name = "txtIstoselida"
        '
        'btnClose
        '
        resources.ApplyResources(Me.btnClose, "btnClose")
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Name = "btnClose"
        '
        'txtPoli
        '
        resources.ApplyResources(Me.txtPoli, "txtPoli")
        Me.txtPoli.Name = "txtPoli"
        '
        'txtTK
        '
        resources.ApplyResources(Me.txtTK, "txtTK")
        Me.txtTK.Name = "txtTK"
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
        'txtTil4
        '
        resources.ApplyResources(Me.txtTil4, "txtTil4")
        Me.txtTil4.Name = "txtTil4"
        '
        'txtAlla
        '
        resources.ApplyResources(Me.txtAlla, "txtAlla")
        Me.txtAlla.Name = "txtAlla"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'txtNotes
        '
        Me.txtNotes.AcceptsReturn = True
        resources.ApplyResources(Me.txtNotes, "txtNotes")
        Me.txtNotes.Name = "txtNotes"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'txtAFM
        '
        resources.ApplyResources(Me.txtAFM, "txtAFM")
        Me.txtAFM.Name = "txtAFM"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'lblPerTil3
        '
        resources.ApplyResources(Me.lblPerTil3, "lblPerTil3")
        Me.lblPerTil3.Name = "lblPerTil3"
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
        'lblPerTil1
        '
        resources.ApplyResources(Me.lblPerTil1, "lblPerTil1")
        Me.lblPerTil1.Name = "lblPerTil1"
        '
        'txtBranch
        '
        resources.ApplyResources(Me.txtBranch, "txtBranch")
        Me.txtBranch.Name = "txtBranch"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'frmPracticeInfo
        '
        Me.AcceptButton = Me.btnSave
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.btnClose
        Me.Controls.Add(Me.txtBranch)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtAFM)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtAlla)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtNomosPerioxi)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtEidikotita)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtTil1)
        Me.Controls.Add(Me.txtTil2)
        Me.Controls.Add(Me.txtEponimo)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtTil3)
        Me.Controls.Add(Me.lblPerTil3)
        Me.Controls.Add(Me.txtTil4)
        Me.Controls.Add(Me.lblPerTil4)
        Me.Controls.Add(Me.lblPerTil2)
        Me.Controls.Add(Me.lblPerTil1)
        Me.Controls.Add(Me.txtTK)
        Me.Controls.Add(Me.txtDieftinsi)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.txtIstoselida)
        Me.Controls.Add(Me.txtEMail)
        Me.Controls.Add(Me.txtTrapeza)
        Me.Controls.Add(Me.txtLogariasmosTrapezas)
        Me.Controls.Add(Me.txtPoli)
        Me.Controls.Add(Me.txtOnoma)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmPracticeInfo"
        Me.ShowIcon = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSubsrciptionExpired
    Inherits DevExpress.XtraEditors.XtraForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSubsrciptionExpired))
        Me.lblThanxSubscription = New DevExpress.XtraEditors.LabelControl()
        Me.lblExpiredSubscription = New DevExpress.XtraEditors.LabelControl()
        Me.HyperLinkEditBuySubscription = New DevExpress.XtraEditors.HyperLinkEdit()
        Me.HyperLinkEditActivateSubscription = New DevExpress.XtraEditors.HyperLinkEdit()
        Me.btnEnd = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraTabControlMain = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.lblInternetSubscription = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.lblInternetTrial = New DevExpress.XtraEditors.LabelControl()
        Me.lblThanxTrial = New DevExpress.XtraEditors.LabelControl()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.lblExpiredTrial = New DevExpress.XtraEditors.LabelControl()
        Me.HyperLinkEdit3 = New DevExpress.XtraEditors.HyperLinkEdit()
        Me.HyperLinkEditBuyTrial = New DevExpress.XtraEditors.HyperLinkEdit()
        CType(Me.HyperLinkEditBuySubscription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HyperLinkEditActivateSubscription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControlMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControlMain.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.HyperLinkEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HyperLinkEditBuyTrial.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblThanxSubscription
        '
        Me.lblThanxSubscription.Appearance.Font = CType(resources.GetObject("lblThanxSubscription.Appearance.Font"), System.Drawing.Font)
        resources.ApplyResources(Me.lblThanxSubscription, "lblThanxSubscription")
        Me.lblThanxSubscription.Name = "lblThanxSubscription"
        '
        'lblExpiredSubscription
        '
        Me.lblExpiredSubscription.Appearance.Font = CType(resources.GetObject("lblExpiredSubscription.Appearance.Font"), System.Drawing.Font)
        resources.ApplyResources(Me.lblExpiredSubscription, "lblExpiredSubscription")
        Me.lblExpiredSubscription.Name = "lblExpiredSubscription"
        '
        'HyperLinkEditBuySubscription
        '
        resources.ApplyResources(Me.HyperLinkEditBuySubscription, "HyperLinkEditBuySubscription")
        Me.HyperLinkEditBuySubscription.Name = "HyperLinkEditBuySubscription"
        Me.HyperLinkEditBuySubscription.Properties.Appearance.Font = CType(resources.GetObject("HyperLinkEditBuySubscription.Properties.Appearance.Font"), System.Drawing.Font)
        Me.HyperLinkEditBuySubscription.Properties.Appearance.Options.UseFont = True
        Me.HyperLinkEditBuySubscription.Properties.Caption = resources.GetString("HyperLinkEditBuySubscription.Properties.Caption")
        '
        'HyperLinkEditActivateSubscription
        '
        resources.ApplyResources(Me.HyperLinkEditActivateSubscription, "HyperLinkEditActivateSubscription")
        Me.HyperLinkEditActivateSubscription.Name = "HyperLinkEditActivateSubscription"
        Me.HyperLinkEditActivateSubscription.Properties.Appearance.Font = CType(resources.GetObject("HyperLinkEditActivateSubscription.Properties.Appearance.Font"), System.Drawing.Font)
        Me.HyperLinkEditActivateSubscription.Properties.Appearance.Options.UseFont = True
        Me.HyperLinkEditActivateSubscription.Properties.Caption = resources.GetString("HyperLinkEditActivateSubscription.Properties.Caption")
        '
        'btnEnd
        '
        Me.btnEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnEnd, "btnEnd")
        Me.btnEnd.Name = "btnEnd"
        '
        'XtraTabControlMain
        '
        resources.ApplyResources(Me.XtraTabControlMain, "XtraTabControlMain")
        Me.XtraTabControlMain.Name = "XtraTabControlMain"
        Me.XtraTabControlMain.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControlMain.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.lblInternetSubscription)
        Me.XtraTabPage1.Controls.Add(Me.lblThanxSubscription)
        Me.XtraTabPage1.Controls.Add(Me.btnEnd)
        Me.XtraTabPage1.Controls.Add(Me.lblExpiredSubscription)
        Me.XtraTabPage1.Controls.Add(Me.HyperLinkEditActivateSubscription)
        Me.XtraTabPage1.Controls.Add(Me.HyperLinkEditBuySubscription)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        resources.ApplyResources(Me.XtraTabPage1, "XtraTabPage1")
        '
        'lblInternetSubscription
        '
        resources.ApplyResources(Me.lblInternetSubscription, "lblInternetSubscription")
        Me.lblInternetSubscription.Name = "lblInternetSubscription"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.lblInternetTrial)
        Me.XtraTabPage2.Controls.Add(Me.lblThanxTrial)
        Me.XtraTabPage2.Controls.Add(Me.SimpleButton2)
        Me.XtraTabPage2.Controls.Add(Me.lblExpiredTrial)
        Me.XtraTabPage2.Controls.Add(Me.HyperLinkEdit3)
        Me.XtraTabPage2.Controls.Add(Me.HyperLinkEditBuyTrial)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        resources.ApplyResources(Me.XtraTabPage2, "XtraTabPage2")
        '
        'lblInternetTrial
        '
        resources.ApplyResources(Me.lblInternetTrial, "lblInternetTrial")
        Me.lblInternetTrial.Name = "lblInternetTrial"
        '
        'lblThanxTrial
        '
        Me.lblThanxTrial.Appearance.Font = CType(resources.GetObject("lblThanxTrial.Appearance.Font"), System.Drawing.Font)
        resources.ApplyResources(Me.lblThanxTrial, "lblThanxTrial")
        Me.lblThanxTrial.Name = "lblThanxTrial"
        '
        'SimpleButton2
        '
        resources.ApplyResources(Me.SimpleButton2, "SimpleButton2")
        Me.SimpleButton2.Name = "SimpleButton2"
        '
        'lblExpiredTrial
        '
        Me.lblExpiredTrial.Appearance.Font = CType(resources.GetObject("lblExpiredTrial.Appearance.Font"), System.Drawing.Font)
        resources.ApplyResources(Me.lblExpiredTrial, "lblExpiredTrial")
        Me.lblExpiredTrial.Name = "lblExpiredTrial"
        '
        'HyperLinkEdit3
        '
        resources.ApplyResources(Me.HyperLinkEdit3, "HyperLinkEdit3")
        Me.HyperLinkEdit3.Name = "HyperLinkEdit3"
        Me.HyperLinkEdit3.Properties.Appearance.Font = CType(resources.GetObject("HyperLinkEdit3.Properties.Appearance.Font"), System.Drawing.Font)
        Me.HyperLinkEdit3.Properties.Appearance.Options.UseFont = True
        Me.HyperLinkEdit3.Properties.Caption = resources.GetString("HyperLinkEdit3.Properties.Caption")
        '
        'HyperLinkEditBuyTrial
        '
        resources.ApplyResources(Me.HyperLinkEditBuyTrial, "HyperLinkEditBuyTrial")
        Me.HyperLinkEditBuyTrial.Name = "HyperLinkEditBuyTrial"
        Me.HyperLinkEditBuyTrial.Properties.Appearance.Font = CType(resources.GetObject("HyperLinkEditBuyTrial.Properties.Appearance.Font"), System.Drawing.Font)
        Me.HyperLinkEditBuyTrial.Properties.Appearance.Options.UseFont = True
        Me.HyperLinkEditBuyTrial.Properties.Caption = resources.GetString("HyperLinkEditBuyTrial.Properties.Caption")
        '
        'frmSubsrciptionExpired
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnEnd
        Me.Controls.Add(Me.XtraTabControlMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        LookAndFeel.SkinName = "Office 2007 Blue"
        LookAndFeel.UseDefaultLookAndFeel = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSubsrciptionExpired"
        CType(Me.HyperLinkEditBuySubscription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HyperLinkEditActivateSubscription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControlMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControlMain.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.HyperLinkEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HyperLinkEditBuyTrial.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblThanxSubscription As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblExpiredSubscription As DevExpress.XtraEditors.LabelControl
    Friend WithEvents HyperLinkEditBuySubscription As DevExpress.XtraEditors.HyperLinkEdit
    Friend WithEvents HyperLinkEditActivateSubscription As DevExpress.XtraEditors.HyperLinkEdit
    Friend WithEvents btnEnd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XtraTabControlMain As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents lblInternetSubscription As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblInternetTrial As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblThanxTrial As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblExpiredTrial As DevExpress.XtraEditors.LabelControl
    Friend WithEvents HyperLinkEdit3 As DevExpress.XtraEditors.HyperLinkEdit
    Friend WithEvents HyperLinkEditBuyTrial As DevExpress.XtraEditors.HyperLinkEdit
End Class

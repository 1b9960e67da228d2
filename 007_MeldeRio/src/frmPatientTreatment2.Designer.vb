<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPatientTreatment2
    Inherits DevExpress.XtraEditors.XtraForm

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPatientTreatment2))
        Me.CtlPatientTreatmentDetails1 = New MeldeRio.ctlPatientTreatmentDetails
        Me.SuspendLayout()
        '
        'CtlPatientTreatmentDetails1
        '
        Me.CtlPatientTreatmentDetails1.Asthenis = Nothing
        Me.CtlPatientTreatmentDetails1.CallerControl = Nothing
        Me.CtlPatientTreatmentDetails1.CallerFrmAsthenis = Nothing
        Me.CtlPatientTreatmentDetails1.DataSaved = False
        resources.ApplyResources(Me.CtlPatientTreatmentDetails1, "CtlPatientTreatmentDetails1")
        Me.CtlPatientTreatmentDetails1.IsDirty = False
        Me.CtlPatientTreatmentDetails1.LastModified = Nothing
        Me.CtlPatientTreatmentDetails1.Name = "CtlPatientTreatmentDetails1"
        Me.CtlPatientTreatmentDetails1.NewRecord = False
        Me.CtlPatientTreatmentDetails1.objPatientTreatment = Nothing
        Me.CtlPatientTreatmentDetails1.UpdatesCounter = 0
        '
        'frmPatientTreatment2
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.CtlPatientTreatmentDetails1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPatientTreatment2"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CtlPatientTreatmentDetails1 As MeldeRio.ctlPatientTreatmentDetails
End Class

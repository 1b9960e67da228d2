<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListAstheneis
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmListAstheneis))
        Me.CtlListAstheneis1 = New MeldeRio.ctlListAstheneis
        Me.SuspendLayout()
        '
        'CtlListAstheneis1
        '
        Me.CtlListAstheneis1.AccessibleDescription = Nothing
        Me.CtlListAstheneis1.AccessibleName = Nothing
        resources.ApplyResources(Me.CtlListAstheneis1, "CtlListAstheneis1")
        Me.CtlListAstheneis1.AstheneisListType = MainWrk.modEnums.ListType.Normal
        Me.CtlListAstheneis1.BackgroundImage = Nothing
        Me.CtlListAstheneis1.CtlReady = False
        Me.CtlListAstheneis1.EpilegmenosAsthenis = Nothing
        Me.CtlListAstheneis1.ICaller = Nothing
        Me.CtlListAstheneis1.LoadingData = False
        Me.CtlListAstheneis1.Name = "CtlListAstheneis1"
        '
        'frmListAstheneis
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.CtlListAstheneis1)
        Me.Font = Nothing
        Me.KeyPreview = True
        Me.Name = "frmListAstheneis"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CtlListAstheneis1 As MeldeRio.ctlListAstheneis
End Class

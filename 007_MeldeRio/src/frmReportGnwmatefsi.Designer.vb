<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportGnwmatefsi
    Inherits DevExpress.XtraPrinting.Preview.PrintPreviewFormEx

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportGnwmatefsi))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtIdioskevasma = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtAM = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnCreateReport = New System.Windows.Forms.Button
        Me.txtPathisi = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtStoixeia = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        CType(Me.fController, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'fController
        '
        Me.fController.PropertiesBar.AllowLinkLighting = False
        '
        'PrintControl
        '
        Me.PrintControl.AccessibleDescription = Nothing
        Me.PrintControl.AccessibleName = Nothing
        resources.ApplyResources(Me.PrintControl, "PrintControl")
        Me.PrintControl.BackgroundImage = Nothing
        Me.PrintControl.Font = Nothing
        '
        'Panel1
        '
        Me.Panel1.AccessibleDescription = Nothing
        Me.Panel1.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackgroundImage = Nothing
        Me.Panel1.Controls.Add(Me.txtIdioskevasma)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtAM)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.btnCreateReport)
        Me.Panel1.Controls.Add(Me.txtPathisi)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtStoixeia)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Font = Nothing
        Me.Panel1.Name = "Panel1"
        '
        'txtIdioskevasma
        '
        Me.txtIdioskevasma.AccessibleDescription = Nothing
        Me.txtIdioskevasma.AccessibleName = Nothing
        resources.ApplyResources(Me.txtIdioskevasma, "txtIdioskevasma")
        Me.txtIdioskevasma.BackgroundImage = Nothing
        Me.txtIdioskevasma.Font = Nothing
        Me.txtIdioskevasma.Name = "txtIdioskevasma"
        '
        'Label4
        '
        Me.Label4.AccessibleDescription = Nothing
        Me.Label4.AccessibleName = Nothing
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Font = Nothing
        Me.Label4.Name = "Label4"
        '
        'txtAM
        '
        Me.txtAM.AccessibleDescription = Nothing
        Me.txtAM.AccessibleName = Nothing
        resources.ApplyResources(Me.txtAM, "txtAM")
        Me.txtAM.BackgroundImage = Nothing
        Me.txtAM.Font = Nothing
        Me.txtAM.Name = "txtAM"
        '
        'Label3
        '
        Me.Label3.AccessibleDescription = Nothing
        Me.Label3.AccessibleName = Nothing
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Font = Nothing
        Me.Label3.Name = "Label3"
        '
        'btnCreateReport
        '
        Me.btnCreateReport.AccessibleDescription = Nothing
        Me.btnCreateReport.AccessibleName = Nothing
        resources.ApplyResources(Me.btnCreateReport, "btnCreateReport")
        Me.btnCreateReport.BackgroundImage = Nothing
        Me.btnCreateReport.Font = Nothing
        Me.btnCreateReport.Name = "btnCreateReport"
        '
        'txtPathisi
        '
        Me.txtPathisi.AcceptsReturn = True
        Me.txtPathisi.AccessibleDescription = Nothing
        Me.txtPathisi.AccessibleName = Nothing
        resources.ApplyResources(Me.txtPathisi, "txtPathisi")
        Me.txtPathisi.BackgroundImage = Nothing
        Me.txtPathisi.Font = Nothing
        Me.txtPathisi.Name = "txtPathisi"
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = Nothing
        Me.Label2.AccessibleName = Nothing
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Font = Nothing
        Me.Label2.Name = "Label2"
        '
        'txtStoixeia
        '
        Me.txtStoixeia.AccessibleDescription = Nothing
        Me.txtStoixeia.AccessibleName = Nothing
        resources.ApplyResources(Me.txtStoixeia, "txtStoixeia")
        Me.txtStoixeia.BackgroundImage = Nothing
        Me.txtStoixeia.Font = Nothing
        Me.txtStoixeia.Name = "txtStoixeia"
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = Nothing
        Me.Label1.AccessibleName = Nothing
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Font = Nothing
        Me.Label1.Name = "Label1"
        '
        'frmReportGnwmatefsi
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmReportGnwmatefsi"
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.PrintControl, 0)
        CType(Me.fController, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtIdioskevasma As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtAM As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnCreateReport As System.Windows.Forms.Button
    Friend WithEvents txtPathisi As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtStoixeia As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class

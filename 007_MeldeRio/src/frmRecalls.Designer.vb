Partial Class frmRecalls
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents RecallsDataAdapter As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents RecallsDataset1 As RecallsDataset11
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRecalls))
        Me.RecallsDataset1 = New MeldeRio.RecallsDataset11
        Me.CtlRecalls1 = New MeldeRio.ctlRecalls
        CType(Me.RecallsDataset1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RecallsDataset1
        '
        Me.RecallsDataset1.DataSetName = "RecallsDataset1"
        Me.RecallsDataset1.Locale = New System.Globalization.CultureInfo("el-GR")
        Me.RecallsDataset1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'RecallsDataAdapter
        '
        '
        'OleDbSelectCommand1
        '
        '
        'OleDbConnection1
        '
        '
        'CtlRecalls1
        '
        Me.CtlRecalls1.CloseWindowIfNoRecalls = False
        resources.ApplyResources(Me.CtlRecalls1, "CtlRecalls1")
        Me.CtlRecalls1.LoadingData = False
        Me.CtlRecalls1.Name = "CtlRecalls1"
        '
        'frmRecalls
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.CtlRecalls1)
        Me.Name = "frmRecalls"
        CType(Me.RecallsDataset1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CtlRecalls1 As MeldeRio.ctlRecalls
End Class

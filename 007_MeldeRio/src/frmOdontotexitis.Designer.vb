Imports Infragistics.Win.UltraWinGrid

Partial Class frmOdontotexitis
    Inherits System.Windows.Forms.Form

    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DGParalaves As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents btnParalavesAdd As System.Windows.Forms.Button
    Friend WithEvents btnParalavesDelete As System.Windows.Forms.Button
    Friend WithEvents txtParalavesTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DGParagelies As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents btnParalavi As System.Windows.Forms.Button
    Friend WithEvents btnParageliesAdd As System.Windows.Forms.Button
    Friend WithEvents btnParageliesDelete As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtParageliesTotal As System.Windows.Forms.TextBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtChargesPaymentsSum As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents DGPayments As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtPaymentsSum As System.Windows.Forms.TextBox
    Friend WithEvents btnDeletePayment As System.Windows.Forms.Button
    Friend WithEvents btnNewPayment As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents DGCharges As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtChargesSum As System.Windows.Forms.TextBox
    Friend WithEvents btnDeleteCharge As System.Windows.Forms.Button
    Friend WithEvents btnNewCharge As System.Windows.Forms.Button
    Friend WithEvents DGErgasies As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents txtOdontotexnitis As System.Windows.Forms.TextBox
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents ErgasiesOleDbDataAdapter1 As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents ErgasiesDataSet1 As ErgasiesDataSet
    Friend WithEvents btnNeaErgasia As System.Windows.Forms.Button
    Friend WithEvents btnDeleteErgasia As System.Windows.Forms.Button
    Friend WithEvents ParageliesOleDbDataAdapter As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents ParageliesDataSet1 As ParageliesDataSet
    Friend WithEvents ParalavesOleDbDataAdapter As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand3 As System.Data.OleDb.OleDbCommand
    Friend WithEvents ParalavesDataSet1 As ParalavesDataSet
    Friend WithEvents XrewseisOleDbDataAdapter As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents XrewseisDataSet1 As XrewseisDataSet
    Friend WithEvents PlirwmesOleDbDataAdapter As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand5 As System.Data.OleDb.OleDbCommand
    Friend WithEvents PlirwmesDataSet1 As PlirwmesDataSet
    Friend WithEvents OleDbSelectCommand4 As System.Data.OleDb.OleDbCommand
End Class

' Edits one patient charge in a dialog. The caller supplies a cCharge and a caller form,
' FillFormWithObjectData copies the charge into the editors, and Save copies the editors back and
' inserts or modifies the charge. NewRecord and DataSaved set each other and drive the title and
' the Save button. Every editor change clears DataSaved, so closing then asks first. After a save
' or delete, the caller form reloads its charge list.
Imports DevExpress.XtraEditors
Imports MainWrk

Public Class frmCharge

    Private mblnNewRecord As Boolean
    Private mblnDataSaved As Boolean
    Private mObjCharge As MainWrk.cCharge
    Private mICharges As IChargesAndPatientTreatment

    Public Sub New()
        InitializeComponent()
    End Sub

  Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
    Me.Close()
  End Sub

  Public Property NewRecord() As Boolean
    Get
      Return Me.mblnNewRecord
    End Get
    Set(ByVal Value As Boolean)
      Me.mblnNewRecord = Value
      ' For a new record, setting DataSaved to False enables Save, but the field is then set to
      ' True directly. An untouched new form therefore keeps Save disabled and closes without
      ' asking, and the first edit clears the field again.
      If Value = True Then
        DataSaved = False
        Me.Text = rm.GetString("NEW_CHARGE")
        Me.btnDelete.Enabled = False
        Me.btnSave.Enabled = False
        Me.mblnDataSaved = True
      Else
        Me.Text = rm.GetString("CHARGE")
      End If
    End Set
  End Property

  Public Property DataSaved() As Boolean
    Get
      Return Me.mblnDataSaved
    End Get
    Set(ByVal Value As Boolean)
      Me.mblnDataSaved = Value
      ' Marking the form saved also ends the new-record state, which changes the title to the
      ' plain charge title.
      If Value = True Then
        Me.btnSave.Enabled = False
        NewRecord = False
      Else
        Me.btnSave.Enabled = True
      End If
    End Set
  End Property

  'sets the form that has activated this form
  Public Property CallerForm() As IChargesAndPatientTreatment
    Get
      Return Me.mICharges
    End Get
    Set(ByVal Value As IChargesAndPatientTreatment)
      Me.mICharges = Value
    End Set
  End Property

  Public Property objCharge() As cCharge
    Get
      Return Me.mObjCharge
    End Get
    Set(ByVal Value As cCharge)
      Me.mObjCharge = Value
    End Set
  End Property

  ''' <summary>
  ''' Any edit to the notes, date or value makes the form unsaved, which enables Save and turns on
  ''' the close prompt.
  ''' </summary>
  Private Sub _DataChanged_(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNotes.TextChanged, dtTransactionDate.TextChanged, txtValue.EditValueChanged
    DataSaved = False
  End Sub

  Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
    Try
      FillObjectWithData() 'gemisma antikeimenou
      If Me.NewRecord = True Then
        objCharge.RelatedTreatmentID = ""
        objCharge.Insert()
      Else
        objCharge.Modify()
        ' When the charge is linked to a treatment (ID above zero), the treatment is loaded, given
        ' the charge value as its price and saved, so both records show the same amount.
        If CInt(objCharge.RelatedTreatmentID) > 0 Then 'keep prices of both ends same
          Dim oPatientTreat As New cPatientTreatment
          oPatientTreat.oDB = objCharge.ObjDB
          oPatientTreat.LipsiStixeiwn(objCharge.RelatedTreatmentID)
          oPatientTreat.Price = objCharge.Value
          oPatientTreat.Modify()
          CallerForm.LoadPatientTreatmentsInGrid()
        End If
      End If
      ' DataSaved must be True before Close, or the Closing handler would ask about unsaved
      ' changes.
      Me.DataSaved = True
      Me.CallerForm.LoadCharges()
      Me.Close()
    Catch ex As Exception
      PubObjErr.ShowBadError(ex, "")
    End Try
  End Sub

  Private Sub FillObjectWithData()   'gemisma apo formas se antikeimeno vasis dosmenon
    With objCharge
      .Notes = Me.txtNotes.Text
      .TransactionDate = Me.dtTransactionDate.Value
      .Value = CType(Me.txtValue.EditValue, String)
    End With
  End Sub

  Public Sub FillFormWithObjectData()
    Dim objPatientTreatment As New cPatientTreatment

    With objCharge
      Me.txtNotes.Text = .Notes
      Me.dtTransactionDate.Value = .TransactionDate
      ' The stored value is text, so it is converted to a Decimal for the editor;
      ' FillObjectWithData converts it back to a String.
      Me.txtValue.EditValue = Convert.ToDecimal(.Value)
    End With

    If CInt(objCharge.RelatedTreatmentID) > 0 Then
      lblRelatedTreatment.Text = objPatientTreatment.GetPatientTreatmentWorkDescription(objCharge.RelatedTreatmentID, PubObjDB)
    End If
  End Sub

  Private mblnEnableTreatmentComboAndRelated As Boolean
  ''' <summary>
  ''' Only enables or disables the two related-treatment labels.
  ''' </summary>
  Public Property EnableTreatmentComboAndRelated() As Boolean
    Get
      Return mblnEnableTreatmentComboAndRelated
    End Get
    Set(ByVal Value As Boolean)
      mblnEnableTreatmentComboAndRelated = Value
      If Value = True Then
        lblRelatedTreatment.Enabled = True
        lblRelatedTreatment1.Enabled = True
      Else
        lblRelatedTreatment.Enabled = False
        lblRelatedTreatment1.Enabled = False
      End If
    End Set
  End Property

  Private Sub frmCharge_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
    Dim MsgBoxStyle As MsgBoxStyle = MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2
    ' Only an unsaved form prompts. Yes lets it close without saving, and No cancels the close.
    If Me.DataSaved = False Then
      Select Case MsgBox(rm.GetString("Q_SAVE_CLOSE_WINDOW"), MsgBoxStyle, PubAppName)
        Case MsgBoxResult.Yes
          e.Cancel = False
        Case MsgBoxResult.No
          e.Cancel = True
      End Select
    End If
  End Sub

  Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
    Try
      ' The caller form does the deletion. Only when it reports success is the list reloaded and
      ' the form closed, with DataSaved set first to skip the prompt.
      If CallerForm.DeleteCharge() = True Then
        CallerForm.LoadCharges()
        Me.DataSaved = True
        Me.Close()
      End If
    Catch ex As Exception
      PubObjErr.ShowBadError(ex, "")
    End Try
  End Sub

  Private Sub frmCharge_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

  End Sub

  Private Sub frmCharge_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
    If Me.NewRecord = True Then
      txtValue.Focus()
      ' For a new discount, a minus keystroke goes to the focused value editor so the amount
      ' starts negative. The notes are also prefilled, which through TextChanged enables Save.
      If PatientChargeType = ChargeType.DISCOUNT Then
        SendKeys.Send("{SUBTRACT}")
        txtNotes.Text = rm.GetString("DISCOUNT_WITH_STARS")
      End If
    End If
  End Sub

  ''' <summary>
  ''' Set by the caller before the form is shown and read only in the Shown handler.
  ''' </summary>
  Private mPatientChargeType As ChargeType = 0

  Public Property PatientChargeType() As ChargeType
    Get
      Return mPatientChargeType
    End Get
    Set(ByVal Value As ChargeType)
      mPatientChargeType = Value
    End Set
  End Property

End Class

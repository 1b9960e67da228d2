''' <summary>
''' The implant panel of a treatment whose work carries implant information: the implant's make,
''' diameter, length and lot, written as free text. PATIENTTREATMENT has no columns for them, so
''' what is typed here is not stored.
''' </summary>
Public Class ctlPatientTreatmentImplantData
    Inherits DevExpress.XtraEditors.XtraUserControl

    Public LabelControlTitle As New DevExpress.XtraEditors.LabelControl
    Public MemoEditImplant As New DevExpress.XtraEditors.MemoEdit

    Public Sub New()
        MyBase.New()
        LabelControlTitle.Text = "Εμφύτευμα (τύπος, διάμετρος, μήκος, παρτίδα)"
        LabelControlTitle.Dock = DockStyle.Top
        MemoEditImplant.Dock = DockStyle.Fill
        Me.Controls.Add(MemoEditImplant)
        Me.Controls.Add(LabelControlTitle)
        Me.Size = New Size(300, 80)
    End Sub

End Class

' Bundles a patient treatment with the outline pen, fill pen, dash colour and treatment-work
' settings used to draw it. The constructor sets every field from its arguments, and all fields
' stay public and can be changed afterwards.
Imports System.Math
Imports System.Drawing

Public Class cToothGefyra
    ''' <summary>
    ''' Field initialisers run before the constructor body, so these default objects are created
    ''' first and are then replaced or, for TreatmentWork, filled in.
    ''' </summary>
    Public PatientTreatment As New cPatientTreatment
    Public Perigramma As New Drawing.Pen(Color.Black)
    Public Gemisma As New Drawing.Pen(Color.Black)
    Public BrushDashColor As New Drawing.Color
    Public TreatmentWork As New cTreatmentWork(Nothing)

    Public Sub New(ByVal oPatientTreatment As cPatientTreatment, ByVal oPerigramma As Drawing.Pen, ByVal oGemisma As Drawing.Pen, ByVal oBrushDashColor As Drawing.Color, ByVal oTreatmentWork As cTreatmentWork)
        ' Keeps a reference to the caller's treatment object rather than a copy, so later changes
        ' to it are visible here.
        Me.PatientTreatment = oPatientTreatment
        PatientTreatment.GefyraApo = oPatientTreatment.GefyraApo
        PatientTreatment.GefyraEws = oPatientTreatment.GefyraEws
        ' Clone gives this instance its own pens, so the caller may change or dispose theirs
        ' without affecting this one.
        Perigramma = oPerigramma.Clone
        Gemisma = oGemisma.Clone
        BrushDashColor = oBrushDashColor

        ' The object created at field initialisation receives the source's settings property by
        ' property; oTreatmentWork itself is not stored. A property added to cTreatmentWork is
        ' carried over only if it is listed here.
        TreatmentWork.AllouBrushDashColor = oTreatmentWork.AllouBrushDashColor
        TreatmentWork.AllouPerigrammaColor = oTreatmentWork.AllouPerigrammaColor
        TreatmentWork.Brush = oTreatmentWork.Brush
        TreatmentWork.BrushDashColorTrancparency = oTreatmentWork.BrushDashColorTrancparency
        TreatmentWork.DashStyle = oTreatmentWork.DashStyle
        TreatmentWork.Gemisma = oTreatmentWork.Gemisma
        TreatmentWork.ID = oTreatmentWork.ID
        TreatmentWork.Perigramma = oTreatmentWork.Perigramma
        TreatmentWork.SxedioBrushDashColor = oTreatmentWork.SxedioBrushDashColor
        TreatmentWork.SxedioPerigrammaColor = oTreatmentWork.SxedioPerigrammaColor
        TreatmentWork.TransparentGemismatos = oTreatmentWork.TransparentGemismatos
        TreatmentWork.TransparentPerigrammatos = oTreatmentWork.TransparentPerigrammatos
        TreatmentWork.XrwmaAllou = oTreatmentWork.XrwmaAllou
        TreatmentWork.XrwmaPlano = oTreatmentWork.XrwmaPlano
        TreatmentWork.XrwmaYparxousa = oTreatmentWork.XrwmaYparxousa
        TreatmentWork.YparxousaBrushDashColor = oTreatmentWork.YparxousaBrushDashColor
        TreatmentWork.YparxousaPerigrammaColor = oTreatmentWork.YparxousaPerigrammaColor

    End Sub

End Class

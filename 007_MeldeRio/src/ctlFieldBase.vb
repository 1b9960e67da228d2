''' <summary>
''' Base of the history field controls (ctlLabel and the controls built on it, ctlPerioRiskRadarPrognwsi).
''' A field reads its own columns, named after the control's Name plus a suffix, from the record
''' that its ctlIstorikoBase loads, and hands them back as parameters when that control saves.
''' A field that holds a value is shown highlighted.
''' </summary>
Public Class ctlFieldBase
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' Raised with NotifyParentForDataChanged, so that a field holding this one can follow it.
    ''' </summary>
    Public Event DataChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    Private m_Highlighted As Boolean
    Private m_NormalBackColor As Color

    ''' <summary>
    ''' Set by the derived controls from ShouldHighlightControl whenever their value changes.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property Highlighted() As Boolean
        Get
            Return m_Highlighted
        End Get
        Set(ByVal value As Boolean)
            If value = m_Highlighted Then Return
            If value Then
                m_NormalBackColor = Me.BackColor
                Me.BackColor = Color.FromArgb(255, 255, 192)
            Else
                Me.BackColor = m_NormalBackColor
            End If
            m_Highlighted = value
        End Set
    End Property

    ''' <summary>
    ''' True when the field holds a value. The derived controls add their own editors with Or.
    ''' </summary>
    Public Overridable Function ShouldHighlightControl() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Reads the field's columns from the current row. The base has no columns of its own.
    ''' </summary>
    Public Overridable Sub LoadData(ByVal record As System.Data.IDataReader)
    End Sub

    ''' <summary>
    ''' The field's values as parameters named "@" + column. The base adds none.
    ''' </summary>
    Public Overridable Function GetDataParameters() As List(Of IDbDataParameter)
        Return New List(Of IDbDataParameter)
    End Function

    ''' <summary>
    ''' Raises DataChanged and tells the ctlIstorikoBase that holds this field that its data
    ''' changed.
    ''' </summary>
    Protected Sub NotifyParentForDataChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent DataChanged(sender, e)
        Dim ctl As Control = Me.Parent
        Do While ctl IsNot Nothing
            If TypeOf ctl Is ctlIstorikoBase Then
                CType(ctl, ctlIstorikoBase).OnFieldDataChanged(sender, e)
                Exit Do
            End If
            ctl = ctl.Parent
        Loop
    End Sub

End Class

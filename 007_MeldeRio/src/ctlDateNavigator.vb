' Exposes the scheduler date navigator's shown range widened to eight days earlier and fourteen
' days later.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraScheduler
Public Class ctlDateNavigator
    Inherits DevExpress.XtraScheduler.DateNavigator
    Public ReadOnly Property MyStartDate As Date
        Get
            ' A start on the 10th gives the 2nd; the base StartDate is left as it is.
            Return MyBase.StartDate.AddDays(-8)
        End Get
    End Property
    Public ReadOnly Property MyEndDate As Date
        Get
            ' An end on the 10th gives the 24th.
            Return MyBase.EndDate.AddDays(14)
        End Get
    End Property
    
End Class

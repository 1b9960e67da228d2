''' <summary>
''' The dialog is opened by the calendar form frmAsthenisRandevou (its CallerForm), which it updates
''' after saving or deleting. The program's PubFrmAsthenisRandevou holds the newer frmAppointments,
''' so within this dialog the name stands for the calendar form that opened it.
''' </summary>
Partial Public Class frmAstheniRandevouDialog

    Private ReadOnly Property PubFrmAsthenisRandevou() As frmAsthenisRandevou
        Get
            Return TryCast(CallerForm, frmAsthenisRandevou)
        End Get
    End Property

    Private Property IEpilogiAstheni_EpilegmenosAsthenis(ByVal intCaller As MainWrk.modEnums.Source) As MainWrk.cAsthenis Implements MainWrk.IEpilogiAstheni.EpilegmenosAsthenis
        Get
            Return EpilegmenosAsthenis
        End Get
        Set(ByVal value As MainWrk.cAsthenis)
            EpilegmenosAsthenis = value
        End Set
    End Property

End Class

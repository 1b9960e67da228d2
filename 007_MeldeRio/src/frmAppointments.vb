' Hosts the CtlAppointments1 scheduler control in a window and exposes it through IRandevou. Load
' restores the saved window position; closing saves the scheduler layout (FormClosing), then the
' window position, and clears the global PubFrmAsthenisRandevou reference.
Imports MainWrk.modEnums
''' <summary>
''' Αυτή η φόρμα βαλθήκε ΕΠΙΤΕΛΟΥΣ να φτιάξει το CtlAppointments
''' </summary>
Public Class frmAppointments
   Implements MainWrk.IRandevou

   Private Sub frmAppointments_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
      PubObjFrm.SaveFormPosition(Me)
      PubFrmAsthenisRandevou = Nothing
   End Sub
   Private Sub frmAppointments_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
      CtlAppointments1.SaveSchedulerLayout()
   End Sub
   Private Sub frmAppointments_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
      PubObjFrm.LoadFormPosition(Me)
   End Sub
   Public Sub LoadRandevou(ByVal ReloadAllRecalls As Boolean) Implements MainWrk.IRandevou.LoadRandevou
      ' ReloadAllRecalls is ignored: every call reloads all scheduler data with both extra flags
      ' False.
      CtlAppointments1.LoadSchedulerData(ctlAppointments.enumSchedulerData.All, False, False)
   End Sub
   Public Property RandevouLocked() As Boolean Implements MainWrk.IRandevou.RandevouLocked
      Get
         ' Always unlocked; the setter discards the value.
         Return False
      End Get
      Set(ByVal value As Boolean)
      End Set
   End Property

End Class

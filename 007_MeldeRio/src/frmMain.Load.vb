' Prepares the main window on load by restoring its saved placement and then setting the title and
' toolbar item visibility from the active user's role, the active provider, the UIStyle setting
' and the license state. The UIStyle value decides whether child forms open as tabs or as free MDI
' windows.
Imports MainWrk
Imports Nini.Config
Imports MainWrk.ModuleWrkMe
Imports MainWrk.ModWrkMe
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraReports.UserDesigner
Imports DevExpress.XtraScheduler.Outlook

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements IEpilogiAstheni


    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The title starts as the application name, and the provider's full name is added further
        ' down when one is active.
        Me.Text = PubAppName


        'Get form settings
        PubObjFrm.LoadFormPositionWnd(Me)
        LoadMenuAndDock()
        ' Non-administrators lose the statistics and report items, while administrators keep
        ' whatever visibility those items already have.
        If Not PubActiveUserRole.IsAdministrator Then
            BarStatistics.Visibility = DevExpress.XtraBars.BarItemVisibility.Never 'BarItemVisibility
            BarStatistika_Logariasmwn_Asthenwn.Visibility = DevExpress.XtraBars.BarItemVisibility.Never 'BarItemVisibility
            BarStatistika_Randevou_Asthenwn.Visibility = DevExpress.XtraBars.BarItemVisibility.Never 'BarItemVisibility
            BarAnaforaListAstheneisXrewseisPlirwmes.Visibility = DevExpress.XtraBars.BarItemVisibility.Never 'BarItemVisibility
            BarAnaforaOdontiatrikesErgasiesSynola.Visibility = DevExpress.XtraBars.BarItemVisibility.Never 'BarItemVisibility

        End If

        If Not PubActiveProvider Is Nothing Then
            Me.Text = Me.Text & String.Format(" ({0})", PubActiveProvider.GetFullName)
        End If

        UltraTabIRC.Tabs("status").Text = rm.GetString("STATUS")

        ' The UI style is applied only when no child forms are open yet, so existing children are
        ' never moved between tabbed and windowed mode.
        If Me.MdiChildren.Length = 0 Then
            ' A UIStyle of 0, which is also the result when the key is missing, attaches the
            ' tabbed MDI manager and hides the arrange, minimize-all and normal-all items.
            If PubObjNINI.Configs("Settings").GetInt("UIStyle", 0) = 0 Then
                XtraTabbedMdiManager1.MdiParent = Me
                BarOrizontiaParathesi.Visibility = DevExpress.XtraBars.BarItemVisibility.Never 'BarItemVisibility
                BarKatakorifiParathesi.Visibility = DevExpress.XtraBars.BarItemVisibility.Never 'BarItemVisibility
                BarEpikalipsi.Visibility = DevExpress.XtraBars.BarItemVisibility.Never 'BarItemVisibility
                BarMinimizeAll.Visibility = DevExpress.XtraBars.BarItemVisibility.Never 'BarItemVisibility
                BarNormalAll.Visibility = DevExpress.XtraBars.BarItemVisibility.Never 'BarItemVisibility
            Else
                ' Any other value detaches the manager so children become ordinary MDI windows,
                ' and the arrange items are shown.
                XtraTabbedMdiManager1.MdiParent = Nothing
                BarOrizontiaParathesi.Visibility = DevExpress.XtraBars.BarItemVisibility.Always 'BarItemVisibility
                BarKatakorifiParathesi.Visibility = DevExpress.XtraBars.BarItemVisibility.Always 'BarItemVisibility
                BarEpikalipsi.Visibility = DevExpress.XtraBars.BarItemVisibility.Always 'BarItemVisibility
                BarMinimizeAll.Visibility = DevExpress.XtraBars.BarItemVisibility.Always 'BarItemVisibility
                BarNormalAll.Visibility = DevExpress.XtraBars.BarItemVisibility.Always 'BarItemVisibility
            End If

        End If

        ' Only trial licenses show Buy Now and hide Renew Subscription; in other cases Renew
        ' Subscription is left as it is.
        If Not PubLicense.isTrial() Then
            BarBuyNow.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        Else
            BarBuyNow.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            BarRenewSubscription.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        End If

        ' The tab manager background follows the Control color of the global look and feel.
        XtraTabbedMdiManager1.Appearance.BackColor = LookAndFeelHelper.GetSystemColor(PubFrmMain.DefaultLookAndFeelGlobal.LookAndFeel, System.Drawing.SystemColors.Control)

    End Sub

End Class

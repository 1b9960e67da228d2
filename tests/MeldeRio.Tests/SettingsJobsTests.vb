Imports System.Reflection
Imports System.Windows.Forms
Imports FirebirdSql.Data.FirebirdClient
Imports MeldeRio

' Practice details, options and users, reached from the main menu as the user does.
<Collection("MeldeRio main window")>
Public Class SettingsJobsTests
    Implements IClassFixture(Of MainWrkDatabase)

    ''' <summary>
    ''' xUnit creates one fixture instance for the whole class and hands it to each test's
    ''' constructor, so these tests share its database and connection.
    ''' </summary>
    Private ReadOnly db As MainWrkDatabase

    Public Sub New(ByVal fixture As MainWrkDatabase)
        db = fixture
    End Sub

    <Fact>
    Public Sub ThePracticeDetailsAreSavedToThePracticeRecord()
        ' Using disposes the session even when an assertion throws, so each test ends its own
        ' session before the next one starts.
        Using s As New MeldeRioSession(db, MeldeRioSession.NoList())
            s.Click("BarPlirofories_Iatriou")
            ' The form is waited for rather than assumed after the click; if it never shows, the
            ' assertion message lists the session's collected errors joined by " | ".
            Assert.True(s.WaitFor(Function() PubFrmPractice IsNot Nothing AndAlso PubFrmPractice.Visible), String.Join(" | ", s.Errors))
            ' The edit and the save run in one OnUI call, so the save sees the new text;
            ' PerformClick raises the button's Click as a user click would.
            s.OnUI(Sub()
                       MeldeRioSession.Named(Of TextBox)(PubFrmPractice, "txtEidikotita").Text = "Ενδοδοντολόγος"
                       MeldeRioSession.Named(Of Button)(PubFrmPractice, "btnSave").PerformClick()
                   End Sub)
            ' The result is read back through a fresh practice-info object loaded from the
            ' database, not from the form, so the check passes only if the save reached the stored
            ' record.
            Dim objInfo As New MainWrk.cPracticeInfo(db.objDB)
            objInfo.LoadPracticeInfoData()
            Assert.Equal("Ενδοδοντολόγος", objInfo.Eidikotita)
            ' Checked last so that any error the session recorded during the save fails the test,
            ' even one that did not stop the save.
            Assert.Empty(s.Errors)
        End Using
    End Sub

    <Fact>
    Public Sub AnOptionChangedInTheOptionsIsSavedToTheSettingsFile()
        Using s As New MeldeRioSession(db, MeldeRioSession.NoList())
            ' The current flag is read first and the checkbox is set to its opposite, so the test
            ' works whichever value an earlier run left: False before means True must be saved.
            Dim blnBefore As Boolean = s.OnUI(Function() PubObjNINI.Configs("Settings").GetBoolean("PaymentsRecall", False))
            s.Click("BarEpiloges")
            Assert.True(s.WaitFor(Function() PubFrmEpiloges IsNot Nothing AndAlso PubFrmEpiloges.Visible), String.Join(" | ", s.Errors))
            s.OnUI(Sub()
                       MeldeRioSession.Named(Of CheckBox)(PubFrmEpiloges, "chPaymentRecall").Checked = Not blnBefore
                       MeldeRioSession.Named(Of Button)(PubFrmEpiloges, "btnSave").PerformClick()
                   End Sub)
            ' The settings file beside the program's assembly is reopened from disk, so the check
            ' sees only what btnSave wrote, not the configuration held in memory.
            Dim objSaved As New Nini.Config.XmlConfigSource(Path.Combine(Path.GetDirectoryName(GetType(frmMain).Assembly.Location), "AppConfig.nini.xml"))
            ' The default passed is the old value, so a missing key reads as blnBefore and fails
            ' the assertion just as an unchanged value would.
            Assert.Equal(Not blnBefore, objSaved.Configs("Settings").GetBoolean("PaymentsRecall", blnBefore))
            Assert.Empty(s.Errors)
        End Using
    End Sub

    <Fact>
    Public Sub ANewUserIsSavedToTheProvidersAndShownInTheUserList()
        Using s As New MeldeRioSession(db, MeldeRioSession.NoList())
            s.Click("BarUserPermissions")
            Assert.True(s.WaitFor(Function() PubFrmUserPermissions IsNot Nothing AndAlso PubFrmUserPermissions.Visible), String.Join(" | ", s.Errors))
            ' The button is found by its localized caption from the resource manager rather than
            ' by name; the click is posted, and the dialog it opens is polled for separately.
            s.Post(Sub() MeldeRioSession.AllControls(PubFrmUserPermissions).OfType(Of Button)().First(Function(b) b.Text = rm.GetString("NEW_RECORD")).PerformClick())
            Dim frm As frmUserInfo = Nothing
            ' frm is assigned inside the lambda on each poll, so after the wait it holds the
            ' dialog that became visible.
            Assert.True(s.WaitFor(Function()
                                      frm = Application.OpenForms.OfType(Of frmUserInfo)().FirstOrDefault()
                                      Return frm IsNot Nothing AndAlso frm.Visible
                                  End Function), String.Join(" | ", s.Errors))
            ' The name fields of the user's card, as the user fills them; Enter saves.
            Dim ctl As Control = MeldeRioSession.AllControls(frm).OfType(Of ctlUserInfo)().First()
            ' The name fields are non-public instance properties of ctlUserInfo, so they are read
            ' by reflection; a property that is not found yields Nothing and GetValue then throws.
            Dim Field = Function(strName As String) CType(GetType(ctlUserInfo).GetProperty(strName, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(ctl), Control)
            s.OnUI(Sub()
                       Field("txtName").Text = "Ελένη"
                       Field("txtLastName").Text = "Χρηστίδου"
                       CType(frm.AcceptButton, Button).PerformClick()
                   End Sub)
            ' The dialog hiding marks the save as finished; the database is queried only after
            ' that.
            Assert.True(s.WaitFor(Function() Not frm.Visible), String.Join(" | ", s.Errors))
            ' The query runs on the fixture's own connection cast to FbConnection, with parameters
            ' for both names; exactly one matching provider row is expected.
            Using objCommand As New FbCommand("SELECT COUNT(*) FROM PROVIDERS WHERE NAME = @p0 AND LAST_NAME = @p1", CType(db.objDB.Connection, FbConnection))
                objCommand.Parameters.AddWithValue("@p0", "Ελένη")
                objCommand.Parameters.AddWithValue("@p1", "Χρηστίδου")
                Assert.Equal(1, Convert.ToInt32(objCommand.ExecuteScalar()))
            End Using
            ' Every cell of every grid on the permissions form is flattened to text on the UI
            ' thread, so the last name only has to appear somewhere in the refreshed list.
            Assert.Contains("Χρηστίδου", s.OnUI(Function() MeldeRioSession.AllControls(PubFrmUserPermissions).OfType(Of DataGridView)().SelectMany(Function(g) g.Rows.Cast(Of DataGridViewRow)()).
                SelectMany(Function(r) r.Cells.Cast(Of DataGridViewCell)()).Select(Function(c) Convert.ToString(c.Value)).ToArray()))
            Assert.Empty(s.Errors)
        End Using
    End Sub

    ' With roles on, the start asks who signs in: the user picks the doctor (an administrator) from
    ' the Χρήστης list, which then shows the name and hands the focus to the password box (which hides
    ' what is typed); a wrong password is refused and the dialog stays, the right one opens the main
    ' window with the doctor's role.
    <Fact>
    Public Sub WithRolesOnTheStartSignsInThePickedUserWithTheirPasswordOnly()
        ' The stored password is the hash from cProvider.GetPasswordHash, and both updates are
        ' made before the session starts because the sign-in dialog appears during the start.
        db.Scalar("UPDATE PROVIDERS SET PASSWORD = @p0 WHERE ID = @p1", New MainWrk.cProvider().GetPasswordHash("odontiatros"), 100)
        db.Scalar("UPDATE PRACTICEINFO SET ROLES_ENABLED = @p0", 1)
        ' The Finally turns roles off and clears the password again even if an assertion fails, so
        ' later tests start without the sign-in dialog.
        Try
            ' These locals are filled inside SignIn while the session starts and are asserted only
            ' after the session exists.
            Dim strShown As String = Nothing, blnStayed, blnPasswordNext As Boolean
            Dim SignIn = Sub(s As MeldeRioSession)
                             Dim frm As frmRoleSelect = MeldeRioSession.Shown(s, Function() Application.OpenForms.OfType(Of frmRoleSelect)().FirstOrDefault())
                             Dim cbo = MeldeRioSession.Named(Of DevExpress.XtraEditors.ComboBoxEdit)(frm, "cboUser")
                             Dim txtPassword = MeldeRioSession.Named(Of TextBox)(frm, "txtPassword")
                             ' The combo's button opens the list; a click on the doctor picks him.
                             s.OnUI(Sub() MeldeRioSession.AllControls(cbo).OfType(Of Button)().First().PerformClick())
                             s.OnUI(Sub()
                                        Dim lst As ListBox = Application.OpenForms.OfType(Of DevExpress.XtraEditors.Popup.PopupBaseForm)().SelectMany(Function(f) MeldeRioSession.AllControls(f)).OfType(Of ListBox)().First()
                                        ' FindIndex gives -1 when no item has that text, which
                                        ' clears the selection and makes the shown-name assertion
                                        ' fail.
                                        lst.SelectedIndex = lst.Items.Cast(Of Object)().ToList().FindIndex(Function(o) o.ToString() = "Ιατρός")
                                        cbo.ClosePopup()
                                        ' The text is taken only while the mask box is visible;
                                        ' otherwise an empty string is kept, which Assert.Equal
                                        ' then rejects.
                                        strShown = If(cbo.MaskBox.Visible, cbo.MaskBox.Text, "")
                                        ' The flag is true only when the password box has the
                                        ' focus and masks input with '*'.
                                        blnPasswordNext = txtPassword.Focused AndAlso txtPassword.PasswordChar = "*"c
                                    End Sub)
                             s.Post(Sub()
                                        txtPassword.Text = "odontotexnitis"
                                        frm.AcceptButton.PerformClick()
                                    End Sub)
                             ' The watchdog reads and closes the message; the dialog then takes input again.
                             blnStayed = s.WaitFor(Function()
                                                       ' Stayed means a message was recorded while the
                                                       ' dialog is still enabled and visible, so the
                                                       ' refusal did not close it.
                                                       frm.Invalidate()
                                                       Return s.Messages.Count > 0 AndAlso frm.Enabled AndAlso frm.Visible
                                                   End Function)
                             ' Only after the refusal is the right password posted; it closes the
                             ' dialog and lets the program's start continue.
                             s.Post(Sub()
                                        txtPassword.Text = "odontiatros"
                                        frm.AcceptButton.PerformClick()
                                    End Sub)
                         End Sub
            ' objAtStart hands SignIn to the session so that it runs during start-up; the Using
            ' body runs after the sign-in is done.
            Using s As New MeldeRioSession(db, MeldeRioSession.NoList(), objAtStart:=SignIn)
                Assert.Equal("Ιατρός", strShown)
                Assert.True(blnPasswordNext)
                ' Exactly one message, the localized invalid-password text, must have been
                ' recorded, so the right password must raise none.
                Assert.Equal({s.OnUI(Function() rm.GetString("PASSWORD_NOT_VALID"))}, s.Messages)
                Assert.True(blnStayed)
                Assert.Equal(100, s.OnUI(Function() PubActiveProvider.ID))
                Assert.Equal(2, s.OnUI(Function() PubActiveUserRole.ID))
                Assert.Empty(s.Errors)
            End Using
        Finally
            db.Scalar("UPDATE PRACTICEINFO SET ROLES_ENABLED = @p0", 0)
            db.Scalar("UPDATE PROVIDERS SET PASSWORD = NULL WHERE ID = @p0", 100)
        End Try
    End Sub

    ' The chat connects to the IRC server of the Chat settings (ngircd on 127.0.0.1:6667 here), joins
    ' the startup channel and sends what the user types there; the menu item disconnects it again.
    <Fact>
    Public Sub TheChatConnectsJoinsTheStartupChannelAndSendsAMessage()
        ' The nick is built from the tick count modulo 100000, e.g. 1234567 gives mr34567, so
        ' reruns seldom meet a nick still held on the server.
        Dim strNick As String = "mr" & (Environment.TickCount Mod 100000).ToString()
        ' A second IRC client registers and joins first as a listener, so it can read the
        ' program's message and later leave the channel.
        Using objListener As New Net.Sockets.TcpClient("127.0.0.1", 6667), objReader As New StreamReader(objListener.GetStream())
            Dim objWriter As New StreamWriter(objListener.GetStream()) With {.AutoFlush = True, .NewLine = vbCrLf}
            ' The listener's nick is the program's nick prefixed with l, so the two never clash.
            objWriter.Write("NICK l" & strNick & vbCrLf & "USER l 0 * :l" & vbCrLf & "JOIN #MeldeRio" & vbCrLf)
            ' The program's chat nick is set in the configuration before start, so the test can
            ' find it in the channel's user list.
            Using s As New MeldeRioSession(db, Sub() PubObjNINI.Configs("Chat").Set("SyzitiseisNickName", strNick))
                s.Click("BarSyndesiSyzitiseis")
                Dim objPage As TabPage = Nothing
                Assert.True(s.WaitFor(Function()
                                          objPage = MeldeRioSession.AllControls(PubFrmMain).OfType(Of TabPage)().FirstOrDefault(Function(p) p.Text.StartsWith("#MeldeRio"))
                                          ' A leading @ (the IRC operator mark) is trimmed before
                                          ' the name is compared with the nick.
                                          Return objPage IsNot Nothing AndAlso MeldeRioSession.AllControls(objPage).OfType(Of ListBox)().Single().Items.Cast(Of Object)().Any(Function(u) u.ToString().TrimStart("@"c) = strNick)
                                      End Function), String.Join(" | ", s.Errors))
                Assert.Equal(rm.GetString("DISCONNECT"), s.OnUI(Function() MeldeRioSession.Named(Of Button)(PubFrmMain, "btnStatusDisconnect").Text))
                s.OnUI(Sub()
                           Dim txtMessage As TextBox = MeldeRioSession.AllControls(objPage).OfType(Of TextBox)().Single()
                           txtMessage.Text = "Kalimera"
                           ' OnKeyPress is protected, so it is invoked by reflection with an Enter
                           ' key press, as typing Enter in the box would do.
                           GetType(Control).GetMethod("OnKeyPress", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(txtMessage, {New KeyPressEventArgs(ChrW(Keys.Enter))})
                       End Sub)
                ' A ten-second receive timeout makes ReadLine fail rather than hang if the message
                ' never arrives.
                objListener.ReceiveTimeout = 10000
                Dim strLine As String = objReader.ReadLine()
                ' Other server lines are read and dropped until the program's channel message
                ' appears.
                While Not strLine.Contains("PRIVMSG #MeldeRio :Kalimera")
                    strLine = objReader.ReadLine()
                End While
                ' The other user leaves the channel: its line is written and the channel's tab counts
                ' one user. (Under Mono the text pane itself stays empty, its user32 calls fail.)
                objWriter.Write("PART #MeldeRio :Kalinixta" & vbCrLf)
                ' After the listener parts, the tab title must count only the program's own user;
                ' on failure the current title is reported.
                Assert.True(s.WaitFor(Function() objPage.Text = "#MeldeRio [1]"), s.OnUI(Function() objPage.Text))
                ' A second click on the same menu item disconnects, which the button text
                ' switching back to the localized CONNECT confirms.
                s.Click("BarSyndesiSyzitiseis")
                Assert.True(s.WaitFor(Function() MeldeRioSession.Named(Of Button)(PubFrmMain, "btnStatusDisconnect").Text = rm.GetString("CONNECT")))
                Assert.Empty(s.Errors)
            End Using
        End Using
    End Sub
End Class

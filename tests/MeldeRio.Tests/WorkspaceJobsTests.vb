Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms
Imports FirebirdSql.Data.FirebirdClient
Imports MeldeRio

' The workspace of the main window: a patient's images and documents, the session's selected
' patient with the bridge buttons that read it, and the Window menu.
<Collection("MeldeRio main window")>
Public Class WorkspaceJobsTests
    Implements IClassFixture(Of MainWrkDatabase)

    Private ReadOnly db As MainWrkDatabase

    ''' <summary>
    ''' Through IClassFixture, xUnit passes every test of the class the same database, so each test
    ''' makes its patient under its own last name.
    ''' </summary>
    Public Sub New(ByVal fixture As MainWrkDatabase)
        db = fixture
    End Sub

    ' Waits until a dialog that closed itself has left its modal loop (see MeldeRioSession.CloseWindow).
    Private Shared Sub Gone(ByVal s As MeldeRioSession, ByVal frm As Form)
        ' A closed dialog can be hidden yet still in its modal loop, so both Visible and Modal
        ' must be false; on timeout the message names the form and lists the session's errors.
        Assert.True(s.WaitFor(Function()
                                  PubFrmMain.Invalidate()
                                  Return Not frm.Visible AndAlso Not frm.Modal
                              End Function), frm.Name & " did not close: " & String.Join(" | ", s.Errors))
    End Sub

    ' A button of the images window's own bar, by its caption (its items have no names).
    Private Shared Function BarButton(ByVal ctl As Control, ByVal strCaption As String) As ToolStripItem
        ' Searches every tool strip below ctl; First throws if no item has exactly this caption,
        ' so localized captions come from rm.
        Return MeldeRioSession.AllControls(ctl).OfType(Of ToolStrip)().SelectMany(Function(t) t.Items.Cast(Of ToolStripItem)()).First(Function(t) t.Text = strCaption)
    End Function

    Private Shared Function Items(ByVal ctl As Control) As ListView.ListViewItemCollection
        ' The images window has its list as the first ListView found below it.
        Return MeldeRioSession.AllControls(ctl).OfType(Of ListView)().First().Items
    End Function

    ' The images window's progress bar shows while its list loads or files are added.
    Private Shared Function Busy(ByVal ctl As Control) As Boolean
        Return MeldeRioSession.AllControls(ctl).OfType(Of ProgressBar)().First().Visible
    End Function

    ' Opens the images window and picks the patient through its patient button, as the user does.
    Private Shared Function OpenImagesOf(ByVal s As MeldeRioSession, ByVal strEponimo As String) As ctlImageScanAndBrowse
        s.Click("BarImagesAndScan")
        ' Shown waits until PubFrmImgAndScan is there, and Named then picks the browsing control
        ' by its name.
        Dim ctl As ctlImageScanAndBrowse = MeldeRioSession.Named(Of ctlImageScanAndBrowse)(MeldeRioSession.Shown(s, Function() PubFrmImgAndScan), "CtlImageScanAndBrowse1")
        ' The menu's handler lets the window draw (running pending calls, the test's too) before it
        ' loads the list; the user goes on once the click is handled and the list has loaded.
        Assert.True(s.WaitFor(Function() Not New Diagnostics.StackTrace().ToString().Contains("menuClick") AndAlso Not Busy(ctl)), String.Join(" | ", s.Errors))
        ' Posted rather than run with OnUI, because the click opens the patient picker modally and
        ' would not return until it closed.
        s.Post(Sub() BarButton(ctl, rm.GetString("PATIENTS")).PerformClick())
        Dim frmPick As frmListAstheneisEpilogi = MeldeRioSession.Shown(s, Function() Application.OpenForms.OfType(Of frmListAstheneisEpilogi)().FirstOrDefault())
        ' OnUI runs on the UI thread and waits; the last name goes into the picker's first text
        ' editor.
        s.OnUI(Sub() MeldeRioSession.AllControls(frmPick).OfType(Of DevExpress.XtraEditors.TextEdit)().First().Text = strEponimo)
        s.Post(Sub() MeldeRioSession.AllControls(frmPick).OfType(Of DevExpress.XtraEditors.SimpleButton)().First(Function(b) b.Text = "OK").PerformClick())
        Gone(s, frmPick)
        ' The control has a patient once EpilegmenosAsthenis(0) is set, and that patient's list
        ' has loaded once the progress bar is hidden.
        Assert.True(s.WaitFor(Function() ctl.EpilegmenosAsthenis(0) IsNot Nothing AndAlso Not Busy(ctl)), String.Join(" | ", s.Errors))
        Return ctl
    End Function

    ' The item of the list that shows strTitle, opened in its document window.
    Private Shared Function OpenItem(ByVal s As MeldeRioSession, ByVal ctl As ctlImageScanAndBrowse, ByVal strTitle As String) As frmDocument
        ' Selecting and clicking happen in one posted call, so the document window opens for the
        ' item just selected, without blocking the test while it is shown.
        s.Post(Sub()
                   ' An item's text has the title on its last line, so it is matched with
                   ' EndsWith.
                   Items(ctl).Cast(Of ListViewItem)().First(Function(i) i.Text.EndsWith(strTitle)).Selected = True
                   BarButton(ctl, "...").PerformClick()
               End Sub)
        Return MeldeRioSession.Shown(s, Function() Application.OpenForms.OfType(Of frmDocument)().FirstOrDefault())
    End Function

    <Fact>
    Public Sub APictureAndADocumentAddedForAPatientAreStoredListedAndShownAndOneDeletedIsGone()
        ' The patient gets the first name Ελένη, which the document window later shows before this
        ' last name.
        Dim objAsthenis As MainWrk.cAsthenis = db.NewPatient("Ακτινογραφίας")
        Dim strDir As String = Path.Combine(Path.GetTempPath(), "melderio-docs-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(strDir)
        ' A 40×30 picture filled with red, so its thumbnail and full view can be checked by colour
        ' and size.
        Using bmp As New Drawing.Bitmap(40, 30)
            Using g As Drawing.Graphics = Drawing.Graphics.FromImage(bmp)
                g.Clear(Drawing.Color.Red)
            End Using
            bmp.Save(Path.Combine(strDir, "Πανοραμική.png"), Drawing.Imaging.ImageFormat.Png)
        End Using
        File.WriteAllText(Path.Combine(strDir, "Παραπεμπτικό.txt"), "Παραπομπή")
        ' The session's setup callback turns off loading the patient list at startup.
        Using s As New MeldeRioSession(db, Sub() PubObjNINI.Configs("Settings").Set("LoadPatientListOnStartup", False))
            Dim ctl As ctlImageScanAndBrowse = OpenImagesOf(s, "Ακτινογραφίας")
            ' The user chooses both files in the file dialog and presses Open.
            s.Post(Sub() BarButton(ctl, rm.GetString("SELECT_IMAGE")).PerformClick())
            ' The open-file dialog is recognised only by its type's name.
            Dim frmOpen As Form = MeldeRioSession.Shown(s, Function() Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "DialogForm"))
            s.Post(Sub()
                       ' Both paths are typed into the dialog's editable combo box, each in double
                       ' quotes and separated by a space, which selects several files at once.
                       MeldeRioSession.AllControls(frmOpen).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = """" & Path.Combine(strDir, "Πανοραμική.png") & """ """ & Path.Combine(strDir, "Παραπεμπτικό.txt") & """"
                       MeldeRioSession.AllControls(frmOpen).OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
                   End Sub)
            Gone(s, frmOpen)
            ' Two items in the list, and two rows in DOCUMENTS for this patient, show that both
            ' files were stored.
            Assert.True(s.WaitFor(Function() Items(ctl).Count = 2 AndAlso Not Busy(ctl)), String.Join(" | ", s.Errors))
            Assert.Equal(2, db.Count("SELECT COUNT(*) FROM DOCUMENTS WHERE PATIENTID = @p0", objAsthenis.ID))
            ' The picture's thumbnail is the picture; its document window shows it whole.
            Dim objThumb As Bitmap = s.OnUI(Function()
                                                Dim objItem As ListViewItem = Items(ctl).Cast(Of ListViewItem)().First(Function(i) i.Text.EndsWith("Πανοραμική"))
                                                Return CType(objItem.ImageList.Images(objItem.ImageIndex), Bitmap)
                                            End Function)
            ' The point (48, 48) lies outside the 40×30 picture, so it can be read and be red only
            ' if the thumbnail scales the picture up.
            Assert.Equal(Color.Red.ToArgb(), objThumb.GetPixel(48, 48).ToArgb())
            Dim frmPicture As frmDocument = OpenItem(s, ctl, "Πανοραμική")
            ' The full view keeps the picture's own 40×30 size.
            Assert.Equal(New Drawing.Size(40, 30), s.OnUI(Function() MeldeRioSession.Named(Of DevExpress.XtraEditors.PictureEdit)(frmPicture, "picDocument").Image.Size))
            Assert.Equal("Ελένη Ακτινογραφίας", s.OnUI(Function() MeldeRioSession.Named(Of Control)(frmPicture, "txtOnomateponimo").Text))
            ' CloseWindow reports whether the window really closed.
            Assert.True(s.CloseWindow(frmPicture))
            ' The document is opened and deleted, the question answered Yes.
            Dim frmText As frmDocument = OpenItem(s, ctl, "Παραπεμπτικό")
            Assert.Equal(".txt", s.OnUI(Function() MeldeRioSession.Named(Of Control)(frmText, "txtFileExtension").Text))
            ' The session answers the delete confirmation Yes.
            s.AnswerYes = True
            s.Post(Sub() MeldeRioSession.Named(Of Button)(frmText, "btnDelete").PerformClick())
            Gone(s, frmText)
            ' Only the text document's row is gone; the picture's row stays.
            Assert.Equal(0, db.Count("SELECT COUNT(*) FROM DOCUMENTS WHERE PATIENTID = @p0 AND FILEEXTENSION = '.txt'", objAsthenis.ID))
            ' The last line of each item's text is the title without its extension, so the picture
            ' alone remains listed.
            Assert.Equal({"Πανοραμική"}, s.OnUI(Function() Items(ctl).Cast(Of ListViewItem)().Select(Function(i) i.Text.Split(CChar(vbLf)).Last()).ToArray()))
            Assert.True(s.CloseWindow(PubFrmImgAndScan))
            Assert.Empty(s.Errors)
        End Using
        Directory.Delete(strDir, True)
    End Sub

    <Fact>
    Public Sub ScanningADocumentReportsThatThereIsNoScanner()
        Dim objAsthenis As MainWrk.cAsthenis = db.NewPatient("Σάρωσης")
        ' The document is stored straight into the database, not through the window; FileSize is
        ' set afterwards because the initializer cannot read DocumentBLOB.
        Dim objDoc As New MainWrk.cDocument With {.objDB = db.objDB, .DocumentBLOB = System.Text.Encoding.UTF8.GetBytes("Σημείωμα"), .FileExtension = ".txt",
                                                  .FileNameWithoutExtension = "Σημείωμα", .DocumentType = MainWrk.modEnums.Document.OTHER_DOCUMENT, .DateAdded = Now}
        objDoc.FileSize = objDoc.DocumentBLOB.Length
        objDoc.RelatedPatient = objAsthenis
        objDoc.Insert()
        Using s As New MeldeRioSession(db, Sub() PubObjNINI.Configs("Settings").Set("LoadPatientListOnStartup", False))
            Dim ctl As ctlImageScanAndBrowse = OpenImagesOf(s, "Σάρωσης")
            Dim frm As frmDocument = OpenItem(s, ctl, "Σημείωμα")
            ' The user opens the picture's menu and chooses Scan.
            s.Post(Sub()
                       Dim objPicture As Control = MeldeRioSession.Named(Of Control)(frm, "picDocument")
                       Dim objMenu As ContextMenuStrip = objPicture.ContextMenuStrip
                       objMenu.Show(objPicture, New Drawing.Point(5, 5))
                       Dim objScan As ToolStripItem = objMenu.Items.Cast(Of ToolStripItem)().First(Function(t) CType(t.Tag, DevExpress.XtraBars.BarItem).Name = "BarScan")
                       objMenu.Close()
                       objScan.PerformClick()
                   End Sub)
            ' Messages collects the message boxes shown; Single requires exactly one, the
            ' no-scanner report.
            Assert.True(s.WaitFor(Function() s.Messages.Count > 0), String.Join(" | ", s.Errors))
            Assert.Contains("scanner", s.Messages.Single(), StringComparison.OrdinalIgnoreCase)
            Assert.True(s.CloseWindow(frm))
            Assert.True(s.CloseWindow(PubFrmImgAndScan))
            Assert.Empty(s.Errors)
        End Using
    End Sub

    <Fact>
    Public Sub ABridgeButtonStartsItsProgramWithTheSelectedPatientOrWithoutOne()
        ' The bridge program below is a shell script, so the test runs only under Mono.
        If Type.GetType("Mono.Runtime") Is Nothing Then Return ' the bridge program here is a shell script
        Dim objAsthenis As MainWrk.cAsthenis = db.NewPatient("Γεφυρίδη")
        Dim strDir As String = Path.Combine(Path.GetTempPath(), "melderio-bridge-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(strDir)
        Dim strCalls As String = Path.Combine(strDir, "calls.txt")
        Dim strScript As String = Path.Combine(strDir, "viewer.sh")
        ' Each launch of the script appends its first argument to calls.txt, one line per start.
        File.WriteAllText(strScript, "#!/bin/sh" & vbLf & "echo ""$1"" >> '" & strCalls & "'" & vbLf)
        ' The script must be executable to be started as a bridge program.
        Diagnostics.Process.Start("chmod", "+x """ & strScript & """").WaitForExit()
        ' The bridge row goes straight into BRIDGES with ID 2101, which the Finally block deletes.
        Using objCommand As New FbCommand("INSERT INTO BRIDGES (ID, BUTTONTITLE, BRIDGEAPPLICATION, BRIDGEPARAMETERS, BRIDGEHIDE, PROCESSNAME, TIMEOUT) " &
                                          "VALUES (@p0, @p1, @p2, @p3, 0, '', 0)", CType(db.objDB.Connection, FbConnection))
            objCommand.Parameters.AddWithValue("@p0", 2101)
            objCommand.Parameters.AddWithValue("@p1", "Ακτινογράφος")
            objCommand.Parameters.AddWithValue("@p2", strScript)
            ' The parameters hold the placeholders [.ID.], [.LastName.] and [.FirstName.] for the
            ' selected patient.
            objCommand.Parameters.AddWithValue("@p3", "/P:[.ID.];[.LastName.];[.FirstName.]")
            objCommand.ExecuteNonQuery()
        End Using
        Try
            Using s As New MeldeRioSession(db, Sub() PubObjNINI.Configs("Settings").Set("LoadPatientListOnStartup", False))
                ' The button sits on the bridges bar; no patient is selected yet, as in a fresh start.
                Assert.True(s.OnUI(Function() MeldeRioSession.FindBarStripItem(PubFrmMain, "Bridge").Text = "Ακτινογράφος" AndAlso MeldeRioSession.FindBarStripItem(PubFrmMain, "Bridge").Owner.Visible))
                s.Click("Bridge")
                Assert.True(s.WaitFor(Function() File.Exists(strCalls) AndAlso File.ReadAllLines(strCalls).Length = 1), String.Join(" | ", s.Errors))
                ' With no patient selected, the placeholders reach the program unchanged.
                Assert.Equal("/P:[.ID.];[.LastName.];[.FirstName.]", File.ReadAllLines(strCalls)(0))
                ' The user opens the patient from the list: the patient becomes the selected one.
                MeldeRioSession.ShowPatient(s, "Γεφυρίδη")
                Assert.Equal(objAsthenis.ID, s.OnUI(Function() PubEpilegmenosAsthenis?.ID))
                s.Click("Bridge")
                Assert.True(s.WaitFor(Function() File.ReadAllLines(strCalls).Length = 2), String.Join(" | ", s.Errors))
                ' With a selected patient, each placeholder is replaced: a patient with ID 57
                ' would give "/P:57;Γεφυρίδη;Ελένη".
                Assert.Equal("/P:" & objAsthenis.ID & ";Γεφυρίδη;Ελένη", File.ReadAllLines(strCalls)(1))
                MeldeRioSession.ListReady(s)
                Assert.Empty(s.Errors)
            End Using
        Finally
            ' The other tests of the class start without the button.
            Using objCommand As New FbCommand("DELETE FROM BRIDGES WHERE ID = 2101", CType(db.objDB.Connection, FbConnection))
                objCommand.ExecuteNonQuery()
            End Using
            Directory.Delete(strDir, True)
        End Try
    End Sub

    <Fact>
    Public Sub TheWindowMenuTilesCascadesMinimizesRestoresAndClosesTheOpenWindows()
        ' Separate windows (UIStyle 1), where the Window menu's arranging items show.
        Using s As New MeldeRioSession(db, Sub()
                                               PubObjNINI.Configs("Settings").Set("LoadPatientListOnStartup", False)
                                               ' The separate-windows style, which the existing
                                               ' comment names.
                                               PubObjNINI.Configs("Settings").Set("UIStyle", 1)
                                           End Sub)
            s.Click("BarContacts")
            s.Click("BarAppointmentLabels")
            ' Two clicks open two windows; the count of three includes a child window already
            ' shown at start.
            Assert.True(s.WaitFor(Function() PubFrmMain.MdiChildren.Count(Function(f) f.Visible) = 3), String.Join(" | ", s.Errors))
            Dim frms As Form() = s.OnUI(Function() PubFrmMain.MdiChildren)
            ' Ordered by top, then left, so an index follows a window's place on screen; the
            ' bounds are read anew on each call.
            Dim getBounds As Func(Of Rectangle()) = Function() s.OnUI(Function() frms.Select(Function(f) f.Bounds).OrderBy(Function(r) r.Top).ThenBy(Function(r) r.Left).ToArray())
            ' The MDI client area is the space the windows are arranged in.
            Dim objArea As Drawing.Size = s.OnUI(Function() MeldeRioSession.AllControls(PubFrmMain).OfType(Of MdiClient)().First().ClientSize)
            ' Tiled one above the other, each as wide as the area; then side by side, each as high.
            s.Click("BarOrizontiaParathesi")
            ' Tiled one above the other: every width equals the area's, and the three tops differ.
            Assert.True(s.WaitFor(Function() getBounds().All(Function(r) r.Width = objArea.Width) AndAlso getBounds().Select(Function(r) r.Top).Distinct().Count() = 3), String.Join(" / ", getBounds()))
            s.Click("BarKatakorifiParathesi")
            Assert.True(s.WaitFor(Function() getBounds().All(Function(r) r.Height = objArea.Height) AndAlso getBounds().Select(Function(r) r.Left).Distinct().Count() = 3), String.Join(" / ", getBounds()))
            ' Cascaded: each window a step below and to the right of the one before.
            s.Click("BarEpikalipsi")
            ' With the bounds sorted, a cascade means each later window is both lower and further
            ' right than the one before.
            Assert.True(s.WaitFor(Function()
                                      Dim r As Rectangle() = getBounds()
                                      Return r(1).Top > r(0).Top AndAlso r(1).Left > r(0).Left AndAlso r(2).Top > r(1).Top AndAlso r(2).Left > r(1).Left
                                  End Function), String.Join(" / ", getBounds()))
            s.Click("BarMinimizeAll")
            Assert.True(s.WaitFor(Function() frms.All(Function(f) f.WindowState = FormWindowState.Minimized)), String.Join(" | ", s.Errors))
            s.Click("BarNormalAll")
            Assert.True(s.WaitFor(Function() frms.All(Function(f) f.WindowState = FormWindowState.Normal)), String.Join(" | ", s.Errors))
            s.Click("BarCloseAll")
            ' Closing all leaves no MDI children, and each of the three forms is disposed.
            Assert.True(s.WaitFor(Function() PubFrmMain.MdiChildren.Length = 0 AndAlso frms.All(Function(f) f.IsDisposed)), String.Join(" | ", s.Errors))
            Assert.Empty(s.Errors)
        End Using
    End Sub
End Class

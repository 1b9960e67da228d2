Imports System.Windows.Forms
Imports MeldeRio

' The patient's history panels (ctlIstoriko*, on ctlIstorikoBase), as the patient card hosts them.
<Collection("MeldeRio main window")>
Public Class HistoryTests
    Implements IClassFixture(Of MainWrkDatabase)

    ''' <summary>
    ''' The fixture's database is shared by every test of this class.
    ''' </summary>
    Private ReadOnly db As MainWrkDatabase

    Public Sub New(ByVal fixture As MainWrkDatabase)
        db = fixture
    End Sub

    ''' <summary>
    ''' Hosts a new history control for the patient on a new form and shows it. DoEvents then
    ''' handles the messages queued by showing it before the caller reads the fields.
    ''' </summary>
    Private Shared Function Shown(ByVal objAsthenis As MainWrk.cAsthenis) As ctlIstorikoOdontiatrikoVold
        Dim ctl As New ctlIstorikoOdontiatrikoVold With {.Asthenis = objAsthenis}
        Dim frm As New Form
        frm.Controls.Add(ctl)
        frm.Show()
        Application.DoEvents()
        Return ctl
    End Function

    ''' <summary>
    ''' Searches every nested control for the name. First throws when no control has that name,
    ''' which fails the test.
    ''' </summary>
    Private Shared Function Field(Of T As Control)(ByVal objParent As Control, ByVal strName As String) As T
        Return MeldeRioSession.AllControls(objParent).OfType(Of T)().First(Function(c) c.Name = strName)
    End Function

    ' The dental history keeps the answers of the field whose columns pass Firebird's 31 characters.
    <Fact>
    Public Sub TheDentalHistorySavesAndReloadsTheAnswersOfThePatient()
        ' The program's shared database is pointed at the fixture before the control is created.
        PubObjDB = db.objDB
        Dim objAsthenis As MainWrk.cAsthenis = db.NewPatient("Ιστορικού")
        Dim ctl As ctlIstorikoOdontiatrikoVold = Shown(objAsthenis)
        Dim objField As Control = Field(Of Control)(ctl, "CtlYesNoLabelRadioDynamic1")
        Field(Of DevExpress.XtraEditors.CheckEdit)(objField, "chYes").Checked = True
        Field(Of DevExpress.XtraEditors.RadioGroup)(objField, "RadioGroup").EditValue = 3
        ' The edits must mark the control dirty, and Save must report success.
        Assert.True(ctl.IsDirty)
        Assert.True(ctl.Save())
        ' The form is closed so that the check below reads the answers through a new control, from
        ' what was stored.
        ctl.FindForm().Close()

        ' A second control for the same patient has to show the saved Yes and the radio value 3.
        Dim objAgain As Control = Field(Of Control)(Shown(objAsthenis), "CtlYesNoLabelRadioDynamic1")
        Assert.True(Field(Of DevExpress.XtraEditors.CheckEdit)(objAgain, "chYes").Checked)
        Assert.Equal(3, CInt(Field(Of DevExpress.XtraEditors.RadioGroup)(objAgain, "RadioGroup").EditValue))
        objAgain.FindForm().Close()
    End Sub

    ' The history of a patient whose memo is empty shows it empty, also right after a patient who has one, and keeps it so on save.
    <Fact>
    Public Sub TheDentalHistoryOfTheNextPatientDoesNotKeepTheMemoOfTheLast()
        PubObjDB = db.objDB
        Dim objWithMemo As MainWrk.cAsthenis = db.NewPatient("Σημείωσης")
        Dim objWithout As MainWrk.cAsthenis = db.NewPatient("Χωρίς Σημείωση")
        Dim ctl As ctlIstorikoOdontiatrikoVold = Shown(objWithout)
        ' The patient without a memo is saved first, so that patient has a stored history whose
        ' memo is empty.
        Field(Of DevExpress.XtraEditors.CheckEdit)(Field(Of Control)(ctl, "CtlYesNoLabelRadioDynamic1"), "chYes").Checked = True
        Assert.True(ctl.Save())
        ' The same control is switched to the other patient, who gets a memo and is saved.
        ctl.Asthenis = objWithMemo
        Dim Memo = Function(objParent As Control) Field(Of DevExpress.XtraEditors.MemoEdit)(Field(Of Control)(objParent, "CtlLabelMemo1"), "MemoEdit")
        Memo(ctl).EditValue = "Αλλεργία στην πενικιλίνη"
        Assert.True(ctl.Save())

        ' After switching back to the same control, the memo typed for the previous patient must
        ' not remain.
        ctl.Asthenis = objWithout
        Assert.Equal("", Memo(ctl).Text)
        Assert.True(ctl.Save())
        ctl.FindForm().Close()
        ' A new control confirms that the save which followed also stored the memo as empty.
        Dim ctlAgain As ctlIstorikoOdontiatrikoVold = Shown(objWithout)
        Assert.Equal("", Memo(ctlAgain).Text)
        ctlAgain.FindForm().Close()
    End Sub
End Class

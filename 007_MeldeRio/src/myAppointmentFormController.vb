' Extends the DevExpress appointment form controller with typed access to an appointment's custom
' fields. Each Custom* property reads or writes a field on EditedAppointmentCopy, the copy the
' edit form changes, and each SourceCustom* property does the same on SourceAppointment.
' IsAppointmentChanged adds comparisons of CustomName and CustomStatus between copy and source to
' the base change check. ApplyCustomFieldsValues, the base controller's hook for custom fields,
' copies only CustomName, CustomStatus and LABELID from the copy to the source. Patient, notes,
' state and flag fields reach the source through the public SourceCustom* setters, which write to
' it directly.
Imports DevExpress.XtraScheduler.UI
Imports DevExpress.XtraScheduler
Imports DevExpress
Imports GenLib.modShared
Imports MainWrk
Imports MainWrk.modEnums

Public Class MyAppointmentFormController : Inherits AppointmentFormController
   ''' <summary>
   ''' The base constructor sets up SourceAppointment and EditedAppointmentCopy, which every
   ''' property below reads and writes.
   ''' </summary>
   Public Sub New(ByVal control As SchedulerControl, ByVal apt As Appointment)
      MyBase.New(control, apt)
   End Sub
   ''' <summary>
   ''' Για να εισάγουμε τους επιπλέον περιορισμούς στο νέο Appointment
   ''' </summary>
   Public Overrides Function IsAppointmentChanged() As Boolean
      ' The base check covers the standard appointment properties; a change to custom fields other
      ' than CustomName and CustomStatus is not counted here.
      If MyBase.IsAppointmentChanged() Then Return True
      ' VB string equality treats Nothing and "" as equal, so a field that is Nothing on the
      ' source and "" on the copy counts as unchanged.
      Return Not SourceCustomName = CustomName OrElse _
             Not SourceCustomStatus = CustomStatus
   End Function
   Public Property CustomName() As String
      Get
         ' A missing field gives Nothing; the setter writes only to the copy, and the source
         ' receives it in ApplyCustomFieldsValues.
         Return CType(EditedAppointmentCopy.CustomFields.Item("CustomName"), String)
      End Get
      Set(ByVal value As String)
         EditedAppointmentCopy.CustomFields.Item("CustomName") = value
      End Set
   End Property
   Public Property CustomStatus() As String
      Get
         Return CType(EditedAppointmentCopy.CustomFields.Item("CustomStatus"), String)
      End Get
      Set(ByVal value As String)
         EditedAppointmentCopy.CustomFields.Item("CustomStatus") = value
      End Set
   End Property
   Public Property CustomSimeioseis() As String
      Get
         ' SIMIOSEIS is neither compared in IsAppointmentChanged nor copied in
         ' ApplyCustomFieldsValues.
         Return CType(EditedAppointmentCopy.CustomFields.Item("SIMIOSEIS"), String)
      End Get
      Set(ByVal value As String)
         EditedAppointmentCopy.CustomFields.Item("SIMIOSEIS") = value
      End Set
   End Property
   Public Property CustomArVivliouAsthenwn() As String
      Get
         ' ConvertDBNull is passed "" as its fallback, matching the setter, which stores blank
         ' text as DBNull.
         Return ConvertDBNull(EditedAppointmentCopy.CustomFields.Item("AR_VIVLIOU_ASTHENWN"), "")
      End Get
      Set(ByVal value As String)
         ' Blank or whitespace-only text is stored as DBNull.Value; other text is stored
         ' untrimmed, so "  " becomes DBNull and " 12 " stays " 12 ". A Nothing value throws at
         ' value.Trim.
         EditedAppointmentCopy.CustomFields.Item("AR_VIVLIOU_ASTHENWN") = IIf(value.Trim = "", DBNull.Value, value)
      End Set
   End Property
   Public Property CustomAsthenis() As cAsthenis
      Get
         ' The patient object is bound to PubObjDB and created before the ID check, then dropped
         ' when there is no patient.
         Dim objAsthenis As New cAsthenis(PubObjDB)
         With objAsthenis
            ' OrElse skips the conversion when the field is missing. The stored ID converts to
            ' Int32: "-1" gives -1 and returns Nothing, "5" gives 5 and fills the object. A DBNull
            ' ID is not Nothing and fails the conversion.
            If EditedAppointmentCopy.CustomFields.Item("IDASTHENI") Is Nothing OrElse CType(EditedAppointmentCopy.CustomFields.Item("IDASTHENI"), Int32) <= 0 Then
               objAsthenis = Nothing
               Return objAsthenis
            End If
            ' ID is handed over as text, and the name and phone fields are filled from same-named
            ' custom fields.
            .ID = CStr(EditedAppointmentCopy.CustomFields.Item("IDASTHENI"))
            .Onoma = CStr(EditedAppointmentCopy.CustomFields.Item("ONOMA"))
            .Eponimo = CStr(EditedAppointmentCopy.CustomFields.Item("EPONIMO"))
            .PerTil1 = CStr(EditedAppointmentCopy.CustomFields.Item("PERTIL1"))
            .PerTil2 = CStr(EditedAppointmentCopy.CustomFields.Item("PERTIL2"))
            .PerTil3 = CStr(EditedAppointmentCopy.CustomFields.Item("PERTIL3"))
            .PerTil4 = CStr(EditedAppointmentCopy.CustomFields.Item("PERTIL4"))
            .Til1 = CStr(EditedAppointmentCopy.CustomFields.Item("TIL1"))
            .Til2 = CStr(EditedAppointmentCopy.CustomFields.Item("TIL2"))
            .Til3 = CStr(EditedAppointmentCopy.CustomFields.Item("TIL3"))
            .Til4 = CStr(EditedAppointmentCopy.CustomFields.Item("TIL4"))
         End With
         Return objAsthenis
      End Get
      Set(ByVal value As cAsthenis)
         ' Clearing writes "-1" as a string. The getter converts it to -1, which is <= 0, so a
         ' cleared appointment reads back as having no patient. ONOMA and EPONIMO are cleared
         ' on this branch too.
         If value Is Nothing Then
            EditedAppointmentCopy.CustomFields.Item("IDASTHENI") = "-1"
            EditedAppointmentCopy.CustomFields.Item("ONOMA") = ""
            EditedAppointmentCopy.CustomFields.Item("EPONIMO") = ""
            EditedAppointmentCopy.CustomFields.Item("PERTIL1") = ""
            EditedAppointmentCopy.CustomFields.Item("PERTIL2") = ""
            EditedAppointmentCopy.CustomFields.Item("PERTIL3") = ""
            EditedAppointmentCopy.CustomFields.Item("PERTIL4") = ""
            EditedAppointmentCopy.CustomFields.Item("TIL1") = ""
            EditedAppointmentCopy.CustomFields.Item("TIL2") = ""
            EditedAppointmentCopy.CustomFields.Item("TIL3") = ""
            EditedAppointmentCopy.CustomFields.Item("TIL4") = ""
         Else
            With value
               ' The patient's ID is stored as-is, and the getter later converts it to Int32 for
               ' the positive check.
               EditedAppointmentCopy.CustomFields.Item("IDASTHENI") = .ID
               EditedAppointmentCopy.CustomFields.Item("ONOMA") = .Onoma
               EditedAppointmentCopy.CustomFields.Item("EPONIMO") = .Eponimo
               EditedAppointmentCopy.CustomFields.Item("PERTIL1") = .PerTil1
               EditedAppointmentCopy.CustomFields.Item("PERTIL2") = .PerTil2
               EditedAppointmentCopy.CustomFields.Item("PERTIL3") = .PerTil3
               EditedAppointmentCopy.CustomFields.Item("PERTIL4") = .PerTil4
               EditedAppointmentCopy.CustomFields.Item("TIL1") = .Til1
               EditedAppointmentCopy.CustomFields.Item("TIL2") = .Til2
               EditedAppointmentCopy.CustomFields.Item("TIL3") = .Til3
               EditedAppointmentCopy.CustomFields.Item("TIL4") = .Til4
            End With
         End If
      End Set
   End Property
   Public Property CustomKatastasi() As KatastasiRandevou
      Get
         ' The stored value passes through CInt and is widened to KatastasiRandevou; a missing
         ' field becomes 0.
         Return CInt(EditedAppointmentCopy.CustomFields.Item("KATASTASI"))
      End Get
      Set(ByVal value As KatastasiRandevou)
         ' The enum is stored boxed, and the getter's CInt reads it back.
         EditedAppointmentCopy.CustomFields.Item("KATASTASI") = value
      End Set
   End Property
   Public Property CustomAutoDelete() As Boolean
      Get
         ' A missing field converts to False.
         Return CType(EditedAppointmentCopy.CustomFields.Item("AUTODELETE"), Boolean)
      End Get
      Set(ByVal value As Boolean)
         EditedAppointmentCopy.CustomFields.Item("AUTODELETE") = value
      End Set
   End Property
   Public Property CustomAutoKatastasi() As Boolean
      Get
         Return CType(EditedAppointmentCopy.CustomFields.Item("AUTOKATASTASI"), Boolean)
      End Get
      Set(ByVal value As Boolean)
         EditedAppointmentCopy.CustomFields.Item("AUTOKATASTASI") = value
      End Set
   End Property
   ''' <summary>
   ''' Label fields stay Object, so DBNull or Nothing pass through unconverted.
   ''' </summary>
   Public Property CustomLabelID() As Object
      Get
         Return EditedAppointmentCopy.CustomFields.Item("LABELID")
      End Get
      Set(ByVal value As Object)
         EditedAppointmentCopy.CustomFields.Item("LABELID") = value
      End Set
   End Property
   Public Property CustomLabelColor() As Object
      Get
         Return EditedAppointmentCopy.CustomFields.Item("LABEL_COLOR")
      End Get
      Set(ByVal value As Object)
         EditedAppointmentCopy.CustomFields.Item("LABEL_COLOR") = value
      End Set
   End Property
   Public Property CustomLabelName() As Object
      Get
         Return EditedAppointmentCopy.CustomFields.Item("LABEL_NAME")
      End Get
      Set(ByVal value As Object)
         EditedAppointmentCopy.CustomFields.Item("LABEL_NAME") = value
      End Set
   End Property
   ''' <summary>
   ''' The private source accessors for name and status serve IsAppointmentChanged and
   ''' ApplyCustomFieldsValues.
   ''' </summary>
   Private Property SourceCustomName() As String
      Get
         Return CType(SourceAppointment.CustomFields.Item("CustomName"), String)
      End Get
      Set(ByVal value As String)
         SourceAppointment.CustomFields.Item("CustomName") = value
      End Set
   End Property
   Private Property SourceCustomSimeioseis() As String
      Get
         Return CType(SourceAppointment.CustomFields.Item("SIMIOSEIS"), String)
      End Get
      Set(ByVal value As String)
         SourceAppointment.CustomFields.Item("SIMIOSEIS") = value
      End Set
   End Property
   ''' <summary>
   ''' Same blank-to-DBNull rule as CustomArVivliouAsthenwn, applied to the source.
   ''' </summary>
   Private Property SourceCustomArVivliouAsthnwn() As String
      Get
         Return ConvertDBNull(SourceAppointment.CustomFields.Item("AR_VIVLIOU_ASTHENWN"), "")
      End Get
      Set(ByVal value As String)
         SourceAppointment.CustomFields.Item("AR_VIVLIOU_ASTHENWN") = IIf(value.Trim = "", DBNull.Value, value)
      End Set
   End Property
   ''' <summary>
   ''' Same rules as CustomAsthenis: a missing or non-positive IDASTHENI reads as Nothing, and
   ''' setting Nothing writes "-1" and clears the name and phone fields.
   ''' </summary>
   Public Property SourceCustomAsthenis() As cAsthenis
      Get
         Dim objAsthenis As New cAsthenis(PubObjDB)
         With objAsthenis
            ' Same check as CustomAsthenis: a missing ID or one that converts to 0 or less reads
            ' as no patient.
            If SourceAppointment.CustomFields.Item("IDASTHENI") Is Nothing OrElse CType(SourceAppointment.CustomFields.Item("IDASTHENI"), Int32) <= 0 Then
               objAsthenis = Nothing
               Return objAsthenis
            End If
            .ID = CStr(SourceAppointment.CustomFields.Item("IDASTHENI"))
            .Onoma = CStr(SourceAppointment.CustomFields.Item("ONOMA"))
            .Eponimo = CStr(SourceAppointment.CustomFields.Item("EPONIMO"))
            .PerTil1 = CStr(SourceAppointment.CustomFields.Item("PERTIL1"))
            .PerTil2 = CStr(SourceAppointment.CustomFields.Item("PERTIL2"))
            .PerTil3 = CStr(SourceAppointment.CustomFields.Item("PERTIL3"))
            .PerTil4 = CStr(SourceAppointment.CustomFields.Item("PERTIL4"))
            .Til1 = CStr(SourceAppointment.CustomFields.Item("TIL1"))
            .Til2 = CStr(SourceAppointment.CustomFields.Item("TIL2"))
            .Til3 = CStr(SourceAppointment.CustomFields.Item("TIL3"))
            .Til4 = CStr(SourceAppointment.CustomFields.Item("TIL4"))
         End With
         Return objAsthenis
      End Get
      Set(ByVal value As cAsthenis)
         If value Is Nothing Then
            SourceAppointment.CustomFields.Item("IDASTHENI") = "-1"
            SourceAppointment.CustomFields.Item("ONOMA") = ""
            SourceAppointment.CustomFields.Item("EPONIMO") = ""
            SourceAppointment.CustomFields.Item("PERTIL1") = ""
            SourceAppointment.CustomFields.Item("PERTIL2") = ""
            SourceAppointment.CustomFields.Item("PERTIL3") = ""
            SourceAppointment.CustomFields.Item("PERTIL4") = ""
            SourceAppointment.CustomFields.Item("TIL1") = ""
            SourceAppointment.CustomFields.Item("TIL2") = ""
            SourceAppointment.CustomFields.Item("TIL3") = ""
            SourceAppointment.CustomFields.Item("TIL4") = ""
         Else
            With value
               SourceAppointment.CustomFields.Item("IDASTHENI") = .ID
               SourceAppointment.CustomFields.Item("ONOMA") = .Onoma
               SourceAppointment.CustomFields.Item("EPONIMO") = .Eponimo
               SourceAppointment.CustomFields.Item("PERTIL1") = .PerTil1
               SourceAppointment.CustomFields.Item("PERTIL2") = .PerTil2
               SourceAppointment.CustomFields.Item("PERTIL3") = .PerTil3
               SourceAppointment.CustomFields.Item("PERTIL4") = .PerTil4
               SourceAppointment.CustomFields.Item("TIL1") = .Til1
               SourceAppointment.CustomFields.Item("TIL2") = .Til2
               SourceAppointment.CustomFields.Item("TIL3") = .Til3
               SourceAppointment.CustomFields.Item("TIL4") = .Til4
            End With
         End If
      End Set
   End Property
   ''' <summary>
   ''' Writes go straight to the stored appointment, bypassing the edited copy.
   ''' </summary>
   Public Property SourceCustomKatastasi() As KatastasiRandevou
      Get
         Return CInt(SourceAppointment.CustomFields.Item("KATASTASI"))
      End Get
      Set(ByVal value As KatastasiRandevou)
         SourceAppointment.CustomFields.Item("KATASTASI") = value
      End Set
   End Property
   ''' <summary>
   ''' Public, so callers can read or set the stored label directly; ApplyCustomFieldsValues also
   ''' writes it.
   ''' </summary>
   Public Property SourceCustomLabelID() As Object
      Get
         Return SourceAppointment.CustomFields.Item("LABELID")
      End Get
      Set(ByVal value As Object)
         SourceAppointment.CustomFields.Item("LABELID") = value
      End Set
   End Property
   Private Property SourceCustomStatus() As String
      Get
         Return CType(SourceAppointment.CustomFields.Item("CustomStatus"), String)
      End Get
      Set(ByVal value As String)
         SourceAppointment.CustomFields.Item("CustomStatus") = value
      End Set
   End Property
   ''' <summary>
   ''' A missing field reads as False, as on the edited copy.
   ''' </summary>
   Public Property SourceCustomAutoDelete() As Boolean
      Get
         Return CType(SourceAppointment.CustomFields.Item("AUTODELETE"), Boolean)
      End Get
      Set(ByVal value As Boolean)
         SourceAppointment.CustomFields.Item("AUTODELETE") = value
      End Set
   End Property
   Public Property SourceCustomAutoKatastasi() As Boolean
      Get
         Return CType(SourceAppointment.CustomFields.Item("AUTOKATASTASI"), Boolean)
      End Get
      Set(ByVal value As Boolean)
         SourceAppointment.CustomFields.Item("AUTOKATASTASI") = value
      End Set
   End Property
   ''' <summary>
   ''' Each assignment reads the copy and writes the source, so order does not matter; LABEL_COLOR
   ''' and LABEL_NAME are not copied here.
   ''' </summary>
   Protected Overrides Sub ApplyCustomFieldsValues()
      SourceCustomName = CustomName
      SourceCustomStatus = CustomStatus
      ' The label ID copies as Object, so a DBNull label stays DBNull on the source.
      SourceCustomLabelID = CustomLabelID
   End Sub

End Class

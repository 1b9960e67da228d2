Option Explicit On

''' <summary>
''' The program's enums. Where the code reads one value under several names (Greek and English
''' spellings), those names are members of equal value. Values kept in the database keep the
''' numbers the SQL reads: Katastasi 0/1/2 (stats read Katastasi &lt; 3), TreatmentCategory 0/1/2
''' (grouping keys "0", "1", "2"), HOST 1 for a patient (invoice charges write 1).
''' </summary>
Public Module modEnums

    ' AsthenwnRandevou.Katastasi
    Public Enum KatastasiRandevou
        Olos = -1
        Pending = 0
        Ekkremei = 0
        Ekremei = 0
        UnChecked = 0
        Gemato = 0
        Completed = 1
        Pragmatopoiithike = 1
        Pragmatopoihthike = 1
        Checked = 1
        SinditheikeSeEksel = 1
        ParastathikeAllaDenIrthe = 1
        NoArrive = 2
        NO_ARRIVED = 2
        DenHlthe = 2
        DenProsilthan = 2
        DenProsilthe = 2
        Eksipiretithike = 2
        Note = 3
        Outlook = 4
        Anenergo = 5
    End Enum

    ' PatientTreatment.TreatmentCategory
    Public Enum TreatmentCategory
        None = -1
        XwrisKatigoria = -1
        ExistingTreatment = 0
        Existing = 0
        Existent = 0
        ExistingCondition = 0
        ExistingCase = 0
        YparxousaTherapeia = 0
        NotFinished = 0
        Realized = 0
        Treatment = 0
        TreatmentWork = 0
        RecommendedTreatment = 1
        Recommended = 1
        Planned = 1
        TreatmentPlan = 1
        TheraphyPlan = 1
        AlternativeTreatment = 2
        AltDoctor = 2
        OtherDoctorTreatment = 2
        VisitingDoctorTreatment = 2
        TheraphyOfOthers = 2
        Others = 2
        General = 3
        All = 3
        OlesOiErgasies = 3
        Yparxousa_kai_Sxedio = 4
        YpolipaKaiExofliSiresFinished = 4
    End Enum

    ' HOST column of Charges, Payments, Recalls; HOST_TYPE of the income/expense list.
    Public Enum Hosts
        Patient = 1
        Asthenis = 1
        PatientTreatment = 1
        Oikogenia = 2
        Epixirisi = 3
        User = 4
        Labs = 5
        Suppliers = 6
    End Enum

    Public Enum eChargeHost
        ePatient = 1
    End Enum

    Public Enum ePaymentHost
        ePatient = 1
    End Enum

    Public Enum eRecallHost
        ePatient = 1
    End Enum

    ' AppointmentSyncHelper.Operation (AppointmentSyncHelper.Operation.Created = 1)
    Public Enum eAppointmentHistory
        Delete = 0
        Insert = 1
    End Enum

    ' PROVIDERS.PROVIDERTYPE
    Public Enum Provider
        Doctor = 0
        Iatros = 0
        DentistIatros = 0
        Room = 1
        Partner = 2
        Clinic = 3
    End Enum

    Public Enum ResourceRelations
        ProsthikiSysxetisisSeResource = 0
        DiagrafiSysxetisisApoResource = 1
    End Enum

    ' Documents.DocumentType
    Public Enum Document
        Image = 0
        XRay = 1
        Treatment = 2
        TreatmentPlan = 3
        OTHER_DOCUMENT = 4
    End Enum

    ' Astheneis.Fylo (the patient report reads 2 as male, 1 as female)
    Public Enum Fylo
        Hidden = 0
        Andras = 2
        Male = 2
        Female = 1
    End Enum

    Public Enum ENUM_FYLO
        NA = 0
        MALE = 2
        FEMALE = 1
    End Enum

    Public Enum ChargeType
        Charge = 0
        Discount = 1
    End Enum

    ' INVOICES.STATUS
    Public Enum InvoiceStatus
        NewRecord = -1
        Draft = 0
        Issued = 1
        IssuedPendingEInvoice = 2
        IssuedWithEInvoice = 3
        Voided = 4
        Canceled = 4
    End Enum

    ' Permission bits of a USER_ROLES column
    Public Enum Permission
        ViewFull = 1
        AddEdit = 2
        Write = 4
    End Enum

    ' Astheneis.EpilegmenosFragmos
    Public Enum Fragmos
        Monimos = 0
        FragmosNeoPerBaseToType0 = 0
        Meiktos = 1
        FragmosNeoPerBaseToType1 = 1
        Neogilos = 2
        FragmosNeoPerBaseToType2 = 2
    End Enum

    ' PatientTreatment.PerioxiFragmou
    Public Enum PerioxiFragmou
        XwrisEpilogi = 0
        OloklirosFragmos = 1
        AnwGnathos = 2
        KatwGnathos = 3
        AnwDeksioTetartimorio = 4
        AnwAristeroTetartimorio = 5
        KatwAristeroTetartimorio = 6
        KatwDeksioTetartimorio = 7
        AnwDeksioEktimorio = 8
        AnwKentrikoEktimorio = 9
        AnwAristeroEktimorio = 10
        KatwAristeroEktimorio = 11
        KatwKentrikoEktimorio = 12
        KatwDeksioEktimorio = 13
    End Enum

    Public Enum Tetartimorio
        AnwDeksia = 1
        AnwAristera = 2
        KatwAristera = 3
        KatwDeksia = 4
    End Enum

    Public Enum Gnathos
        Anw = 0
        Katw = 1
    End Enum

    ' 0: a tooth with the Epifaneias box alone; 1: one with all three surface boxes.
    Public Enum toothFace
        [single] = 0
        multi = 1
        FaceMas = 1
        FaceKopt = 0
        molar = 0
        premolar = 1
    End Enum

    ' PerioMeasures.Epifaneia
    Public Enum Epifaneia
        Pareiaka = 0
        Glwssika = 1
        Delto = 1
        Eperiostiaio = 0
    End Enum

    ' PerioMeasures.MetrisiEnum
    Public Enum PerioMetrisi
        PocketDepth = 0
        Recession = 1
        AutoCal = 2
        Furcation = 3
        Mobility = 4
        Prognosis = 6
        Diagnosis = 5
        Index = 7
        SkippedTooth = 8
        DontiParaliptai = 8
        Kataxwrisi = 7
    End Enum

    Public Enum PerioRisk
        Low = 0
        Medium = 1
        High = 2
    End Enum

    ' TreatmentWorks brush, in the order of the brush list (cTreatmentWorkBrushCollection): Solid
    ' first, then the hatch styles of the same names.
    Public Enum TreatmentBrush
        Solid = 0
        BackwardDiagonal = 1
        DarkDownwardDiagonal = 2
        DarkHorizontal = 3
        DarkUpwardDiagonal = 4
        DarkVertical = 5
        DashedDownwardDiagonal = 6
        DashedHorizontal = 7
        DashedUpwardDiagonal = 8
        DashedVertical = 9
        DiagonalBrick = 10
        DiagonalCross = 11
        Divot = 12
        DottedDiamond = 13
        DottedGrid = 14
        ForwardDiagonal = 15
        Horizontal = 16
        HorizontalBrick = 17
        LargeCheckerBoard = 18
        LargeConfetti = 19
        LargeGrid = 20
        LightDownwardDiagonal = 21
        LightHorizontal = 22
        LightUpwardDiagonal = 23
        LightVertical = 24
        NarrowHorizontal = 25
        NarrowVertical = 26
        OutlinedDiamond = 27
        Percent05 = 28
        Percent10 = 29
        Percent20 = 30
        Percent25 = 31
        Percent30 = 32
        Percent40 = 33
        Percent50 = 34
        Percent60 = 35
        Percent70 = 36
        Percent75 = 37
        Percent80 = 38
        Percent90 = 39
        Plaid = 40
        Shingle = 41
        SmallCheckerBoard = 42
        SmallConfetti = 43
        SmallGrid = 44
        SolidDiamond = 45
        Sphere = 46
        Trellis = 47
        Vertical = 48
        Wave = 49
        Weave = 50
        WideDownwardDiagonal = 51
        WideUpwardDiagonal = 52
        ZigZag = 53
    End Enum

    ' TreatmentWorks dash style; the members match System.Drawing.Drawing2D.DashStyle.
    Public Enum TreatmentDashStyle
        Solid = 0
        Dash = 1
        Dot = 2
        DashDot = 3
        DashDotDot = 4
    End Enum

    Public Enum PerioxiErgasiasFormatting
        Description = 0
        Abbreviation = 1
        Html = 2
        TooltipWithBackSlash = 3
        AnaGefyra = 4
        MikroGrammata = 5
        Picture = 6
    End Enum

    ' The chart's setting ScrollbarsPlanoy: 0 fits it to its panel, 1 keeps its size with scrollbars.
    Public Enum TreatmentPlanContainerStyle
        Resize = 0
        Normal = 1
        ToCallerSize = 2
        AllTeeth = 3
        Diplaywise = 4
    End Enum

    Public Enum ProvoliOdontiatrikwnPraksewn
        ProtinomenesApoXamenesKaiThesi = 0
        Sxetikes = 0
        AnaKatigoria = 1
        OlesPanta = 2
    End Enum

    Public Enum TreatDesignErr
        CantAddTreatment = 0
    End Enum

    ' 0: the list window with Add/Edit/Delete; 1: a selection dialog with the Select panel.
    Public Enum ListType
        Normal = 0
        SelectList = 1
        SelectOnly = 1
        Selection = 1
        AddEditDelete = 0
        DataEdit = 0
        ReportSelection = 1
        PatientList = 0
        Asthenis = 1
        EpilegmenosAsthenis = 1
        TreatmentWorkList = 0
        TreatmentWorkSelector = 1
    End Enum

    ' The patient list hands its pick over as List; the reports build on it as frmListAstheneis/External.
    Public Enum Source
        Internal = 0
        External = 2
        List = 2
        MAIN = 3
        Close = 4
        Astheneis = 5
        Asthenis = 6
        frmListAstheneis = 2
        frmReportAsthenisLogTreatX = 8
    End Enum

    Public Enum LogariasmoiFilter
        Synolika = 0
        AstheneisPouXrwstoun = 1
    End Enum

    Public Enum FoundPosition
        FoundFirst = 0
        FoundSecondry = 1
    End Enum

End Module

Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmMainClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmMainClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmMainClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmMainLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmMainLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmMainLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmAsthenisClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmAsthenisClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmAsthenisClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmAsthenisLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmAsthenisLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmAsthenisLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmListAstheneisClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmListAstheneisClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmListAstheneisClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property frmMainWindowState() As Integer
            Get
                Return CType(Me("frmMainWindowState"),Integer)
            End Get
            Set
                Me("frmMainWindowState") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmListAstheneisLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmListAstheneisLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmListAstheneisLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property BackupRestorePath() As String
            Get
                Return CType(Me("BackupRestorePath"),String)
            End Get
            Set
                Me("BackupRestorePath") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property frmReportAsthenisLogTreatΧoptPliri() As Boolean
            Get
                Return CType(Me("frmReportAsthenisLogTreatΧoptPliri"),Boolean)
            End Get
            Set
                Me("frmReportAsthenisLogTreatΧoptPliri") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmReportAsthenisLogTreatXoptPeriod() As Boolean
            Get
                Return CType(Me("frmReportAsthenisLogTreatXoptPeriod"),Boolean)
            End Get
            Set
                Me("frmReportAsthenisLogTreatXoptPeriod") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property frmReportListAsthenwnRandevouGroupXPliri() As Boolean
            Get
                Return CType(Me("frmReportListAsthenwnRandevouGroupXPliri"),Boolean)
            End Get
            Set
                Me("frmReportListAsthenwnRandevouGroupXPliri") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmReportListAsthenwnRandevouGroupXPeriod() As Boolean
            Get
                Return CType(Me("frmReportListAsthenwnRandevouGroupXPeriod"),Boolean)
            End Get
            Set
                Me("frmReportListAsthenwnRandevouGroupXPeriod") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property frmReportListAsthenwnRandevouXPliri() As Boolean
            Get
                Return CType(Me("frmReportListAsthenwnRandevouXPliri"),Boolean)
            End Get
            Set
                Me("frmReportListAsthenwnRandevouXPliri") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmReportListAsthenwnRandevouPeriod() As Boolean
            Get
                Return CType(Me("frmReportListAsthenwnRandevouPeriod"),Boolean)
            End Get
            Set
                Me("frmReportListAsthenwnRandevouPeriod") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmAsthenisRandevouClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmAsthenisRandevouClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmAsthenisRandevouClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmAsthenisRandevouLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmAsthenisRandevouLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmAsthenisRandevouLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmBackupClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmBackupClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmBackupClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmBackupLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmBackupLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmBackupLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmCompactDBClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmCompactDBClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmCompactDBClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmCompactDBLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmCompactDBLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmCompactDBLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmListAsfalistikaTameiaClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmListAsfalistikaTameiaClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmListAsfalistikaTameiaClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmListAsfalistikaTameiaLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmListAsfalistikaTameiaLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmListAsfalistikaTameiaLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmListAstheneisEpilogiClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmListAstheneisEpilogiClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmListAstheneisEpilogiClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmListAstheneisEpilogiLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmListAstheneisEpilogiLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmListAstheneisEpilogiLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmListFarmakaClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmListFarmakaClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmListFarmakaClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmListFarmakaLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmListFarmakaLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmListFarmakaLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmListOdontotexnitesClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmListOdontotexnitesClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmListOdontotexnitesClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmListOdontotexnitesLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmListOdontotexnitesLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmListOdontotexnitesLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmListPromitheftesClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmListPromitheftesClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmListPromitheftesClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmListPromitheftesLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmListPromitheftesLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmListPromitheftesLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmListTreatmentWorksClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmListTreatmentWorksClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmListTreatmentWorksClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmListTreatmentWorksLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmListTreatmentWorksLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmListTreatmentWorksLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmOdontotexitisClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmOdontotexitisClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmOdontotexitisClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmOdontotexitisLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmOdontotexitisLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmOdontotexitisLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmPracticeInfoClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmPracticeInfoClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmPracticeInfoClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmPracticeInfoLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmPracticeInfoLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmPracticeInfoLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmPromitheftisClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmPromitheftisClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmPromitheftisClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmPromitheftisLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmPromitheftisLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmPromitheftisLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmRecallsClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmRecallsClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmRecallsClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmRecallsLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmRecallsLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmRecallsLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmReportAsthenisLogTreatΧClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmReportAsthenisLogTreatΧClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmReportAsthenisLogTreatΧClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmReportAsthenisLogTreatΧLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmReportAsthenisLogTreatΧLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmReportAsthenisLogTreatΧLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmReportGnwmatefsiClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmReportGnwmatefsiClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmReportGnwmatefsiClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmReportGnwmatefsiLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmReportGnwmatefsiLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmReportGnwmatefsiLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmReportListAstheneisXClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmReportListAstheneisXClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmReportListAstheneisXClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmReportListAstheneisXLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmReportListAstheneisXLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmReportListAstheneisXLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmReportListAsthenwnLogariasmoiXClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmReportListAsthenwnLogariasmoiXClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmReportListAsthenwnLogariasmoiXClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmReportListAsthenwnLogariasmoiXLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmReportListAsthenwnLogariasmoiXLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmReportListAsthenwnLogariasmoiXLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmReportListAsthenwnRandevouGroupXClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmReportListAsthenwnRandevouGroupXClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmReportListAsthenwnRandevouGroupXClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmReportListAsthenwnRandevouGroupXLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmReportListAsthenwnRandevouGroupXLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmReportListAsthenwnRandevouGroupXLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmReportListAsthenwnRandevouXClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmReportListAsthenwnRandevouXClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmReportListAsthenwnRandevouXClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmReportListAsthenwnRandevouXLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmReportListAsthenwnRandevouXLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmReportListAsthenwnRandevouXLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmReportPistopOdontolEksetasisClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmReportPistopOdontolEksetasisClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmReportPistopOdontolEksetasisClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmReportPistopOdontolEksetasisLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmReportPistopOdontolEksetasisLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmReportPistopOdontolEksetasisLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmReportProsarmosimiClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmReportProsarmosimiClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmReportProsarmosimiClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmReportProsarmosimiLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmReportProsarmosimiLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmReportProsarmosimiLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmRestoreClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmRestoreClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmRestoreClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmRestoreLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmRestoreLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmRestoreLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmRolesClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmRolesClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmRolesClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmRolesLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmRolesLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmRolesLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmStatistikaLogariasmwnClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmStatistikaLogariasmwnClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmStatistikaLogariasmwnClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmStatistikaLogariasmwnLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmStatistikaLogariasmwnLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmStatistikaLogariasmwnLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmStatistikaRandevouClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmStatistikaRandevouClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmStatistikaRandevouClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmStatistikaRandevouLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmStatistikaRandevouLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmStatistikaRandevouLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmSyntagiClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmSyntagiClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmSyntagiClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmSyntagiLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmSyntagiLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmSyntagiLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmTreatmentWorkClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmTreatmentWorkClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmTreatmentWorkClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmTreatmentWorkLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmTreatmentWorkLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmTreatmentWorkLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmEortologioClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmEortologioClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmEortologioClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmEortologioLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmEortologioLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmEortologioLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChatDockPanePinned() As Integer
            Get
                Return CType(Me("ChatDockPanePinned"),Integer)
            End Get
            Set
                Me("ChatDockPanePinned") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property frmMainBarManager() As String
            Get
                Return CType(Me("frmMainBarManager"),String)
            End Get
            Set
                Me("frmMainBarManager") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property frmMainDockManager() As String
            Get
                Return CType(Me("frmMainDockManager"),String)
            End Get
            Set
                Me("frmMainDockManager") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmEpilogesClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmEpilogesClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmEpilogesClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmEpilogesLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmEpilogesLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmEpilogesLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("data source=localhost;password=<password>;character set=UTF8;initial catalog=F:\P"& _ 
            "rojects\MeldeRio_en-US_vs2005\MeldeRio\bin\MeldeRio\MeldeRio_v1.0.0.0"& _ 
            "\Data\Database.fdb;user id=SYSDBA")>  _
        Public ReadOnly Property ConnectionString() As String
            Get
                Return CType(Me("ConnectionString"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmProviderClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmProviderClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmProviderClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmProviderLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmProviderLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmProviderLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmListProvidersClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmListProvidersClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmListProvidersClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmListProvidersLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmListProvidersLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmListProvidersLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmImagesScanerAndBrowserClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmImagesScanerAndBrowserClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmImagesScanerAndBrowserClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmImagesScanerAndBrowserLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmImagesScanerAndBrowserLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmImagesScanerAndBrowserLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmDocumentClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmDocumentClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmDocumentClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmDocumentLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmDocumentLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmDocumentLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmReportListAstheniRandevouXClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmReportListAstheniRandevouXClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmReportListAstheniRandevouXClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmReportListAstheniRandevouXLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmReportListAstheniRandevouXLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmReportListAstheniRandevouXLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1/SubscriptionsWS/SubscriptionsWS.asmx")>  _
        Public ReadOnly Property MeldeRio_Local_SubscriptionWS_Subscriptions() As String
            Get
                Return CType(Me("MeldeRio_Local_SubscriptionWS_Subscriptions"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property frmReportListAsthenwnLogariasmoiXPliri() As Boolean
            Get
                Return CType(Me("frmReportListAsthenwnLogariasmoiXPliri"),Boolean)
            End Get
            Set
                Me("frmReportListAsthenwnLogariasmoiXPliri") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmReportListAsthenwnLogariasmoiXPeriod() As Boolean
            Get
                Return CType(Me("frmReportListAsthenwnLogariasmoiXPeriod"),Boolean)
            End Get
            Set
                Me("frmReportListAsthenwnLogariasmoiXPeriod") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property frmReportfrmReportOdontiatrikesErgasiesSynolaPliri() As Boolean
            Get
                Return CType(Me("frmReportfrmReportOdontiatrikesErgasiesSynolaPliri"),Boolean)
            End Get
            Set
                Me("frmReportfrmReportOdontiatrikesErgasiesSynolaPliri") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmReportfrmReportOdontiatrikesErgasiesSynolaPeriod() As Boolean
            Get
                Return CType(Me("frmReportfrmReportOdontiatrikesErgasiesSynolaPeriod"),Boolean)
            End Get
            Set
                Me("frmReportfrmReportOdontiatrikesErgasiesSynolaPeriod") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmReportfrmReportOdontiatrikesErgasiesSynolaClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmReportfrmReportOdontiatrikesErgasiesSynolaClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmReportfrmReportOdontiatrikesErgasiesSynolaClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmReportfrmReportOdontiatrikesErgasiesSynolaLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmReportfrmReportOdontiatrikesErgasiesSynolaLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmReportfrmReportOdontiatrikesErgasiesSynolaLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmExportLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmExportLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmExportLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmExportClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmExportClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmExportClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1/SubscriptionsWS/ChatWS.asmx")>  _
        Public ReadOnly Property MeldeRio_Local_ChatWS_ChatWS() As String
            Get
                Return CType(Me("MeldeRio_Local_ChatWS_ChatWS"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1/WebServices/ChatWS.asmx")>  _
        Public ReadOnly Property MeldeRio_renneRix_com_Chat_ChatWS() As String
            Get
                Return CType(Me("MeldeRio_renneRix_com_Chat_ChatWS"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1/WebServices/SubscriptionsWS.asmx")>  _
        Public ReadOnly Property MeldeRio_rennerix_com_Subscriptions_SubscriptionsWS() As String
            Get
                Return CType(Me("MeldeRio_rennerix_com_Subscriptions_SubscriptionsWS"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PerioNavBarSplitterLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("PerioNavBarSplitterLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("PerioNavBarSplitterLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property NavBarGroupPerioExamsExpanded() As Boolean
            Get
                Return CType(Me("NavBarGroupPerioExamsExpanded"),Boolean)
            End Get
            Set
                Me("NavBarGroupPerioExamsExpanded") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property NavBarGroupPerioDataEntryExpanded() As Boolean
            Get
                Return CType(Me("NavBarGroupPerioDataEntryExpanded"),Boolean)
            End Get
            Set
                Me("NavBarGroupPerioDataEntryExpanded") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property NavBarGroupPerioEpiprosthetaExpanded() As Boolean
            Get
                Return CType(Me("NavBarGroupPerioEpiprosthetaExpanded"),Boolean)
            End Get
            Set
                Me("NavBarGroupPerioEpiprosthetaExpanded") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property NavBarGroupPerioMetriseisMeKokkinoExpanded() As Boolean
            Get
                Return CType(Me("NavBarGroupPerioMetriseisMeKokkinoExpanded"),Boolean)
            End Get
            Set
                Me("NavBarGroupPerioMetriseisMeKokkinoExpanded") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("character set=UTF8;initial catalog=F:\Projects\MeldeRio_en-US_vs2005\Dent-O-Sof"& _ 
            "t\bin\MeldeRio\MeldeRio_v1.0.0.0\Data\Database.fdb;data source=localhost;us"& _ 
            "er id=SYSDBA;password=<password>")>  _
        Public ReadOnly Property F_Database_fdb_ConnectionString() As String
            Get
                Return CType(Me("F_Database_fdb_ConnectionString"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-1")>  _
        Public Property Scheduler_SplitContainerScheduler_SplitterPosition() As Integer
            Get
                Return CType(Me("Scheduler_SplitContainerScheduler_SplitterPosition"),Integer)
            End Get
            Set
                Me("Scheduler_SplitContainerScheduler_SplitterPosition") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Scheduler_SplitContainerScheduler_Collapsed() As Boolean
            Get
                Return CType(Me("Scheduler_SplitContainerScheduler_Collapsed"),Boolean)
            End Get
            Set
                Me("Scheduler_SplitContainerScheduler_Collapsed") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-1")>  _
        Public Property Scheduler_SplitContainerDateNavAndRes_SplitterPosition() As Integer
            Get
                Return CType(Me("Scheduler_SplitContainerDateNavAndRes_SplitterPosition"),Integer)
            End Get
            Set
                Me("Scheduler_SplitContainerDateNavAndRes_SplitterPosition") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Scheduler_SplitContainerDateNavAndRes_Collapsed() As Boolean
            Get
                Return CType(Me("Scheduler_SplitContainerDateNavAndRes_Collapsed"),Boolean)
            End Get
            Set
                Me("Scheduler_SplitContainerDateNavAndRes_Collapsed") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmListContactsClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmListContactsClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmListContactsClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmListContactsLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmListContactsLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmListContactsLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmEsodaEksodaClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmEsodaEksodaClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmEsodaEksodaClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmEsodaEksodaLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmEsodaEksodaLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmEsodaEksodaLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("character set=UTF8;data source=localhost;initial catalog=F:\Projects\MeldeRio_en"& _ 
            "-US_vs2005\MeldeRio\bin\MeldeRio\MeldeRio_v1.0.0.0\Data\Database.fdb;use"& _ 
            "r id=SYSDBA;password=<password>")>  _
        Public ReadOnly Property ConnectionString1() As String
            Get
                Return CType(Me("ConnectionString1"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmReportErgasiesAnaIatro_rdPliri() As Boolean
            Get
                Return CType(Me("frmReportErgasiesAnaIatro_rdPliri"),Boolean)
            End Get
            Set
                Me("frmReportErgasiesAnaIatro_rdPliri") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property frmReportErgasiesAnaIatro_rdPeriodos() As Boolean
            Get
                Return CType(Me("frmReportErgasiesAnaIatro_rdPeriodos"),Boolean)
            End Get
            Set
                Me("frmReportErgasiesAnaIatro_rdPeriodos") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmInvoiceClientSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("frmInvoiceClientSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("frmInvoiceClientSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frmInvoiceLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("frmInvoiceLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("frmInvoiceLocation") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.MeldeRio.My.MySettings
            Get
                Return Global.MeldeRio.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Localization.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend ReadOnly Property _1_ACTIVITIES() As String
            Get
                Return ResourceManager.GetString("1_ACTIVITIES", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _1_APPOINTMENTS() As String
            Get
                Return ResourceManager.GetString("1_APPOINTMENTS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _1_PRODUCTS() As String
            Get
                Return ResourceManager.GetString("1_PRODUCTS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _2_DELETE_REL_ORDER() As String
            Get
                Return ResourceManager.GetString("2_DELETE_REL_ORDER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _2_ORDERS() As String
            Get
                Return ResourceManager.GetString("2_ORDERS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _2_RECALLS() As String
            Get
                Return ResourceManager.GetString("2_RECALLS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _3_CHARGES() As String
            Get
                Return ResourceManager.GetString("3_CHARGES", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _3_RECEIPTS() As String
            Get
                Return ResourceManager.GetString("3_RECEIPTS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _4_CHARGES() As String
            Get
                Return ResourceManager.GetString("4_CHARGES", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _4_PAYMENTS() As String
            Get
                Return ResourceManager.GetString("4_PAYMENTS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _5_PATIENT_TREATMENT() As String
            Get
                Return ResourceManager.GetString("5_PATIENT_TREATMENT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _5_PAYMENTS() As String
            Get
                Return ResourceManager.GetString("5_PAYMENTS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _ERROR() As String
            Get
                Return ResourceManager.GetString("ERROR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ABBREVIATION() As String
            Get
                Return ResourceManager.GetString("ABBREVIATION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ABOUT_APP() As String
            Get
                Return ResourceManager.GetString("ABOUT_APP", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ACCESS_DENIED() As String
            Get
                Return ResourceManager.GetString("ACCESS_DENIED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ACCOUNTS_NOT_EXIST() As String
            Get
                Return ResourceManager.GetString("ACCOUNTS_NOT_EXIST", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ACTIVATE_ROLES() As String
            Get
                Return ResourceManager.GetString("ACTIVATE_ROLES", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ACTIVATION() As String
            Get
                Return ResourceManager.GetString("ACTIVATION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ACTIVATION_ERROR() As String
            Get
                Return ResourceManager.GetString("ACTIVATION_ERROR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ACTIVATION_EXISTS() As String
            Get
                Return ResourceManager.GetString("ACTIVATION_EXISTS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ACTIVITY() As String
            Get
                Return ResourceManager.GetString("ACTIVITY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ADD_ADMINISTRATOR_USER() As String
            Get
                Return ResourceManager.GetString("ADD_ADMINISTRATOR_USER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ADD_TREATMENT_WORK() As String
            Get
                Return ResourceManager.GetString("ADD_TREATMENT_WORK", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AKTINOGRAFIES_EIKONES() As String
            Get
                Return ResourceManager.GetString("AKTINOGRAFIES_EIKONES", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ALERT_UPDATE_AVAILABLE() As String
            Get
                Return ResourceManager.GetString("ALERT_UPDATE_AVAILABLE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ALERT_UPDATE_AVAILABLE_CLICK_HERE() As String
            Get
                Return ResourceManager.GetString("ALERT_UPDATE_AVAILABLE_CLICK_HERE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ALL() As String
            Get
                Return ResourceManager.GetString("ALL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ALL_ACCOUNTS() As String
            Get
                Return ResourceManager.GetString("ALL_ACCOUNTS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ALL_FILE_TYPES() As String
            Get
                Return ResourceManager.GetString("ALL_FILE_TYPES", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ALL_TREATMENTS() As String
            Get
                Return ResourceManager.GetString("ALL_TREATMENTS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ALLAGES_META_EPANEKINISI() As String
            Get
                Return ResourceManager.GetString("ALLAGES_META_EPANEKINISI", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ALTERNATE_TREATMENT_PLAN() As String
            Get
                Return ResourceManager.GetString("ALTERNATE_TREATMENT_PLAN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ANA_KATIGORIA() As String
            Get
                Return ResourceManager.GetString("ANA_KATIGORIA", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ANATOLI() As String
            Get
                Return ResourceManager.GetString("ANATOLI", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AND_1() As String
            Get
                Return ResourceManager.GetString("AND_1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AnwAristeroEktimorio() As String
            Get
                Return ResourceManager.GetString("AnwAristeroEktimorio", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AnwAristeroEktimorioAbbr() As String
            Get
                Return ResourceManager.GetString("AnwAristeroEktimorioAbbr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AnwAristeroTetartimorio() As String
            Get
                Return ResourceManager.GetString("AnwAristeroTetartimorio", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AnwAristeroTetartimorioAbbr() As String
            Get
                Return ResourceManager.GetString("AnwAristeroTetartimorioAbbr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AnwDeksioEktimorio() As String
            Get
                Return ResourceManager.GetString("AnwDeksioEktimorio", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AnwDeksioEktimorioAbbr() As String
            Get
                Return ResourceManager.GetString("AnwDeksioEktimorioAbbr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AnwDeksioTetartimorio() As String
            Get
                Return ResourceManager.GetString("AnwDeksioTetartimorio", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AnwDeksioTetartimorioAbbr() As String
            Get
                Return ResourceManager.GetString("AnwDeksioTetartimorioAbbr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AnwGnathos() As String
            Get
                Return ResourceManager.GetString("AnwGnathos", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AnwGnathosAbbr() As String
            Get
                Return ResourceManager.GetString("AnwGnathosAbbr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AnwKentrikoEktimorio() As String
            Get
                Return ResourceManager.GetString("AnwKentrikoEktimorio", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AnwKentrikoEktimorioAbbr() As String
            Get
                Return ResourceManager.GetString("AnwKentrikoEktimorioAbbr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property APICECTOMY() As String
            Get
                Return ResourceManager.GetString("APICECTOMY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property APO_OUTLOOK() As String
            Get
                Return ResourceManager.GetString("APO_OUTLOOK", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property APOPTOSI() As String
            Get
                Return ResourceManager.GetString("APOPTOSI", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property APP_ON_THE_WEB() As String
            Get
                Return ResourceManager.GetString("APP_ON_THE_WEB", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property APPLICATION_ALREADY_ACTIVATED_ANOTHER_COMPUTER() As String
            Get
                Return ResourceManager.GetString("APPLICATION_ALREADY_ACTIVATED_ANOTHER_COMPUTER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property APPOINTMENT_DATE_FORMAT() As String
            Get
                Return ResourceManager.GetString("APPOINTMENT_DATE_FORMAT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property APPOINTMENT_LABELS() As String
            Get
                Return ResourceManager.GetString("APPOINTMENT_LABELS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property APT() As String
            Get
                Return ResourceManager.GetString("APT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property APT_CANNOT_ADD_APT() As String
            Get
                Return ResourceManager.GetString("APT_CANNOT_ADD_APT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property APT_END_TIME() As String
            Get
                Return ResourceManager.GetString("APT_END_TIME", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property APT_NOTES() As String
            Get
                Return ResourceManager.GetString("APT_NOTES", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property APT_SELECT_EMPTY_POSITION() As String
            Get
                Return ResourceManager.GetString("APT_SELECT_EMPTY_POSITION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property APT_START_TIME() As String
            Get
                Return ResourceManager.GetString("APT_START_TIME", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property APT_STATE() As String
            Get
                Return ResourceManager.GetString("APT_STATE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AR_VIVLIOU_ASTHENWN() As String
            Get
                Return ResourceManager.GetString("AR_VIVLIOU_ASTHENWN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ARITHMOS_APODIKSIS() As String
            Get
                Return ResourceManager.GetString("ARITHMOS_APODIKSIS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AUTO_KATASTASI_DISABLED_1() As String
            Get
                Return ResourceManager.GetString("AUTO_KATASTASI_DISABLED_1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AUTO_KATASTASI_DISABLED_2() As String
            Get
                Return ResourceManager.GetString("AUTO_KATASTASI_DISABLED_2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AUTOMATIC_BACKUP() As String
            Get
                Return ResourceManager.GetString("AUTOMATIC_BACKUP", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AUTOMATIC_BACKUP_DEACTIVATION_WARNING() As String
            Get
                Return ResourceManager.GetString("AUTOMATIC_BACKUP_DEACTIVATION_WARNING", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BACKUP() As String
            Get
                Return ResourceManager.GetString("BACKUP", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BACKUP_CHOOSE_DESTINATION() As String
            Get
                Return ResourceManager.GetString("BACKUP_CHOOSE_DESTINATION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BACKUP_FAILED() As String
            Get
                Return ResourceManager.GetString("BACKUP_FAILED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BACKUP_SUCCESS() As String
            Get
                Return ResourceManager.GetString("BACKUP_SUCCESS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BALANCE() As String
            Get
                Return ResourceManager.GetString("BALANCE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BARS() As String
            Get
                Return ResourceManager.GetString("BARS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BIRTH_DATE_LESS_THAT_TODAY() As String
            Get
                Return ResourceManager.GetString("BIRTH_DATE_LESS_THAT_TODAY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BRIDGE_NOT_ACCEPTED() As String
            Get
                Return ResourceManager.GetString("BRIDGE_NOT_ACCEPTED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BUT_KEEP_CHARGE() As String
            Get
                Return ResourceManager.GetString("BUT_KEEP_CHARGE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BUY_APP() As String
            Get
                Return ResourceManager.GetString("BUY_APP", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BUY_SOFTWARE() As String
            Get
                Return ResourceManager.GetString("BUY_SOFTWARE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CALENDAR_IS_SYNCHRONIZED() As String
            Get
                Return ResourceManager.GetString("CALENDAR_IS_SYNCHRONIZED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CALENDAR_NOT_EXIST() As String
            Get
                Return ResourceManager.GetString("CALENDAR_NOT_EXIST", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CANCEL() As String
            Get
                Return ResourceManager.GetString("CANCEL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CANCEL_PROCESS() As String
            Get
                Return ResourceManager.GetString("CANCEL_PROCESS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CANCEL_UPDATE() As String
            Get
                Return ResourceManager.GetString("CANCEL_UPDATE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CANCELED() As String
            Get
                Return ResourceManager.GetString("CANCELED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CANNOT_ADD_FILES() As String
            Get
                Return ResourceManager.GetString("CANNOT_ADD_FILES", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CANNOT_ADD_TREATMENT() As String
            Get
                Return ResourceManager.GetString("CANNOT_ADD_TREATMENT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CANNOT_CHANGE() As String
            Get
                Return ResourceManager.GetString("CANNOT_CHANGE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CANNOT_CHANGE_PRICE() As String
            Get
                Return ResourceManager.GetString("CANNOT_CHANGE_PRICE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CANNOT_CHECK() As String
            Get
                Return ResourceManager.GetString("CANNOT_CHECK", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CANNOT_DECOMPRESS() As String
            Get
                Return ResourceManager.GetString("CANNOT_DECOMPRESS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CANNOT_DEL_INS_CAR() As String
            Get
                Return ResourceManager.GetString("CANNOT_DEL_INS_CAR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CANNOT_DEL_INS_CAR_RELATED() As String
            Get
                Return ResourceManager.GetString("CANNOT_DEL_INS_CAR_RELATED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CANNOT_DELETE() As String
            Get
                Return ResourceManager.GetString("CANNOT_DELETE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CANNOT_DELETE_ACTIVITY() As String
            Get
                Return ResourceManager.GetString("CANNOT_DELETE_ACTIVITY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CANNOT_DELETE_ADMIN_USER() As String
            Get
                Return ResourceManager.GetString("CANNOT_DELETE_ADMIN_USER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CANNOT_DELETE_CATEGORY() As String
            Get
                Return ResourceManager.GetString("CANNOT_DELETE_CATEGORY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CANNOT_DELETE_CHARGE() As String
            Get
                Return ResourceManager.GetString("CANNOT_DELETE_CHARGE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CANNOT_DELETE_CHARGE_REL_RECEIPT() As String
            Get
                Return ResourceManager.GetString("CANNOT_DELETE_CHARGE_REL_RECEIPT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CANNOT_DELETE_CHARGE_REL_RECEIPT_ACTIVITY() As String
            Get
                Return ResourceManager.GetString("CANNOT_DELETE_CHARGE_REL_RECEIPT_ACTIVITY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CANNOT_DELETE_ESODO_EKSODO_CATEGORY() As String
            Get
                Return ResourceManager.GetString("CANNOT_DELETE_ESODO_EKSODO_CATEGORY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CANNOT_DELETE_LABEL() As String
            Get
                Return ResourceManager.GetString("CANNOT_DELETE_LABEL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CANNOT_DELETE_MEDICAL_SERVICE() As String
            Get
                Return ResourceManager.GetString("CANNOT_DELETE_MEDICAL_SERVICE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CANNOT_DELETE_PATIENT_RELATED_INVOICE() As String
            Get
                Return ResourceManager.GetString("CANNOT_DELETE_PATIENT_RELATED_INVOICE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CANNOT_DELETE_PRODUCT() As String
            Get
                Return ResourceManager.GetString("CANNOT_DELETE_PRODUCT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CANNOT_DELETE_PROVIDER() As String
            Get
                Return ResourceManager.GetString("CANNOT_DELETE_PROVIDER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CANNOT_DELETE_SERIES_RELATED_WITH_INVOICE() As String
            Get
                Return ResourceManager.GetString("CANNOT_DELETE_SERIES_RELATED_WITH_INVOICE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CANNOT_DELETE_TREATMENT() As String
            Get
                Return ResourceManager.GetString("CANNOT_DELETE_TREATMENT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CANNOT_MODIFY_CONFIRMED_PROCEDURE() As String
            Get
                Return ResourceManager.GetString("CANNOT_MODIFY_CONFIRMED_PROCEDURE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CANNOT_PERFORM_OPERATION() As String
            Get
                Return ResourceManager.GetString("CANNOT_PERFORM_OPERATION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CANNOT_SAVE() As String
            Get
                Return ResourceManager.GetString("CANNOT_SAVE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CANNOT_SHOW() As String
            Get
                Return ResourceManager.GetString("CANNOT_SHOW", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CANNOT_SHOW_LOCKED() As String
            Get
                Return ResourceManager.GetString("CANNOT_SHOW_LOCKED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CANNOT_UPDATE() As String
            Get
                Return ResourceManager.GetString("CANNOT_UPDATE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CANNOT_UPDATE_ESODO_EKSODO_CATEGORY_NOT_EXIST() As String
            Get
                Return ResourceManager.GetString("CANNOT_UPDATE_ESODO_EKSODO_CATEGORY_NOT_EXIST", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CATEGORY() As String
            Get
                Return ResourceManager.GetString("CATEGORY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CHANGE_RELATED_AMOUNT() As String
            Get
                Return ResourceManager.GetString("CHANGE_RELATED_AMOUNT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CHANGE_TO() As String
            Get
                Return ResourceManager.GetString("CHANGE_TO", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CHARGE() As String
            Get
                Return ResourceManager.GetString("CHARGE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CHARGES() As String
            Get
                Return ResourceManager.GetString("CHARGES", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CHAT() As String
            Get
                Return ResourceManager.GetString("CHAT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CHAT_CANNOT_CONNECT() As String
            Get
                Return ResourceManager.GetString("CHAT_CANNOT_CONNECT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CHAT_CON_RECEIVED() As String
            Get
                Return ResourceManager.GetString("CHAT_CON_RECEIVED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CHAT_CONNECTING() As String
            Get
                Return ResourceManager.GetString("CHAT_CONNECTING", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CHAT_STATE() As String
            Get
                Return ResourceManager.GetString("CHAT_STATE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CHECK_CANNOT_COMPLETE() As String
            Get
                Return ResourceManager.GetString("CHECK_CANNOT_COMPLETE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CHECK_EMAIL_AND_PASSWORD() As String
            Get
                Return ResourceManager.GetString("CHECK_EMAIL_AND_PASSWORD", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CHECK_INTERNET_CONNECTION() As String
            Get
                Return ResourceManager.GetString("CHECK_INTERNET_CONNECTION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CHOOSE_SOURCE() As String
            Get
                Return ResourceManager.GetString("CHOOSE_SOURCE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CLICK_HERE_SELECT_PATIENT() As String
            Get
                Return ResourceManager.GetString("CLICK_HERE_SELECT_PATIENT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CLICK_HERE_SELECT_PATIENT_2() As String
            Get
                Return ResourceManager.GetString("CLICK_HERE_SELECT_PATIENT_2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CLICK_TO_ACTIVATE() As String
            Get
                Return ResourceManager.GetString("CLICK_TO_ACTIVATE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CLICK_TO_BUY_APPLICATION() As String
            Get
                Return ResourceManager.GetString("CLICK_TO_BUY_APPLICATION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CLICK_TO_RENEW_SUBSCRIPTION() As String
            Get
                Return ResourceManager.GetString("CLICK_TO_RENEW_SUBSCRIPTION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CLINIC() As String
            Get
                Return ResourceManager.GetString("CLINIC", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CLOSE() As String
            Get
                Return ResourceManager.GetString("CLOSE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property COLOR_REQUIRED_TO_SAVE() As String
            Get
                Return ResourceManager.GetString("COLOR_REQUIRED_TO_SAVE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property COLUMNS() As String
            Get
                Return ResourceManager.GetString("COLUMNS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property COMMUNICATION_SUCCESS() As String
            Get
                Return ResourceManager.GetString("COMMUNICATION_SUCCESS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property COMPACT_NOT_COMPLETED() As String
            Get
                Return ResourceManager.GetString("COMPACT_NOT_COMPLETED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property COMPACT_ON_NEXT_START() As String
            Get
                Return ResourceManager.GetString("COMPACT_ON_NEXT_START", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property COMPACT_SUCCESSFUL() As String
            Get
                Return ResourceManager.GetString("COMPACT_SUCCESSFUL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property COMPLETED() As String
            Get
                Return ResourceManager.GetString("COMPLETED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CONNECT() As String
            Get
                Return ResourceManager.GetString("CONNECT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CONNECTING() As String
            Get
                Return ResourceManager.GetString("CONNECTING", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CONNECTION_LOST_TO_DATABASE() As String
            Get
                Return ResourceManager.GetString("CONNECTION_LOST_TO_DATABASE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CONTACTS() As String
            Get
                Return ResourceManager.GetString("CONTACTS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property COUNT() As String
            Get
                Return ResourceManager.GetString("COUNT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CROSS() As String
            Get
                Return ResourceManager.GetString("CROSS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CROWN() As String
            Get
                Return ResourceManager.GetString("CROWN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CROWN_BRIDGES() As String
            Get
                Return ResourceManager.GetString("CROWN_BRIDGES", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CSV_FILE_TYPE() As String
            Get
                Return ResourceManager.GetString("CSV_FILE_TYPE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DATABASE() As String
            Get
                Return ResourceManager.GetString("DATABASE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DATABASE_CONNECTION_FAILED() As String
            Get
                Return ResourceManager.GetString("DATABASE_CONNECTION_FAILED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DATABASE_CONNECTION_SUCCEEDED() As String
            Get
                Return ResourceManager.GetString("DATABASE_CONNECTION_SUCCEEDED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DAY() As String
            Get
                Return ResourceManager.GetString("DAY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DAYS() As String
            Get
                Return ResourceManager.GetString("DAYS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DB_FILE_TYPE() As String
            Get
                Return ResourceManager.GetString("DB_FILE_TYPE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DECOMPRESS_STATE() As String
            Get
                Return ResourceManager.GetString("DECOMPRESS_STATE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DECOMPRESSING_STARTED() As String
            Get
                Return ResourceManager.GetString("DECOMPRESSING_STARTED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DEL_APPOINT() As String
            Get
                Return ResourceManager.GetString("DEL_APPOINT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DEL_CHARGE() As String
            Get
                Return ResourceManager.GetString("DEL_CHARGE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DEL_INS_CAR() As String
            Get
                Return ResourceManager.GetString("DEL_INS_CAR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DEL_REL_TREAT_WORK() As String
            Get
                Return ResourceManager.GetString("DEL_REL_TREAT_WORK", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DELETE() As String
            Get
                Return ResourceManager.GetString("DELETE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DELETE_ACTIVITY() As String
            Get
                Return ResourceManager.GetString("DELETE_ACTIVITY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DELETE_DENTAL_TECHNICIAN() As String
            Get
                Return ResourceManager.GetString("DELETE_DENTAL_TECHNICIAN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DELETE_DENTAL_TECHNICIAN_AND_RELATED() As String
            Get
                Return ResourceManager.GetString("DELETE_DENTAL_TECHNICIAN_AND_RELATED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DELETE_MEDICINE() As String
            Get
                Return ResourceManager.GetString("DELETE_MEDICINE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DELETE_ORDER() As String
            Get
                Return ResourceManager.GetString("DELETE_ORDER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DELETE_PATIENT() As String
            Get
                Return ResourceManager.GetString("DELETE_PATIENT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DELETE_PATIENT_AND_RELATED() As String
            Get
                Return ResourceManager.GetString("DELETE_PATIENT_AND_RELATED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DELETE_PAYMENT() As String
            Get
                Return ResourceManager.GetString("DELETE_PAYMENT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DELETE_PRODUCT() As String
            Get
                Return ResourceManager.GetString("DELETE_PRODUCT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DELETE_RECALL() As String
            Get
                Return ResourceManager.GetString("DELETE_RECALL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DELETE_RECEIPT() As String
            Get
                Return ResourceManager.GetString("DELETE_RECEIPT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DELETE_RELATED_CHARGE() As String
            Get
                Return ResourceManager.GetString("DELETE_RELATED_CHARGE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DELETE_RETURN() As String
            Get
                Return ResourceManager.GetString("DELETE_RETURN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DELETE_SUPPLIER() As String
            Get
                Return ResourceManager.GetString("DELETE_SUPPLIER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DELETE_SUPPLIER_AND_RELATED() As String
            Get
                Return ResourceManager.GetString("DELETE_SUPPLIER_AND_RELATED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DELETE_TREATMENT_WORK() As String
            Get
                Return ResourceManager.GetString("DELETE_TREATMENT_WORK", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DENTAL_TECHNICIAN() As String
            Get
                Return ResourceManager.GetString("DENTAL_TECHNICIAN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DENTAL_TREATMENT() As String
            Get
                Return ResourceManager.GetString("DENTAL_TREATMENT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DENTURES() As String
            Get
                Return ResourceManager.GetString("DENTURES", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DESCRIPTION_REQUIRED_TO_SAVE() As String
            Get
                Return ResourceManager.GetString("DESCRIPTION_REQUIRED_TO_SAVE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DG_DATE() As String
            Get
                Return ResourceManager.GetString("DG_DATE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DG_DIEFTINSI() As String
            Get
                Return ResourceManager.GetString("DG_DIEFTINSI", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DG_EIDOPOIITHIKE() As String
            Get
                Return ResourceManager.GetString("DG_EIDOPOIITHIKE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DG_EPAGELMA() As String
            Get
                Return ResourceManager.GetString("DG_EPAGELMA", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DG_EPONYMO() As String
            Get
                Return ResourceManager.GetString("DG_EPONYMO", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DG_ID() As String
            Get
                Return ResourceManager.GetString("DG_ID", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DG_NOMOSPERIOXI() As String
            Get
                Return ResourceManager.GetString("DG_NOMOSPERIOXI", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DG_ONOMA() As String
            Get
                Return ResourceManager.GetString("DG_ONOMA", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DG_PATRONIMO() As String
            Get
                Return ResourceManager.GetString("DG_PATRONIMO", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DG_PHONE() As String
            Get
                Return ResourceManager.GetString("DG_PHONE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DG_POLI() As String
            Get
                Return ResourceManager.GetString("DG_POLI", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DG_SIMIOSEIS() As String
            Get
                Return ResourceManager.GetString("DG_SIMIOSEIS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DG_SISTISAS() As String
            Get
                Return ResourceManager.GetString("DG_SISTISAS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DG_TAFTOTITA() As String
            Get
                Return ResourceManager.GetString("DG_TAFTOTITA", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DG_TK() As String
            Get
                Return ResourceManager.GetString("DG_TK", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DGChargesNotes() As String
            Get
                Return ResourceManager.GetString("DGChargesNotes", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DGChargesTheValue() As String
            Get
                Return ResourceManager.GetString("DGChargesTheValue", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DGChargesTransactionDate() As String
            Get
                Return ResourceManager.GetString("DGChargesTransactionDate", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DGChargesUnboundRelatedTreatment() As String
            Get
                Return ResourceManager.GetString("DGChargesUnboundRelatedTreatment", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DGPaymentsNotes() As String
            Get
                Return ResourceManager.GetString("DGPaymentsNotes", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DGPaymentsTheValue() As String
            Get
                Return ResourceManager.GetString("DGPaymentsTheValue", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DGPaymentsTransactionDate() As String
            Get
                Return ResourceManager.GetString("DGPaymentsTransactionDate", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DGTreatmentPrice() As String
            Get
                Return ResourceManager.GetString("DGTreatmentPrice", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DISCONNECT() As String
            Get
                Return ResourceManager.GetString("DISCONNECT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DISCONNECTED() As String
            Get
                Return ResourceManager.GetString("DISCONNECTED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DISCOUNT_WITH_STARS() As String
            Get
                Return ResourceManager.GetString("DISCOUNT_WITH_STARS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DO_NOT_SHOW_AGAIN() As String
            Get
                Return ResourceManager.GetString("DO_NOT_SHOW_AGAIN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DOCTOR() As String
            Get
                Return ResourceManager.GetString("DOCTOR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DRAFT_INVOICE() As String
            Get
                Return ResourceManager.GetString("DRAFT_INVOICE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DURATION() As String
            Get
                Return ResourceManager.GetString("DURATION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EINVOICE_APY() As String
            Get
                Return ResourceManager.GetString("EINVOICE_APY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EINVOICE_PROBLEM_COMMUNICATING() As String
            Get
                Return ResourceManager.GetString("EINVOICE_PROBLEM_COMMUNICATING", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EINVOICE_TPY() As String
            Get
                Return ResourceManager.GetString("EINVOICE_TPY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EINVOICE_TRANSMISSION_ERROR() As String
            Get
                Return ResourceManager.GetString("EINVOICE_TRANSMISSION_ERROR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EKSAGWGES_XEIROURGIKA() As String
            Get
                Return ResourceManager.GetString("EKSAGWGES_XEIROURGIKA", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property END_BIG_EQUAL_THAN_START_DATE() As String
            Get
                Return ResourceManager.GetString("END_BIG_EQUAL_THAN_START_DATE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property END_DATE_NOT_VALID() As String
            Get
                Return ResourceManager.GetString("END_DATE_NOT_VALID", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property END_OF_TRIAL_PERIOD() As String
            Get
                Return ResourceManager.GetString("END_OF_TRIAL_PERIOD", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ENDODONTIKES_THERAPEIES() As String
            Get
                Return ResourceManager.GetString("ENDODONTIKES_THERAPEIES", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ENDS_IN() As String
            Get
                Return ResourceManager.GetString("ENDS_IN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ENTER_ACTIVITY_DESC() As String
            Get
                Return ResourceManager.GetString("ENTER_ACTIVITY_DESC", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ENTER_PRODUCT_DESC() As String
            Get
                Return ResourceManager.GetString("ENTER_PRODUCT_DESC", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EPIL_PRWTA_EPONYMO() As String
            Get
                Return ResourceManager.GetString("EPIL_PRWTA_EPONYMO", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EPIL_PRWTA_ONOMA() As String
            Get
                Return ResourceManager.GetString("EPIL_PRWTA_ONOMA", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EPIL_TABS() As String
            Get
                Return ResourceManager.GetString("EPIL_TABS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EPIL_WINDOWS() As String
            Get
                Return ResourceManager.GetString("EPIL_WINDOWS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ERGASIAS() As String
            Get
                Return ResourceManager.GetString("ERGASIAS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ERROR_CODE() As String
            Get
                Return ResourceManager.GetString("ERROR_CODE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ERROR_DESCRIPTION() As String
            Get
                Return ResourceManager.GetString("ERROR_DESCRIPTION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ERROR_DOWNLOADING() As String
            Get
                Return ResourceManager.GetString("ERROR_DOWNLOADING", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ERROR_GOOGLE_CALENDAR_SYNC() As String
            Get
                Return ResourceManager.GetString("ERROR_GOOGLE_CALENDAR_SYNC", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ERROR_IN_DECOMPRESSION_OR_COPY() As String
            Get
                Return ResourceManager.GetString("ERROR_IN_DECOMPRESSION_OR_COPY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ESODA_EKSODA_TOTAL_VALUE_FORMAT() As String
            Get
                Return ResourceManager.GetString("ESODA_EKSODA_TOTAL_VALUE_FORMAT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ESODA_EKSODA_VALUE_FORMAT() As String
            Get
                Return ResourceManager.GetString("ESODA_EKSODA_VALUE_FORMAT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EXAM() As String
            Get
                Return ResourceManager.GetString("EXAM", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EXISTING_TREATMENT() As String
            Get
                Return ResourceManager.GetString("EXISTING_TREATMENT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EXP_WORK_ON_PROGRESS() As String
            Get
                Return ResourceManager.GetString("EXP_WORK_ON_PROGRESS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EXPENSES() As String
            Get
                Return ResourceManager.GetString("EXPENSES", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EXPORT_COMPLETED() As String
            Get
                Return ResourceManager.GetString("EXPORT_COMPLETED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EXTRACTION() As String
            Get
                Return ResourceManager.GetString("EXTRACTION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FACIAL() As String
            Get
                Return ResourceManager.GetString("FACIAL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FAKE_ADDRESS() As String
            Get
                Return ResourceManager.GetString("FAKE_ADDRESS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FAKE_CITY() As String
            Get
                Return ResourceManager.GetString("FAKE_CITY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FAKE_NAME() As String
            Get
                Return ResourceManager.GetString("FAKE_NAME", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FAX() As String
            Get
                Return ResourceManager.GetString("FAX", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FEMALE() As String
            Get
                Return ResourceManager.GetString("FEMALE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FILE() As String
            Get
                Return ResourceManager.GetString("FILE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FILE_EXIST() As String
            Get
                Return ResourceManager.GetString("FILE_EXIST", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FILE_TYPE_NOT_AN_IMAGE() As String
            Get
                Return ResourceManager.GetString("FILE_TYPE_NOT_AN_IMAGE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FILLING() As String
            Get
                Return ResourceManager.GetString("FILLING", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FILLINGS() As String
            Get
                Return ResourceManager.GetString("FILLINGS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FRACTURE() As String
            Get
                Return ResourceManager.GetString("FRACTURE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FRM_PATIENT_ADDNEW_TITLE() As String
            Get
                Return ResourceManager.GetString("FRM_PATIENT_ADDNEW_TITLE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FRM_PATIENT_TITLE() As String
            Get
                Return ResourceManager.GetString("FRM_PATIENT_TITLE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FROM_APPOINTMENTS() As String
            Get
                Return ResourceManager.GetString("FROM_APPOINTMENTS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FROM_LAST_APPOINTMENT() As String
            Get
                Return ResourceManager.GetString("FROM_LAST_APPOINTMENT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FROM_LAST_PAYMENT() As String
            Get
                Return ResourceManager.GetString("FROM_LAST_PAYMENT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FROM_PAYMENTS() As String
            Get
                Return ResourceManager.GetString("FROM_PAYMENTS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FROM_RECALL() As String
            Get
                Return ResourceManager.GetString("FROM_RECALL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FROM_RECALLS() As String
            Get
                Return ResourceManager.GetString("FROM_RECALLS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GENERAL_PROCEDURES() As String
            Get
                Return ResourceManager.GetString("GENERAL_PROCEDURES", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GOOGLE_REFRESH_TOKEN_NOT_EXIST() As String
            Get
                Return ResourceManager.GetString("GOOGLE_REFRESH_TOKEN_NOT_EXIST", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property HELP_FILE() As String
            Get
                Return ResourceManager.GetString("HELP_FILE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property history_light_a_32_h() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("history_light_a_32_h", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property history_light_b_16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("history_light_b_16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property HOUR() As String
            Get
                Return ResourceManager.GetString("HOUR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property HOURS() As String
            Get
                Return ResourceManager.GetString("HOURS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property IMAGE() As String
            Get
                Return ResourceManager.GetString("IMAGE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property IMAGE_FILE_TYPE() As String
            Get
                Return ResourceManager.GetString("IMAGE_FILE_TYPE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property IMAGE_FILE_TYPES() As String
            Get
                Return ResourceManager.GetString("IMAGE_FILE_TYPES", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property IMAGE_NOT_SELECTED() As String
            Get
                Return ResourceManager.GetString("IMAGE_NOT_SELECTED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property IMAGES_6() As String
            Get
                Return ResourceManager.GetString("IMAGES_6", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property IMPLANT() As String
            Get
                Return ResourceManager.GetString("IMPLANT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property IMPLANTS() As String
            Get
                Return ResourceManager.GetString("IMPLANTS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property IMPORTING_FILE() As String
            Get
                Return ResourceManager.GetString("IMPORTING_FILE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property IMPORTING_FILE_X_FROM_TOTAL() As String
            Get
                Return ResourceManager.GetString("IMPORTING_FILE_X_FROM_TOTAL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property INCOME() As String
            Get
                Return ResourceManager.GetString("INCOME", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property INCOME_FROM_PATIENT() As String
            Get
                Return ResourceManager.GetString("INCOME_FROM_PATIENT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property INSTANCE_EXISTS() As String
            Get
                Return ResourceManager.GetString("INSTANCE_EXISTS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property INSURANCE_CARRIER() As String
            Get
                Return ResourceManager.GetString("INSURANCE_CARRIER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property INVOICE() As String
            Get
                Return ResourceManager.GetString("INVOICE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property INVOICE_DENTAL_TREATMENT() As String
            Get
                Return ResourceManager.GetString("INVOICE_DENTAL_TREATMENT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property INVOICE_MEDICAL_SERVICES() As String
            Get
                Return ResourceManager.GetString("INVOICE_MEDICAL_SERVICES", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property INVOICE_PRINTING() As String
            Get
                Return ResourceManager.GetString("INVOICE_PRINTING", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property INVOICES() As String
            Get
                Return ResourceManager.GetString("INVOICES", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property IRC_BANNED_FROM_CHANNEL() As String
            Get
                Return ResourceManager.GetString("IRC_BANNED_FROM_CHANNEL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property IRC_CHANGE_NICK_OTHER_EVENT() As String
            Get
                Return ResourceManager.GetString("IRC_CHANGE_NICK_OTHER_EVENT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property IRC_CHANNEL() As String
            Get
                Return ResourceManager.GetString("IRC_CHANNEL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property IRC_CONNECTED() As String
            Get
                Return ResourceManager.GetString("IRC_CONNECTED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property IRC_DISCONNECTED() As String
            Get
                Return ResourceManager.GetString("IRC_DISCONNECTED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property IRC_ERROR_NOSUCHCHANNEL() As String
            Get
                Return ResourceManager.GetString("IRC_ERROR_NOSUCHCHANNEL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property IRC_ERROR_NOSUCHNICK() As String
            Get
                Return ResourceManager.GetString("IRC_ERROR_NOSUCHNICK", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property IRC_KICK_ME() As String
            Get
                Return ResourceManager.GetString("IRC_KICK_ME", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property IRC_KICK_OTHER() As String
            Get
                Return ResourceManager.GetString("IRC_KICK_OTHER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property IRC_USER_JOINED() As String
            Get
                Return ResourceManager.GetString("IRC_USER_JOINED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property IRC_USER_QUIT() As String
            Get
                Return ResourceManager.GetString("IRC_USER_QUIT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ISSUED() As String
            Get
                Return ResourceManager.GetString("ISSUED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ISTORIKO_ASTHENI_CONCURRENCY_UPDATE_ERROR() As String
            Get
                Return ResourceManager.GetString("ISTORIKO_ASTHENI_CONCURRENCY_UPDATE_ERROR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property KatwAristeroEktimorio() As String
            Get
                Return ResourceManager.GetString("KatwAristeroEktimorio", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property KatwAristeroEktimorioAbbr() As String
            Get
                Return ResourceManager.GetString("KatwAristeroEktimorioAbbr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property KatwAristeroTetartimorio() As String
            Get
                Return ResourceManager.GetString("KatwAristeroTetartimorio", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property KatwAristeroTetartimorioAbbr() As String
            Get
                Return ResourceManager.GetString("KatwAristeroTetartimorioAbbr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property KatwDeksioEktimorio() As String
            Get
                Return ResourceManager.GetString("KatwDeksioEktimorio", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property KatwDeksioEktimorioAbbr() As String
            Get
                Return ResourceManager.GetString("KatwDeksioEktimorioAbbr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property KatwDeksioTetartimorio() As String
            Get
                Return ResourceManager.GetString("KatwDeksioTetartimorio", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property KatwDeksioTetartimorioAbbr() As String
            Get
                Return ResourceManager.GetString("KatwDeksioTetartimorioAbbr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property KatwGnathos() As String
            Get
                Return ResourceManager.GetString("KatwGnathos", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property KatwGnathosAbbr() As String
            Get
                Return ResourceManager.GetString("KatwGnathosAbbr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property KatwKentrikoEktimorio() As String
            Get
                Return ResourceManager.GetString("KatwKentrikoEktimorio", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property KatwKentrikoEktimorioAbbr() As String
            Get
                Return ResourceManager.GetString("KatwKentrikoEktimorioAbbr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property KEY_NOT_FOUND() As String
            Get
                Return ResourceManager.GetString("KEY_NOT_FOUND", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property KEY_TERMINATION() As String
            Get
                Return ResourceManager.GetString("KEY_TERMINATION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property KINITO() As String
            Get
                Return ResourceManager.GetString("KINITO", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property LABEL_REQUIRED_TO_SAVE() As String
            Get
                Return ResourceManager.GetString("LABEL_REQUIRED_TO_SAVE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property LANG_ENGLISH() As String
            Get
                Return ResourceManager.GetString("LANG_ENGLISH", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property LANG_GREEK() As String
            Get
                Return ResourceManager.GetString("LANG_GREEK", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property LAST_APPOINTMENT() As String
            Get
                Return ResourceManager.GetString("LAST_APPOINTMENT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property LAST_APPOINTMENT_2() As String
            Get
                Return ResourceManager.GetString("LAST_APPOINTMENT_2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property LAST_RECALL() As String
            Get
                Return ResourceManager.GetString("LAST_RECALL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property LESION() As String
            Get
                Return ResourceManager.GetString("LESION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property LIGAMENT() As String
            Get
                Return ResourceManager.GetString("LIGAMENT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property LIKSI() As String
            Get
                Return ResourceManager.GetString("LIKSI", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property LIKSI2() As String
            Get
                Return ResourceManager.GetString("LIKSI2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property LINES() As String
            Get
                Return ResourceManager.GetString("LINES", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property LINGUAL() As String
            Get
                Return ResourceManager.GetString("LINGUAL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MALE() As String
            Get
                Return ResourceManager.GetString("MALE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MEDICAL_SERVICE() As String
            Get
                Return ResourceManager.GetString("MEDICAL_SERVICE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MEDICAL_SERVICE_UPPERCASE() As String
            Get
                Return ResourceManager.GetString("MEDICAL_SERVICE_UPPERCASE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MEDICAL_SERVICES() As String
            Get
                Return ResourceManager.GetString("MEDICAL_SERVICES", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MEDICAL_SERVICES_COUNT() As String
            Get
                Return ResourceManager.GetString("MEDICAL_SERVICES_COUNT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MEDICAL_SERVICES_PER_DOCTOR_REPORT() As String
            Get
                Return ResourceManager.GetString("MEDICAL_SERVICES_PER_DOCTOR_REPORT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MEDICINE() As String
            Get
                Return ResourceManager.GetString("MEDICINE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MedicinesDescription() As String
            Get
                Return ResourceManager.GetString("MedicinesDescription", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MedicinesDosologia() As String
            Get
                Return ResourceManager.GetString("MedicinesDosologia", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MedicinesSimioseis() As String
            Get
                Return ResourceManager.GetString("MedicinesSimioseis", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MedicinesUBColumnCheck() As String
            Get
                Return ResourceManager.GetString("MedicinesUBColumnCheck", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MINUTE() As String
            Get
                Return ResourceManager.GetString("MINUTE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MINUTES() As String
            Get
                Return ResourceManager.GetString("MINUTES", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MOBILITY() As String
            Get
                Return ResourceManager.GetString("MOBILITY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MONTH() As String
            Get
                Return ResourceManager.GetString("MONTH", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MONTHLY() As String
            Get
                Return ResourceManager.GetString("MONTHLY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MOVABLE_EVENT() As String
            Get
                Return ResourceManager.GetString("MOVABLE_EVENT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSG_ENERG_ROLWN() As String
            Get
                Return ResourceManager.GetString("MSG_ENERG_ROLWN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NAME() As String
            Get
                Return ResourceManager.GetString("NAME", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NAME_DAY() As String
            Get
                Return ResourceManager.GetString("NAME_DAY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NATIONAL_HOLIDAY() As String
            Get
                Return ResourceManager.GetString("NATIONAL_HOLIDAY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NEW_ACTIVITY() As String
            Get
                Return ResourceManager.GetString("NEW_ACTIVITY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NEW_APT() As String
            Get
                Return ResourceManager.GetString("NEW_APT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NEW_CHARGE() As String
            Get
                Return ResourceManager.GetString("NEW_CHARGE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NEW_DENTAL_TECHNICIAN() As String
            Get
                Return ResourceManager.GetString("NEW_DENTAL_TECHNICIAN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NEW_DENTAL_TREATMENT() As String
            Get
                Return ResourceManager.GetString("NEW_DENTAL_TREATMENT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NEW_EXAM() As String
            Get
                Return ResourceManager.GetString("NEW_EXAM", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NEW_INSURANCE_CARRIER() As String
            Get
                Return ResourceManager.GetString("NEW_INSURANCE_CARRIER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NEW_INVOICE() As String
            Get
                Return ResourceManager.GetString("NEW_INVOICE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NEW_MEDICINE() As String
            Get
                Return ResourceManager.GetString("NEW_MEDICINE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NEW_ORDER() As String
            Get
                Return ResourceManager.GetString("NEW_ORDER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NEW_PAYMENT() As String
            Get
                Return ResourceManager.GetString("NEW_PAYMENT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NEW_PRODUCT() As String
            Get
                Return ResourceManager.GetString("NEW_PRODUCT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NEW_RECALL() As String
            Get
                Return ResourceManager.GetString("NEW_RECALL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NEW_RECEIPT() As String
            Get
                Return ResourceManager.GetString("NEW_RECEIPT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NEW_RECORD() As String
            Get
                Return ResourceManager.GetString("NEW_RECORD", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NEW_RETURN() As String
            Get
                Return ResourceManager.GetString("NEW_RETURN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NEW_SUPPLIER() As String
            Get
                Return ResourceManager.GetString("NEW_SUPPLIER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NEW_VERSION() As String
            Get
                Return ResourceManager.GetString("NEW_VERSION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NICK_NOT_ACCEPTED() As String
            Get
                Return ResourceManager.GetString("NICK_NOT_ACCEPTED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NICK_NOT_ACCEPTED_2() As String
            Get
                Return ResourceManager.GetString("NICK_NOT_ACCEPTED_2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NICK_NOT_ACCEPTED_3() As String
            Get
                Return ResourceManager.GetString("NICK_NOT_ACCEPTED_3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property [NO]() As String
            Get
                Return ResourceManager.GetString("NO", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NO_ARRIVE() As String
            Get
                Return ResourceManager.GetString("NO_ARRIVE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NO_NEW_VERSION() As String
            Get
                Return ResourceManager.GetString("NO_NEW_VERSION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NO_PERMISSION() As String
            Get
                Return ResourceManager.GetString("NO_PERMISSION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NO_RELATED_PATIENT() As String
            Get
                Return ResourceManager.GetString("NO_RELATED_PATIENT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NO_RELATED_RECEIPT() As String
            Get
                Return ResourceManager.GetString("NO_RELATED_RECEIPT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NOT_COMPATIBLE_DB() As String
            Get
                Return ResourceManager.GetString("NOT_COMPATIBLE_DB", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NOTE() As String
            Get
                Return ResourceManager.GetString("NOTE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property OIKIAS() As String
            Get
                Return ResourceManager.GetString("OIKIAS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property OLES_PANTA() As String
            Get
                Return ResourceManager.GetString("OLES_PANTA", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property OloklirosFragmos() As String
            Get
                Return ResourceManager.GetString("OloklirosFragmos", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property OloklirosFragmosAbbr() As String
            Get
                Return ResourceManager.GetString("OloklirosFragmosAbbr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ONLY_PATIENTS_WHO_OWE() As String
            Get
                Return ResourceManager.GetString("ONLY_PATIENTS_WHO_OWE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property OOPS_ERROR() As String
            Get
                Return ResourceManager.GetString("OOPS_ERROR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property OPEN_WINDOWS() As String
            Get
                Return ResourceManager.GetString("OPEN_WINDOWS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property OPERATION_COULD_NOT_BE_COMPLETED() As String
            Get
                Return ResourceManager.GetString("OPERATION_COULD_NOT_BE_COMPLETED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ORDER() As String
            Get
                Return ResourceManager.GetString("ORDER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ORDER_DATE() As String
            Get
                Return ResourceManager.GetString("ORDER_DATE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property OTHER_DOCTOR_TREATMENT() As String
            Get
                Return ResourceManager.GetString("OTHER_DOCTOR_TREATMENT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property OUTLOOK_NOT_FOUND() As String
            Get
                Return ResourceManager.GetString("OUTLOOK_NOT_FOUND", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property OVERALL() As String
            Get
                Return ResourceManager.GetString("OVERALL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PAGE_NUMBER_OF() As String
            Get
                Return ResourceManager.GetString("PAGE_NUMBER_OF", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PARTNER() As String
            Get
                Return ResourceManager.GetString("PARTNER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PASSWORD_NOT_SAME() As String
            Get
                Return ResourceManager.GetString("PASSWORD_NOT_SAME", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PASSWORD_NOT_SAME_SECRETARIAT() As String
            Get
                Return ResourceManager.GetString("PASSWORD_NOT_SAME_SECRETARIAT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PASSWORD_NOT_VALID() As String
            Get
                Return ResourceManager.GetString("PASSWORD_NOT_VALID", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PATHISEIS() As String
            Get
                Return ResourceManager.GetString("PATHISEIS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PATIENT_ACCOUNT_STATISTICS_YEARLY() As String
            Get
                Return ResourceManager.GetString("PATIENT_ACCOUNT_STATISTICS_YEARLY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PATIENT_APPOINTMENTS_STATISTICS_MONTH_STATE() As String
            Get
                Return ResourceManager.GetString("PATIENT_APPOINTMENTS_STATISTICS_MONTH_STATE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PATIENT_APPOINTMENTS_STATISTICS_YEAR() As String
            Get
                Return ResourceManager.GetString("PATIENT_APPOINTMENTS_STATISTICS_YEAR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PATIENT_APPOINTMENTS_STATISTICS_YEAR_COMPLETED() As String
            Get
                Return ResourceManager.GetString("PATIENT_APPOINTMENTS_STATISTICS_YEAR_COMPLETED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PATIENT_APPOINTMENTS_STATISTICS_ΜΟΝΤΗ() As String
            Get
                Return ResourceManager.GetString("PATIENT_APPOINTMENTS_STATISTICS_ΜΟΝΤΗ", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PATIENT_CHARGES_STATISTICS_YEARLY() As String
            Get
                Return ResourceManager.GetString("PATIENT_CHARGES_STATISTICS_YEARLY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PATIENT_PAYMENTS_STATISTICS_YEARLY() As String
            Get
                Return ResourceManager.GetString("PATIENT_PAYMENTS_STATISTICS_YEARLY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PATIENTS() As String
            Get
                Return ResourceManager.GetString("PATIENTS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PAYMENT() As String
            Get
                Return ResourceManager.GetString("PAYMENT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PAYMENT_METHOD_CASH() As String
            Get
                Return ResourceManager.GetString("PAYMENT_METHOD_CASH", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PAYMENTS() As String
            Get
                Return ResourceManager.GetString("PAYMENTS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PENDING() As String
            Get
                Return ResourceManager.GetString("PENDING", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PENDING_TRANSMISSION() As String
            Get
                Return ResourceManager.GetString("PENDING_TRANSMISSION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PER_AUTOCAL() As String
            Get
                Return ResourceManager.GetString("PER_AUTOCAL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PER_PD() As String
            Get
                Return ResourceManager.GetString("PER_PD", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PER_RECESSION() As String
            Get
                Return ResourceManager.GetString("PER_RECESSION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PERIO_DIAGNWSI() As String
            Get
                Return ResourceManager.GetString("PERIO_DIAGNWSI", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PERIO_FURCATION() As String
            Get
                Return ResourceManager.GetString("PERIO_FURCATION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PERIO_MOBILITY() As String
            Get
                Return ResourceManager.GetString("PERIO_MOBILITY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PERIO_PROGNWSI() As String
            Get
                Return ResourceManager.GetString("PERIO_PROGNWSI", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PERIOXH_0() As String
            Get
                Return ResourceManager.GetString("PERIOXH_0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PERIOXH_1() As String
            Get
                Return ResourceManager.GetString("PERIOXH_1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PERIOXH_2() As String
            Get
                Return ResourceManager.GetString("PERIOXH_2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PIN() As String
            Get
                Return ResourceManager.GetString("PIN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PLEASE_ADD_AT_LEAST_ONE_SERVICE() As String
            Get
                Return ResourceManager.GetString("PLEASE_ADD_AT_LEAST_ONE_SERVICE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PLEASE_CHECK_FOR_ACTIVE_CONNECTION() As String
            Get
                Return ResourceManager.GetString("PLEASE_CHECK_FOR_ACTIVE_CONNECTION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PLEASE_CLOSE_ALL_WINDOWS() As String
            Get
                Return ResourceManager.GetString("PLEASE_CLOSE_ALL_WINDOWS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PLEASE_CONFIRM_YOUR_EMAIL() As String
            Get
                Return ResourceManager.GetString("PLEASE_CONFIRM_YOUR_EMAIL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PLEASE_ENTER_DENT_SUP() As String
            Get
                Return ResourceManager.GetString("PLEASE_ENTER_DENT_SUP", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PLEASE_ENTER_DENT_TECH() As String
            Get
                Return ResourceManager.GetString("PLEASE_ENTER_DENT_TECH", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PLEASE_ENTER_DESCRIPTION() As String
            Get
                Return ResourceManager.GetString("PLEASE_ENTER_DESCRIPTION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PLEASE_ENTER_PRACTICE_BRANCH() As String
            Get
                Return ResourceManager.GetString("PLEASE_ENTER_PRACTICE_BRANCH", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PLEASE_ENTER_TREATMENT_DESCRIPTION() As String
            Get
                Return ResourceManager.GetString("PLEASE_ENTER_TREATMENT_DESCRIPTION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PLEASE_FILL_IN_FIELD() As String
            Get
                Return ResourceManager.GetString("PLEASE_FILL_IN_FIELD", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PLEASE_FILL_VAT() As String
            Get
                Return ResourceManager.GetString("PLEASE_FILL_VAT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PLEASE_SELECT_AREA() As String
            Get
                Return ResourceManager.GetString("PLEASE_SELECT_AREA", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PLEASE_SELECT_FIILL_OR_BORDER() As String
            Get
                Return ResourceManager.GetString("PLEASE_SELECT_FIILL_OR_BORDER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PLEASE_SELECT_FILE_NAME() As String
            Get
                Return ResourceManager.GetString("PLEASE_SELECT_FILE_NAME", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PLEASE_SELECT_PATIENT() As String
            Get
                Return ResourceManager.GetString("PLEASE_SELECT_PATIENT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PLEASE_SELECT_PATIENT_FOR_INVOICE() As String
            Get
                Return ResourceManager.GetString("PLEASE_SELECT_PATIENT_FOR_INVOICE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PLEASE_SELECT_PAYMENT_METHOD() As String
            Get
                Return ResourceManager.GetString("PLEASE_SELECT_PAYMENT_METHOD", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PLEASE_SELECT_PICTURE() As String
            Get
                Return ResourceManager.GetString("PLEASE_SELECT_PICTURE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PLEASE_SELECT_SURFACE_1() As String
            Get
                Return ResourceManager.GetString("PLEASE_SELECT_SURFACE_1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PLEASE_SELECT_SURFACE_2() As String
            Get
                Return ResourceManager.GetString("PLEASE_SELECT_SURFACE_2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PLEASE_SELECT_SYNC_CALENDAR() As String
            Get
                Return ResourceManager.GetString("PLEASE_SELECT_SYNC_CALENDAR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PLEASE_SELECT_TREATMENT_CATEGORY() As String
            Get
                Return ResourceManager.GetString("PLEASE_SELECT_TREATMENT_CATEGORY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PLEASE_TRY_AGAIN() As String
            Get
                Return ResourceManager.GetString("PLEASE_TRY_AGAIN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PLS_ENTER_PAT_NAME() As String
            Get
                Return ResourceManager.GetString("PLS_ENTER_PAT_NAME", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PLS_ENTER_RECALL_DAYS() As String
            Get
                Return ResourceManager.GetString("PLS_ENTER_RECALL_DAYS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PLS_ENTER_VALID_BIRTH_DATE() As String
            Get
                Return ResourceManager.GetString("PLS_ENTER_VALID_BIRTH_DATE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PLS_NUMBER_0_23() As String
            Get
                Return ResourceManager.GetString("PLS_NUMBER_0_23", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PLS_NUMBER_1_1000() As String
            Get
                Return ResourceManager.GetString("PLS_NUMBER_1_1000", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PLS_SELECT_BRIDGE_FROM() As String
            Get
                Return ResourceManager.GetString("PLS_SELECT_BRIDGE_FROM", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PLS_SELECT_BRIDGE_UNTIL() As String
            Get
                Return ResourceManager.GetString("PLS_SELECT_BRIDGE_UNTIL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property POST() As String
            Get
                Return ResourceManager.GetString("POST", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property POSTCODE() As String
            Get
                Return ResourceManager.GetString("POSTCODE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PRESCRIPTION() As String
            Get
                Return ResourceManager.GetString("PRESCRIPTION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PRESS_ESC_TO_CANCEL_ENTRY() As String
            Get
                Return ResourceManager.GetString("PRESS_ESC_TO_CANCEL_ENTRY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PROCEDURES_COUNT() As String
            Get
                Return ResourceManager.GetString("PROCEDURES_COUNT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PROCESS_CANCELED() As String
            Get
                Return ResourceManager.GetString("PROCESS_CANCELED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PROCESS_COMPLETED() As String
            Get
                Return ResourceManager.GetString("PROCESS_COMPLETED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PRODUCT() As String
            Get
                Return ResourceManager.GetString("PRODUCT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PRODUCT_ID() As String
            Get
                Return ResourceManager.GetString("PRODUCT_ID", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PROGRESS() As String
            Get
                Return ResourceManager.GetString("PROGRESS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PROPOSED_SOLUTION() As String
            Get
                Return ResourceManager.GetString("PROPOSED_SOLUTION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PROPOSED_SOLUTIONS() As String
            Get
                Return ResourceManager.GetString("PROPOSED_SOLUTIONS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PROVIDER_OPERATORY() As String
            Get
                Return ResourceManager.GetString("PROVIDER_OPERATORY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Q_DEL_APPOINT_SURE() As String
            Get
                Return ResourceManager.GetString("Q_DEL_APPOINT_SURE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Q_DELETE() As String
            Get
                Return ResourceManager.GetString("Q_DELETE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Q_DELETE_ACTIVITY() As String
            Get
                Return ResourceManager.GetString("Q_DELETE_ACTIVITY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Q_DELETE_CATEGORY() As String
            Get
                Return ResourceManager.GetString("Q_DELETE_CATEGORY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Q_DELETE_CHARGE() As String
            Get
                Return ResourceManager.GetString("Q_DELETE_CHARGE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Q_DELETE_CONTACT() As String
            Get
                Return ResourceManager.GetString("Q_DELETE_CONTACT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Q_DELETE_DENTAL_TECHNICIAN() As String
            Get
                Return ResourceManager.GetString("Q_DELETE_DENTAL_TECHNICIAN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Q_DELETE_INVOICE() As String
            Get
                Return ResourceManager.GetString("Q_DELETE_INVOICE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Q_DELETE_LABEL() As String
            Get
                Return ResourceManager.GetString("Q_DELETE_LABEL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Q_DELETE_MEDICINE() As String
            Get
                Return ResourceManager.GetString("Q_DELETE_MEDICINE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Q_DELETE_MEDICINE_2() As String
            Get
                Return ResourceManager.GetString("Q_DELETE_MEDICINE_2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Q_DELETE_ORDER() As String
            Get
                Return ResourceManager.GetString("Q_DELETE_ORDER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Q_DELETE_PAYMENT() As String
            Get
                Return ResourceManager.GetString("Q_DELETE_PAYMENT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Q_DELETE_PRODUCT() As String
            Get
                Return ResourceManager.GetString("Q_DELETE_PRODUCT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Q_DELETE_RECALL() As String
            Get
                Return ResourceManager.GetString("Q_DELETE_RECALL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Q_DELETE_RECEIPT() As String
            Get
                Return ResourceManager.GetString("Q_DELETE_RECEIPT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Q_DELETE_RELATED_CHARGE() As String
            Get
                Return ResourceManager.GetString("Q_DELETE_RELATED_CHARGE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Q_DELETE_RELATED_CHARGE_WITH_RETURN() As String
            Get
                Return ResourceManager.GetString("Q_DELETE_RELATED_CHARGE_WITH_RETURN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Q_DELETE_RELATED_CHARGE_WITH_TREATMENT() As String
            Get
                Return ResourceManager.GetString("Q_DELETE_RELATED_CHARGE_WITH_TREATMENT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Q_DELETE_RELATION_APPOINTMENT_PROVIDER_OPERATORY() As String
            Get
                Return ResourceManager.GetString("Q_DELETE_RELATION_APPOINTMENT_PROVIDER_OPERATORY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Q_DELETE_RETURN() As String
            Get
                Return ResourceManager.GetString("Q_DELETE_RETURN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Q_DELETE_SUPPLIER() As String
            Get
                Return ResourceManager.GetString("Q_DELETE_SUPPLIER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Q_DELETE_TREATMENT() As String
            Get
                Return ResourceManager.GetString("Q_DELETE_TREATMENT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Q_PLEASE_SELECT_ACTIVITY() As String
            Get
                Return ResourceManager.GetString("Q_PLEASE_SELECT_ACTIVITY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Q_PLEASE_SELECT_PRODUCT() As String
            Get
                Return ResourceManager.GetString("Q_PLEASE_SELECT_PRODUCT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Q_RELATE_APPOINTMENT_WITH_PROVIDER_OPERATORY() As String
            Get
                Return ResourceManager.GetString("Q_RELATE_APPOINTMENT_WITH_PROVIDER_OPERATORY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Q_REPLACE_FILE() As String
            Get
                Return ResourceManager.GetString("Q_REPLACE_FILE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Q_RESTORE_START() As String
            Get
                Return ResourceManager.GetString("Q_RESTORE_START", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Q_SAVE_CLOSE_WINDOW() As String
            Get
                Return ResourceManager.GetString("Q_SAVE_CLOSE_WINDOW", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Q_SURE_DELETE_INS_CAR() As String
            Get
                Return ResourceManager.GetString("Q_SURE_DELETE_INS_CAR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Q_SURE_DELETE_PATIENT() As String
            Get
                Return ResourceManager.GetString("Q_SURE_DELETE_PATIENT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Q_VOID_INVOICE() As String
            Get
                Return ResourceManager.GetString("Q_VOID_INVOICE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property QUANTITY() As String
            Get
                Return ResourceManager.GetString("QUANTITY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RANDEVOU_ENARKSI() As String
            Get
                Return ResourceManager.GetString("RANDEVOU_ENARKSI", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RANGE() As String
            Get
                Return ResourceManager.GetString("RANGE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RECALL() As String
            Get
                Return ResourceManager.GetString("RECALL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RECALLS() As String
            Get
                Return ResourceManager.GetString("RECALLS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RECEIPT() As String
            Get
                Return ResourceManager.GetString("RECEIPT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RECEIPT_DATE() As String
            Get
                Return ResourceManager.GetString("RECEIPT_DATE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RECEIPT_DELETED() As String
            Get
                Return ResourceManager.GetString("RECEIPT_DELETED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RECEIVING_CON_INFO() As String
            Get
                Return ResourceManager.GetString("RECEIVING_CON_INFO", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RECOMMENDED_TREATMENT_PLAN() As String
            Get
                Return ResourceManager.GetString("RECOMMENDED_TREATMENT_PLAN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RECORD_X_OF_TOTAL() As String
            Get
                Return ResourceManager.GetString("RECORD_X_OF_TOTAL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RELATED_PATIENT() As String
            Get
                Return ResourceManager.GetString("RELATED_PATIENT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RELIGIOUS_HOLIDAY() As String
            Get
                Return ResourceManager.GetString("RELIGIOUS_HOLIDAY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property REMOVE_DEFAULT() As String
            Get
                Return ResourceManager.GetString("REMOVE_DEFAULT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property REMOVE_LABEL() As String
            Get
                Return ResourceManager.GetString("REMOVE_LABEL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RENEW_SUBSCRIPTION() As String
            Get
                Return ResourceManager.GetString("RENEW_SUBSCRIPTION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RESTART_TO_UPDATE() As String
            Get
                Return ResourceManager.GetString("RESTART_TO_UPDATE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RESTART_TO_UPDATE_2() As String
            Get
                Return ResourceManager.GetString("RESTART_TO_UPDATE_2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RESTORE() As String
            Get
                Return ResourceManager.GetString("RESTORE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RESTORE_CANCELED() As String
            Get
                Return ResourceManager.GetString("RESTORE_CANCELED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RESTORE_CANNOT_COMPLETE() As String
            Get
                Return ResourceManager.GetString("RESTORE_CANNOT_COMPLETE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RESTORE_CANNOT_COMPLETE_OTHER_VERSION() As String
            Get
                Return ResourceManager.GetString("RESTORE_CANNOT_COMPLETE_OTHER_VERSION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RESTORE_EXISTING_DATA_DELETE() As String
            Get
                Return ResourceManager.GetString("RESTORE_EXISTING_DATA_DELETE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RESTORE_FILE_NOT_EXIST() As String
            Get
                Return ResourceManager.GetString("RESTORE_FILE_NOT_EXIST", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RESTORE_NOT_POSSIBLE_USERS_CONNECTED() As String
            Get
                Return ResourceManager.GetString("RESTORE_NOT_POSSIBLE_USERS_CONNECTED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RESTORE_SELECTED_PATH() As String
            Get
                Return ResourceManager.GetString("RESTORE_SELECTED_PATH", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RESTORE_SUCCESSFUL() As String
            Get
                Return ResourceManager.GetString("RESTORE_SUCCESSFUL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RETURN_1() As String
            Get
                Return ResourceManager.GetString("RETURN_1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RETURN_DATE() As String
            Get
                Return ResourceManager.GetString("RETURN_DATE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RETURN_DELETED() As String
            Get
                Return ResourceManager.GetString("RETURN_DELETED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ROOM() As String
            Get
                Return ResourceManager.GetString("ROOM", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ROOT() As String
            Get
                Return ResourceManager.GetString("ROOT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RPT_ALL_APPOINTMENTS() As String
            Get
                Return ResourceManager.GetString("RPT_ALL_APPOINTMENTS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RPT_AM() As String
            Get
                Return ResourceManager.GetString("RPT_AM", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RPT_ANANTIKATASTATO() As String
            Get
                Return ResourceManager.GetString("RPT_ANANTIKATASTATO", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RPT_APOINTMENT() As String
            Get
                Return ResourceManager.GetString("RPT_APOINTMENT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RPT_COMPLETED() As String
            Get
                Return ResourceManager.GetString("RPT_COMPLETED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RPT_DATE() As String
            Get
                Return ResourceManager.GetString("RPT_DATE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RPT_DENT_EXAMINATION() As String
            Get
                Return ResourceManager.GetString("RPT_DENT_EXAMINATION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RPT_DOCTOR() As String
            Get
                Return ResourceManager.GetString("RPT_DOCTOR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RPT_KRINETAI_IDIOSKEVASMA() As String
            Get
                Return ResourceManager.GetString("RPT_KRINETAI_IDIOSKEVASMA", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RPT_NO_ARRIVE() As String
            Get
                Return ResourceManager.GetString("RPT_NO_ARRIVE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RPT_O_ASTHENIS() As String
            Get
                Return ResourceManager.GetString("RPT_O_ASTHENIS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RPT_O_H() As String
            Get
                Return ResourceManager.GetString("RPT_O-H", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RPT_PASXEI_APO() As String
            Get
                Return ResourceManager.GetString("RPT_PASXEI_APO", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RPT_PENDING() As String
            Get
                Return ResourceManager.GetString("RPT_PENDING", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RPT_PERIOD_FROM() As String
            Get
                Return ResourceManager.GetString("RPT_PERIOD_FROM", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RPT_PERIOD_UNTIL() As String
            Get
                Return ResourceManager.GetString("RPT_PERIOD_UNTIL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RPT_PLEASE_FILL_PATIENT() As String
            Get
                Return ResourceManager.GetString("RPT_PLEASE_FILL_PATIENT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RPT_PLEASE_FILL_USEAGE() As String
            Get
                Return ResourceManager.GetString("RPT_PLEASE_FILL_USEAGE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SAVE_RECORD_FIRST_P1() As String
            Get
                Return ResourceManager.GetString("SAVE_RECORD_FIRST_P1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SAVE_RECORD_FIRST_P2() As String
            Get
                Return ResourceManager.GetString("SAVE_RECORD_FIRST_P2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SAVED_IN_PATIENT_IMAGES() As String
            Get
                Return ResourceManager.GetString("SAVED_IN_PATIENT_IMAGES", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property [SEC]() As String
            Get
                Return ResourceManager.GetString("SEC", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SECRETARIAT() As String
            Get
                Return ResourceManager.GetString("SECRETARIAT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SEIRA_METRISEWN_18_11__28_11() As String
            Get
                Return ResourceManager.GetString("SEIRA_METRISEWN_18_11__28_11", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SEIRA_METRISEWN_18_28__28_18__38_48__48_38() As String
            Get
                Return ResourceManager.GetString("SEIRA_METRISEWN_18_28__28_18__38_48__48_38", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SEIRA_METRISEWN_ARISTERA() As String
            Get
                Return ResourceManager.GetString("SEIRA_METRISEWN_ARISTERA", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SEIRA_METRISEWN_DEKSIA() As String
            Get
                Return ResourceManager.GetString("SEIRA_METRISEWN_DEKSIA", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SELECT_DATABASE() As String
            Get
                Return ResourceManager.GetString("SELECT_DATABASE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SELECT_IMAGE() As String
            Get
                Return ResourceManager.GetString("SELECT_IMAGE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SELECT_PERMANENT_DENTITION() As String
            Get
                Return ResourceManager.GetString("SELECT_PERMANENT_DENTITION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SELECT_PRIMARY_DENTITION() As String
            Get
                Return ResourceManager.GetString("SELECT_PRIMARY_DENTITION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SERIAL_NOT_FOUND() As String
            Get
                Return ResourceManager.GetString("SERIAL_NOT_FOUND", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SERIES_APY() As String
            Get
                Return ResourceManager.GetString("SERIES_APY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SET_CHARGE_TO_ZEO() As String
            Get
                Return ResourceManager.GetString("SET_CHARGE_TO_ZEO", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SHOW_LAST() As String
            Get
                Return ResourceManager.GetString("SHOW_LAST", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SHOW_PARIENT() As String
            Get
                Return ResourceManager.GetString("SHOW_PARIENT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SIZE() As String
            Get
                Return ResourceManager.GetString("SIZE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SQL_QUERY_CONTENTS() As String
            Get
                Return ResourceManager.GetString("SQL_QUERY_CONTENTS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property START_DATE_NOT_VALID() As String
            Get
                Return ResourceManager.GetString("START_DATE_NOT_VALID", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property STATISTICS_NOT_EXIST() As String
            Get
                Return ResourceManager.GetString("STATISTICS_NOT_EXIST", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property STATUS() As String
            Get
                Return ResourceManager.GetString("STATUS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property STUDENT() As String
            Get
                Return ResourceManager.GetString("STUDENT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SUBSCRIPTION_ABOUT_DIALOG() As String
            Get
                Return ResourceManager.GetString("SUBSCRIPTION_ABOUT_DIALOG", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SUBSCRIPTION_ACTIVATED() As String
            Get
                Return ResourceManager.GetString("SUBSCRIPTION_ACTIVATED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SUBSCRIPTION_ALERT_TRIAL() As String
            Get
                Return ResourceManager.GetString("SUBSCRIPTION_ALERT_TRIAL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SUBSCRIPTION_ALERT_TRIAL_HEADER() As String
            Get
                Return ResourceManager.GetString("SUBSCRIPTION_ALERT_TRIAL_HEADER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SUBSCRIPTION_EXPIRED() As String
            Get
                Return ResourceManager.GetString("SUBSCRIPTION_EXPIRED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SUBSCRIPTION_REMINDER_TITLE() As String
            Get
                Return ResourceManager.GetString("SUBSCRIPTION_REMINDER_TITLE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SUBSCRIPTION_WILL_EXPIRE() As String
            Get
                Return ResourceManager.GetString("SUBSCRIPTION_WILL_EXPIRE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SUBSCRIPTION_WILL_EXPIRE_EXTRA_FEATURES() As String
            Get
                Return ResourceManager.GetString("SUBSCRIPTION_WILL_EXPIRE_EXTRA_FEATURES", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SUBSCRIPTION_WILL_EXPIRE_UPDATES() As String
            Get
                Return ResourceManager.GetString("SUBSCRIPTION_WILL_EXPIRE_UPDATES", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SUPPLIER() As String
            Get
                Return ResourceManager.GetString("SUPPLIER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SUPPLIER_EXPENSE() As String
            Get
                Return ResourceManager.GetString("SUPPLIER_EXPENSE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SURE_CANCEL_UPDATE() As String
            Get
                Return ResourceManager.GetString("SURE_CANCEL_UPDATE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SURE_RESET_PROEPILOGES() As String
            Get
                Return ResourceManager.GetString("SURE_RESET_PROEPILOGES", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SWITCH_DOCTOR_TO_OPERATORY_NOT_POSSIBLE() As String
            Get
                Return ResourceManager.GetString("SWITCH_DOCTOR_TO_OPERATORY_NOT_POSSIBLE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SXETIKES_ME_KATIGORIA() As String
            Get
                Return ResourceManager.GetString("SXETIKES_ME_KATIGORIA", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SYNC_PENDING_GOOGLE_CALENDAR() As String
            Get
                Return ResourceManager.GetString("SYNC_PENDING_GOOGLE_CALENDAR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property T11() As String
            Get
                Return ResourceManager.GetString("T11", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property T12() As String
            Get
                Return ResourceManager.GetString("T12", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property T13() As String
            Get
                Return ResourceManager.GetString("T13", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property T14() As String
            Get
                Return ResourceManager.GetString("T14", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property T15() As String
            Get
                Return ResourceManager.GetString("T15", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property T16() As String
            Get
                Return ResourceManager.GetString("T16", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property T17() As String
            Get
                Return ResourceManager.GetString("T17", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property T18() As String
            Get
                Return ResourceManager.GetString("T18", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property T21() As String
            Get
                Return ResourceManager.GetString("T21", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property T22() As String
            Get
                Return ResourceManager.GetString("T22", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property T23() As String
            Get
                Return ResourceManager.GetString("T23", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property T24() As String
            Get
                Return ResourceManager.GetString("T24", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property T25() As String
            Get
                Return ResourceManager.GetString("T25", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property T26() As String
            Get
                Return ResourceManager.GetString("T26", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property T27() As String
            Get
                Return ResourceManager.GetString("T27", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property T28() As String
            Get
                Return ResourceManager.GetString("T28", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property T31() As String
            Get
                Return ResourceManager.GetString("T31", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property T32() As String
            Get
                Return ResourceManager.GetString("T32", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property T33() As String
            Get
                Return ResourceManager.GetString("T33", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property T34() As String
            Get
                Return ResourceManager.GetString("T34", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property T35() As String
            Get
                Return ResourceManager.GetString("T35", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property T36() As String
            Get
                Return ResourceManager.GetString("T36", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property T37() As String
            Get
                Return ResourceManager.GetString("T37", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property T38() As String
            Get
                Return ResourceManager.GetString("T38", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property T41() As String
            Get
                Return ResourceManager.GetString("T41", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property T42() As String
            Get
                Return ResourceManager.GetString("T42", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property T43() As String
            Get
                Return ResourceManager.GetString("T43", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property T44() As String
            Get
                Return ResourceManager.GetString("T44", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property T45() As String
            Get
                Return ResourceManager.GetString("T45", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property T46() As String
            Get
                Return ResourceManager.GetString("T46", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property T47() As String
            Get
                Return ResourceManager.GetString("T47", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property T48() As String
            Get
                Return ResourceManager.GetString("T48", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TECHNICIAN_EXPENSE() As String
            Get
                Return ResourceManager.GetString("TECHNICIAN_EXPENSE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIMI_MONADAS() As String
            Get
                Return ResourceManager.GetString("TIMI_MONADAS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TODAY() As String
            Get
                Return ResourceManager.GetString("TODAY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TOTAL() As String
            Get
                Return ResourceManager.GetString("TOTAL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TRANSMITTED() As String
            Get
                Return ResourceManager.GetString("TRANSMITTED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TREATMENT_DELETED_BUT() As String
            Get
                Return ResourceManager.GetString("TREATMENT_DELETED_BUT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TREATMENT_PLAN() As String
            Get
                Return ResourceManager.GetString("TREATMENT_PLAN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TREATMENT_RELATED_INVOICE_LINE() As String
            Get
                Return ResourceManager.GetString("TREATMENT_RELATED_INVOICE_LINE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TREATMENT_RELATED_PATIENT() As String
            Get
                Return ResourceManager.GetString("TREATMENT_RELATED_PATIENT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TREATMENT_RELATED_PATIENTS() As String
            Get
                Return ResourceManager.GetString("TREATMENT_RELATED_PATIENTS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TREATMENT_SELECT_OTHER_CATEGORY() As String
            Get
                Return ResourceManager.GetString("TREATMENT_SELECT_OTHER_CATEGORY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TRIAL_CANNOT_ACTIVATED() As String
            Get
                Return ResourceManager.GetString("TRIAL_CANNOT_ACTIVATED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TRIAL_DOWNLOAD_RECENT_VERSION() As String
            Get
                Return ResourceManager.GetString("TRIAL_DOWNLOAD_RECENT_VERSION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TRIAL_PERIOD_HAS_EXPIRED() As String
            Get
                Return ResourceManager.GetString("TRIAL_PERIOD_HAS_EXPIRED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TRIAL_VERSION() As String
            Get
                Return ResourceManager.GetString("TRIAL_VERSION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TRIAL_VERSION_ACTIVATED() As String
            Get
                Return ResourceManager.GetString("TRIAL_VERSION_ACTIVATED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TRIAL_VERSION_COULD_NOT_BE_ACTIVATED() As String
            Get
                Return ResourceManager.GetString("TRIAL_VERSION_COULD_NOT_BE_ACTIVATED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TRIAL_VERSION_EXPIRED_CAPTION() As String
            Get
                Return ResourceManager.GetString("TRIAL_VERSION_EXPIRED_CAPTION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TYPE() As String
            Get
                Return ResourceManager.GetString("TYPE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UNABLE_TO_CREATE_ID() As String
            Get
                Return ResourceManager.GetString("UNABLE_TO_CREATE_ID", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UNAVAIL() As String
            Get
                Return ResourceManager.GetString("UNAVAIL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UPDATE_CONTACT_VALIDATION_ERROR() As String
            Get
                Return ResourceManager.GetString("UPDATE_CONTACT_VALIDATION_ERROR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UPDATE_DATABASE_NOT_POSSIBLE_CONNECTED_USERS() As String
            Get
                Return ResourceManager.GetString("UPDATE_DATABASE_NOT_POSSIBLE_CONNECTED_USERS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UPDATE_ERROR() As String
            Get
                Return ResourceManager.GetString("UPDATE_ERROR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UPDATE_ESODO_EKSODO_CATEGORY_TYPE_VALIDATION_ERROR() As String
            Get
                Return ResourceManager.GetString("UPDATE_ESODO_EKSODO_CATEGORY_TYPE_VALIDATION_ERROR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UPDATE_ESODO_EKSODO_NO_CATEGORY_VALIDATION_ERROR() As String
            Get
                Return ResourceManager.GetString("UPDATE_ESODO_EKSODO_NO_CATEGORY_VALIDATION_ERROR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UPDATE_ESODO_EKSODO_NO_COST_VALIDATION_ERROR() As String
            Get
                Return ResourceManager.GetString("UPDATE_ESODO_EKSODO_NO_COST_VALIDATION_ERROR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UPDATE_ESODO_EKSODO_NO_DATE_VALIDATION_ERROR() As String
            Get
                Return ResourceManager.GetString("UPDATE_ESODO_EKSODO_NO_DATE_VALIDATION_ERROR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UPDATE_ESODO_EKSODO_VALIDATION_ERROR() As String
            Get
                Return ResourceManager.GetString("UPDATE_ESODO_EKSODO_VALIDATION_ERROR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UPDATE_NOT_IN_TRIAL() As String
            Get
                Return ResourceManager.GetString("UPDATE_NOT_IN_TRIAL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UPDATE_RECIEVED() As String
            Get
                Return ResourceManager.GetString("UPDATE_RECIEVED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UPDATE_SUCCESSFUL() As String
            Get
                Return ResourceManager.GetString("UPDATE_SUCCESSFUL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UPDATE_WILL_COMPLETE_NEXT_START() As String
            Get
                Return ResourceManager.GetString("UPDATE_WILL_COMPLETE_NEXT_START", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property USE_APPLICATION() As String
            Get
                Return ResourceManager.GetString("USE_APPLICATION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property USERS_AND_PERMISSIONS() As String
            Get
                Return ResourceManager.GetString("USERS_AND_PERMISSIONS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property VALIDATION_TRANSPARENCY_BETWEEN_0_255() As String
            Get
                Return ResourceManager.GetString("VALIDATION_TRANSPARENCY_BETWEEN_0_255", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property VERSION() As String
            Get
                Return ResourceManager.GetString("VERSION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property VERSION_1_PARAM() As String
            Get
                Return ResourceManager.GetString("VERSION_1_PARAM", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property VOIDED() As String
            Get
                Return ResourceManager.GetString("VOIDED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WAITING_FOR() As String
            Get
                Return ResourceManager.GetString("WAITING_FOR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WEBPAGE() As String
            Get
                Return ResourceManager.GetString("WEBPAGE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WITH_SCROLLBARS() As String
            Get
                Return ResourceManager.GetString("WITH_SCROLLBARS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WITHOUT_SCROLLBARS() As String
            Get
                Return ResourceManager.GetString("WITHOUT_SCROLLBARS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WITHOUT_SCROLLBARS_AND_PROPORTIONS() As String
            Get
                Return ResourceManager.GetString("WITHOUT_SCROLLBARS_AND_PROPORTIONS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WITHOUT_SELECTION() As String
            Get
                Return ResourceManager.GetString("WITHOUT_SELECTION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORLD_DAY() As String
            Get
                Return ResourceManager.GetString("WORLD_DAY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WRONG_USER_OR_PASSWORD() As String
            Get
                Return ResourceManager.GetString("WRONG_USER_OR_PASSWORD", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property XRAY() As String
            Get
                Return ResourceManager.GetString("XRAY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property XWRIS_APEIKONISI() As String
            Get
                Return ResourceManager.GetString("XWRIS_APEIKONISI", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property YEAR_OLD_1() As String
            Get
                Return ResourceManager.GetString("YEAR_OLD_1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property YEAR_OLD_MORE() As String
            Get
                Return ResourceManager.GetString("YEAR_OLD_MORE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property YEARLY() As String
            Get
                Return ResourceManager.GetString("YEARLY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property YES() As String
            Get
                Return ResourceManager.GetString("YES", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property YESTERDAY() As String
            Get
                Return ResourceManager.GetString("YESTERDAY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property YPARXOUSA_KAI_SXEDIO() As String
            Get
                Return ResourceManager.GetString("YPARXOUSA_KAI_SXEDIO", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property YPEROIA() As String
            Get
                Return ResourceManager.GetString("YPEROIA", resourceCulture)
            End Get
        End Property
    End Module
End Namespace

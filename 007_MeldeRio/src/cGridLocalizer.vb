' Supplies Greek captions for the DevExpress grid's built-in texts by overriding the resource
' localizer's string lookup. Each lookup first checks the current thread's UI culture. Under Greek
' it maps a fixed set of numeric string ids to Greek text and passes every other id to the base
' localizer. Under any other culture every id goes straight to the base. Nothing is cached, so
' each call repeats the culture check.
Imports DevExpress.XtraGrid.Localization


Public Class cGridLocalizer
    Inherits GridResLocalizer

    Public Sub New()
        ' Only the base constructor runs; the class keeps no state of its own.
        MyBase.New()
    End Sub
    ''' <summary>
    ''' The result depends on the calling thread's culture at the moment of the call, so switching
    ''' that culture at runtime changes later captions without a new instance.
    ''' </summary>
    Public Overrides Function GetLocalizedString(ByVal id As GridStringId) As String
        ' The comparison is an exact match on the culture name, so a neutral "el" culture or any
        ' other region falls through to the base texts.
        If System.Threading.Thread.CurrentThread.CurrentUICulture.Name = "el-GR" Then
            Select Case id

                ' Ids are matched by numeric enum value, so each case depends on how the
                ' referenced grid library numbers GridStringId.
                Case CType(92, GridStringId)
                    Return "Κάντε κλικ εδώ για να προσθέσετε μία νέα εγγραφή"

                Case CType(79, GridStringId)
                    Return "Απόκρυψη περιοχής ομαδοποίησης"

                Case CType(78, GridStringId)
                    Return "Εμφάνιση περιοχής ομαδοποίησης"

                Case CType(51, GridStringId)
                    Return "Καλύτερο ταίριασμα πλάτους στήλης"

                Case CType(54, GridStringId)
                    Return "Καλύτερο ταίριασμα πλάτους όλων των στηλών"

                Case CType(46, GridStringId)
                    Return "Αφαίρεση αυτής της στήλης"

                Case CType(98, GridStringId)
                    Return "Επεξεργασία φίλτρου..."

                Case CType(60, GridStringId)
                    Return "Καταμέτρηση"

                Case CType(56, GridStringId)
                    ' Keep all three numbered placeholders when editing this text, since the grid
                    ' supplies the values by index; only the words around them may move.
                    Return "{1} ανά '{0}' - {2}"

                Case CType(63, GridStringId)
                    Return "Ταξιμόμηση ανά Άθροισμα"

                Case CType(64, GridStringId)
                    Return "Διάστημα Ομαδοποίησης"

                Case CType(65, GridStringId)
                    Return "Κανένα"

                Case CType(66, GridStringId)
                    Return "Ημέρα"

                Case CType(67, GridStringId)
                    Return "Μήνας"

                Case CType(68, GridStringId)
                    Return "Έτος"

                Case CType(69, GridStringId)
                    Return "Έξυπνο"

                Case CType(48, GridStringId)
                    Return "Κατάργηση Ομαδοποίησης"

                Case CType(99, GridStringId)
                    Return "Απόκρυψη Γραμμής Φίλτρου Εγγραφών"

                Case CType(101, GridStringId)
                    Return "Απόκρυψη Περιοχής Αναζήτησης"

                Case CType(178, GridStringId)
                    Return "Εύρεση"

                Case CType(179, GridStringId)
                    Return "Καθαρ."

                Case CType(102, GridStringId)
                    Return "Εμφάνιση Περιοχής Αναζήτησης"

                Case CType(100, GridStringId)
                    Return "Εμφάνιση Γραμμής Φίλτρου Εγγραφών"

                Case CType(74, GridStringId)
                    Return "Εμφανιζόμενο Κείμενο"

                Case CType(73, GridStringId)
                    Return "Τιμή"

                Case CType(72, GridStringId)
                    Return "Λειτουργία Φίλτρου"

                Case CType(57, GridStringId)
                    Return "Άθροισμα"

                Case CType(55, GridStringId)
                    Return "Καθαρισμός Αθροιστικής Ταξινόμισης"

                Case CType(45, GridStringId)
                    Return "Εμφάνιση αυτής της στήλης"

                ' This id and the next one deliberately return identical text.
                Case CType(107, GridStringId)
                    Return "Σύρετε εδώ στήλες για να προσαρμόσετε τη διάταξη"


                Case CType(91, GridStringId)
                    Return "Σύρετε εδώ στήλες για να προσαρμόσετε τη διάταξη"

                Case Else
                    ' Any id without a Greek entry keeps the library's default wording.
                    Return MyBase.GetLocalizedString(id)

            End Select
        Else : Return MyBase.GetLocalizedString(id)
        End If
    End Function

End Class

' Supplies Greek text for the DevExpress print preview interface whenever the current thread's UI
' culture is anything other than en-US. The class overrides one lookup method of the library's
' preview resource localizer. The preview asks for a string by PreviewStringId, and the method
' checks the culture. For a non-English culture it returns a fixed Greek literal from one large
' Select Case keyed by the enum's numeric value. Any id without a Greek entry, and every id under
' en-US, goes to the base class, so the library's built-in text fills all gaps. No state is kept
' between calls, and the culture is read again on each lookup.
Imports DevExpress.XtraPrinting.Localization

''' <summary>
''' Inheriting PreviewResLocalizer means only GetLocalizedString needs overriding; all other
''' localizer behaviour, including the default strings returned at the end of that method, comes
''' from the base class unchanged.
''' </summary>
Public Class cPrintPreviewLocalizer : Inherits DevExpress.XtraPrinting.Localization.PreviewResLocalizer

    ''' <summary>
    ''' Adds nothing to the base construction, so an instance behaves exactly like the library's
    ''' localizer until GetLocalizedString is called.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' Resolves one interface string per call. A Return inside the inner Select ends the function
    ''' at once with the Greek literal. Every other path falls out of both Select blocks and reaches
    ''' the base call at the bottom. For example, under culture el-GR an id matched below returns
    ''' its literal, while an id with no Case returns whatever the base localizer gives.
    ''' </summary>
    Public Overrides Function GetLocalizedString(ByVal Id As PreviewStringId) As String
        ' The culture is read from the calling thread each time, not cached. Changing
        ' CurrentUICulture on a thread therefore changes the language of the next string requested
        ' on that thread, and threads with different cultures get different text from the same
        ' instance.
        Select Case System.Threading.Thread.CurrentThread.CurrentUICulture.Name
            ' This branch is deliberately empty. VB's Select Case does not fall through, so under
            ' en-US control skips the Greek table entirely and reaches the base call, which yields
            ' the library's own English text.
            Case "en-US"

            ' Every culture name except the exact string en-US lands here. That includes el-GR,
            ' any other language such as de-DE, and the invariant culture, so all of them see
            ' Greek where an entry exists. Supporting another language would need its own Case
            ' placed before this one.
            Case Else
                ' The ids are matched by converting integer literals with CType rather than by
                ' enum member names. A match therefore depends only on the numeric value, and if
                ' the library ever assigned a different number to a string, the Greek text here
                ' would appear against that other string.
                Select Case Id
                    ' The first block covers toolbar-style captions: printing, page navigation,
                    ' zoom, search, background colour and watermark. Each Case returns a constant,
                    ' so adding an entry is just one more Case line with an unused numeric value.
                    Case CType(12, PreviewStringId) : Return "Άμεση Εκτύπωση"
                    Case CType(36, PreviewStringId) : Return "Χρώμα φόντου"
                    Case CType(38, PreviewStringId) : Return "Κείσιμο"
                    Case CType(44, PreviewStringId) : Return "Εξαγωγή εγγράφου"
                    Case CType(26, PreviewStringId) : Return "Πρώτη σελίδα"
                    Case CType(42, PreviewStringId) : Return "Κύλιση με κράτημα"
                    Case CType(32, PreviewStringId) : Return "Τελευταία σελίδα"
                    Case CType(16, PreviewStringId) : Return "Μεγενθυτής"
                    Case CType(34, PreviewStringId) : Return "Πολλαπλές σελίδες"
                    Case CType(30, PreviewStringId) : Return "Επόμενη σελίδα"
                    Case CType(28, PreviewStringId) : Return "Προηγούμενη σελίδα"
                    Case CType(10, PreviewStringId) : Return "Εκτύπωση..."
                    Case CType(18, PreviewStringId) : Return "Μεγέθυνση"
                    Case CType(20, PreviewStringId) : Return "Σμίκρυνση"
                    Case CType(22, PreviewStringId) : Return "Εστίαση"
                    Case CType(51, PreviewStringId) : Return "Υδατόσημο"
                    Case CType(24, PreviewStringId) : Return "Αναζήτηση"
                    ' This caption keeps a trailing space after the colon, and the returned text
                    ' is used exactly as written. Trimming it would change the spacing of whatever
                    ' the preview places after it.
                    Case CType(89, PreviewStringId) : Return "Μεγέθυνση: "

                    ' These captions name the export document formats by their file extensions.
                    ' The extensions stay in Latin letters inside the Greek text, so the format
                    ' names remain recognisable.
                    Case CType(66, PreviewStringId) : Return "Έγγραφο XLS"
                    Case CType(59, PreviewStringId) : Return "Έγγραφο TXT"
                    Case CType(69, PreviewStringId) : Return "Έγγραφο RTF"
                    Case CType(56, PreviewStringId) : Return "Έγγραφο PDF"
                    Case CType(64, PreviewStringId) : Return "Έγγραφο MHT"
                    Case CType(71, PreviewStringId) : Return "Έγγραφο HTM"
                    Case CType(60, PreviewStringId) : Return "Αρχείο Εικόνας"
                    Case CType(62, PreviewStringId) : Return "Έγγραφο CVS"

                    ' Zoom-mode captions and the page-direction, alignment and size-mode words
                    ' used by the watermark and page settings follow. Each is a short single word
                    ' or phrase with no placeholders.
                    Case CType(240, PreviewStringId) : Return "Πλάτος σελίδας"
                    Case CType(241, PreviewStringId) : Return "Πλάτος κειμένου"
                    Case CType(243, PreviewStringId) : Return "Δύο σελίδες"
                    Case CType(242, PreviewStringId) : Return "Πλήρη σελίδα"
                    Case CType(108, PreviewStringId) : Return "σελίδες"
                    Case CType(40, PreviewStringId) : Return "2"
                    Case CType(14, PreviewStringId) : Return "Διαμόρφωση σελίδας"
                    Case CType(201, PreviewStringId) : Return "Πίσω διαγώνια"
                    Case CType(202, PreviewStringId) : Return "Μπροστά διαγώνια"
                    Case CType(199, PreviewStringId) : Return "Οριζόντια"
                    Case CType(200, PreviewStringId) : Return "Κάθετα"
                    Case CType(207, PreviewStringId) : Return "Κέντρο"
                    Case CType(206, PreviewStringId) : Return "Αριστερά"
                    Case CType(208, PreviewStringId) : Return "Δεξιά"
                    Case CType(186, PreviewStringId) : Return "Αποκοπή"
                    Case CType(185, PreviewStringId) : Return "Επέκταση"
                    Case CType(187, PreviewStringId) : Return "Μεγέθυνση"
                    Case CType(203, PreviewStringId) : Return "Κάτω"
                    Case CType(204, PreviewStringId) : Return "Μέση"
                    Case CType(205, PreviewStringId) : Return "Πάνω"
                    ' The predefined watermark texts are returned in capitals. This mirrors how
                    ' watermark captions are typically shown, and a change of case here shows
                    ' directly in the watermark drawn on pages.
                    Case CType(188, PreviewStringId) : Return "ΤΟ ΣΥΝΤΟΜΟΤΕΡΟ ΔΥΝΑΤΟ"
                    Case CType(189, PreviewStringId) : Return "ΕΜΠΙΣΤΕΥΤΙΚΟ"
                    Case CType(190, PreviewStringId) : Return "ΑΝΤΙΓΡΑΦΟ"
                    Case CType(191, PreviewStringId) : Return "ΝΑ ΜΗΝ ΑΝΤΙΓΡΑΦΕΙ"
                    Case CType(192, PreviewStringId) : Return "ΑΠΕΙΚΟΝΙΣΗ"
                    Case CType(193, PreviewStringId) : Return "ΑΠΟΤΙΜΗΣΗ"
                    Case CType(194, PreviewStringId) : Return "ΠΡΩΤΟΤΥΠΟ"
                    Case CType(195, PreviewStringId) : Return "ΠΡΟΣΩΠΙΚΟ"
                    Case CType(196, PreviewStringId) : Return "ΔΕΙΓΜΑ"
                    Case CType(197, PreviewStringId) : Return "ΑΚΡΩΣ ΑΠΟΡΡΗΤΟ"
                    Case CType(198, PreviewStringId) : Return "ΕΠΕΙΓΟΝ"


                    ' These are general dialog and status strings: save, cancel, help, confirm,
                    ' the page word, the report-creation progress text and the empty-document
                    ' message.
                    Case CType(4, PreviewStringId) : Return "Αποθήκευση"
                    Case CType(1, PreviewStringId) : Return "Ακύρωση"
                    Case CType(3, PreviewStringId) : Return "Βοήθεια"
                    Case CType(2, PreviewStringId) : Return "Επικύρωση"
                    Case CType(183, PreviewStringId) : Return "Σελίδα"
                    Case CType(110, PreviewStringId) : Return "Δημιουργία αναφοράς..."
                    Case CType(109, PreviewStringId) : Return "Δεν υπάρχουν δεδομένα για προβολή."
                    ' The two placeholders must stay in this order. The library fills {0} and {1}
                    ' by composite formatting, so with values 3 and 10 the preview shows Σελίδα 3
                    ' από 10. Dropping a placeholder would lose that value, and an unmatched brace
                    ' would make formatting fail.
                    Case CType(88, PreviewStringId) : Return ("Σελίδα {0} από {1}")
                    Case CType(48, PreviewStringId) : Return "Χάρτης Εγγράφου"
                    Case CType(49, PreviewStringId) : Return "Παράμετροι"
                    Case CType(6, PreviewStringId) : Return "Προεπισκόπηση"
                    Case CType(93, PreviewStringId) : Return "Διακοπή"

                    ' File-type captions come in several numbered ranges that repeat the same
                    ' Greek words. Each id is still a separate Case, so editing the text for one
                    ' id leaves its twin in another range unchanged.
                    Case CType(474, PreviewStringId) : Return "Αρχείο PDF"
                    Case CType(475, PreviewStringId) : Return "Αρχείο MHT"
                    Case CType(496, PreviewStringId) : Return "Ιστοσελίδα ενός αρχείου"
                    Case CType(476, PreviewStringId) : Return "Αρχείο RTF"
                    Case CType(477, PreviewStringId) : Return "Αρχείο XLS"
                    Case CType(478, PreviewStringId) : Return "Αρχείο XLSX"
                    Case CType(479, PreviewStringId) : Return "Αρχείο CSV"
                    Case CType(495, PreviewStringId) : Return "Αρχείο τιμών κειμένου διαχωρισμένων με κόμμα"
                    Case CType(480, PreviewStringId) : Return "Αρχείο Κειμένου"
                    Case CType(494, PreviewStringId) : Return "Απλό κείμενο"
                    Case CType(481, PreviewStringId) : Return "Αρχείο Εικόνας"
                    Case CType(482, PreviewStringId) : Return "Αρχείο XPS"

                    ' This second file-type range parallels the one above, with separate ids for
                    ' the longer descriptive names of HTML, RTF, CSV and plain text. Keep both
                    ' ranges in step when a format's wording changes.
                    Case CType(464, PreviewStringId) : Return "Αρχείο PDF"
                    Case CType(465, PreviewStringId) : Return "Αρχείο HTML"
                    Case CType(484, PreviewStringId) : Return "Ιστοσελίδα"
                    Case CType(466, PreviewStringId) : Return "Αρχείο ΜΗΤ"
                    Case CType(487, PreviewStringId) : Return "Ιστοσελίδα ενός αρχείου"
                    Case CType(467, PreviewStringId) : Return "Αρχείο RTF"
                    Case CType(490, PreviewStringId) : Return "Μορφοποίηση Rich Text"
                    Case CType(468, PreviewStringId) : Return "Αρχείο XLS"
                    Case CType(469, PreviewStringId) : Return "Αρχείο XLSX"
                    Case CType(470, PreviewStringId) : Return "Αρχείο CSV"
                    Case CType(486, PreviewStringId) : Return "Αρχείο τιμών κειμένου διαχωρισμένων με κόμμα"
                    Case CType(471, PreviewStringId) : Return "Αρχείο Κειμένου"
                    Case CType(485, PreviewStringId) : Return "Απλό κείμενο"
                    Case CType(472, PreviewStringId) : Return "Αρχείο Εικόνας"
                    Case CType(473, PreviewStringId) : Return "Αρχείο XPS"


                    ' Scaling-dialog labels come next. Some end with a colon, and one begins with
                    ' a percent sign because the dialog places a number just before it. For
                    ' example, 80 followed by this text reads as 80% of normal size.
                    Case CType(254, PreviewStringId) : Return "Κλιμάκωση"
                    Case CType(255, PreviewStringId) : Return "Προσαρμογή προς:"
                    Case CType(256, PreviewStringId) : Return "% κανονικού μεγέθους"
                    Case CType(257, PreviewStringId) : Return "Ταίριασμα σε"
                    Case CType(258, PreviewStringId) : Return "πλάτος σελίδων"
                    Case CType(383, PreviewStringId) : Return "Ακριβές:"


                    ' Ribbon page and group captions follow. Later ids in this function mostly
                    ' come in threes, with a short caption, a longer caption and a descriptive
                    ' sentence for the same command kept next to each other.
                    Case CType(363, PreviewStringId) : Return "Προεπισκόπηση"
                    Case CType(370, PreviewStringId) : Return "Έγγραφο"
                    Case CType(364, PreviewStringId) : Return "Εκτύπωση"
                    Case CType(365, PreviewStringId) : Return "Διαμόρφωση Σελίδας"

                    ' This command triple shows the pattern. One id returns the caption and a
                    ' nearby id returns the explanatory sentence, so each part can be translated
                    ' on its own without touching the others.
                    Case CType(430, PreviewStringId) : Return "Διαμόρφωση Σελίδας"
                    Case CType(461, PreviewStringId) : Return "Εμφανίζει το διάλογο Διαμόρφωσης Σελίδας"
                    Case CType(366, PreviewStringId) : Return "Πλοήγηση"
                    Case CType(367, PreviewStringId) : Return "Μεγένθυνση"
                    Case CType(368, PreviewStringId) : Return "Φόντο Σελίδας"
                    Case CType(369, PreviewStringId) : Return "Εξαγωγή"
                    Case CType(371, PreviewStringId) : Return "Σελιδοδείκτες"

                    Case CType(402, PreviewStringId) : Return "Χάρτης εγγράφου"
                    ' Descriptive sentences like this one can be long because they serve as
                    ' explanation text rather than button labels. Because nothing here shortens
                    ' them, their full length appears wherever the library shows them.
                    Case CType(433, PreviewStringId) : Return "Ανοίγει το Χάρτη Εγγράφου, που σας επιτρέπει να πλοηγηθείτε μέσα στη διαρθρωτική εμφάνιση του εγγράφου."
                    Case CType(372, PreviewStringId) : Return "Παράμετροι"
                    Case CType(403, PreviewStringId) : Return "Παράμετροι"
                    Case CType(434, PreviewStringId) : Return "Ανοίγει την πλευρά των παραμέτρων, που σας επιτρέπει να καταχωρίσετε τιμές για τις παραμέτρους των αναφορών"
                    Case CType(373, PreviewStringId) : Return "Εύρεση"
                    Case CType(404, PreviewStringId) : Return "Εύρεση"
                    Case CType(435, PreviewStringId) : Return "Εμφανίζει το διάλογο Εύρεσης για να αναζητήσετε κάποιο κείμενο μέσα στο έγγραφο."
                    Case CType(376, PreviewStringId) : Return "Επιλογές"
                    Case CType(407, PreviewStringId) : Return "Επιλογές"
                    Case CType(438, PreviewStringId) : Return "Ανοίγει το διάλογο Επιλογών Εκτύπωσης, στον οποίο μπορείτε να αλλάξετε τις προτιμήσεις εκτύπωσης."
                    Case CType(377, PreviewStringId) : Return "Εκτύπωση"
                    ' Captions that name a keyboard shortcut keep the key name in Latin letters
                    ' inside parentheses. Only the text changes here; the shortcut binding itself
                    ' lives elsewhere, and editing the label does not rebind the key.
                    Case CType(408, PreviewStringId) : Return "Εκτύπωση (Ctrl+P)"
                    Case CType(439, PreviewStringId) : Return "Επιλέξτε έναν εκτυπωτή, τον αριθμό των αντιγράφων και άλλες επιλογές εκτύπωσης πρίν να εκτυπώσετε"
                    Case CType(378, PreviewStringId) : Return "Γρήγορη Εκτύπωση"
                    Case CType(409, PreviewStringId) : Return "Γρήγορη Εκτύπωση"
                    ' Returning here, even with no text, ends the lookup. The base localizer's
                    ' text for this id is therefore never used, unlike ids that have no Case at
                    ' all.
                    Case CType(440, PreviewStringId) : Return ""
                    Case CType(379, PreviewStringId) : Return "Προσαρμοσμένα Περιθώρια..."
                    Case CType(410, PreviewStringId) : Return "Διαμόρφωση Σελίδας"
                    Case CType(441, PreviewStringId) : Return "Εμφανίζει το διάλογο Διαμόρφωσης Σελίδας."
                    Case CType(380, PreviewStringId) : Return "Κεφαλίδα/Υποσέλιδο"
                    Case CType(411, PreviewStringId) : Return "Κεφαλίδα και Υποσέλιδο"
                    Case CType(442, PreviewStringId) : Return "Τροποποιήστε την κεφαλίδα και το υποσέλιδο του εγγράφου"
                    Case CType(395, PreviewStringId) : Return "Κλιμάκωση"
                    Case CType(425, PreviewStringId) : Return "Κλιμάκωση"
                    Case CType(456, PreviewStringId) : Return "Επέκταση ή συρρίκνωση της εκτύπωσης σε ένα ποσοστό του πραγματικού μεγέθους της."
                    Case CType(374, PreviewStringId) : Return "Δείκτης"
                    Case CType(405, PreviewStringId) : Return "Δείκτης του ποντικιού"
                    Case CType(436, PreviewStringId) : Return "Εμφάνιση του δείκτη του ποντικιού"
                    Case CType(375, PreviewStringId) : Return "Χέρι"
                    Case CType(406, PreviewStringId) : Return "Χέρι"
                    Case CType(437, PreviewStringId) : Return "Ενεργοποιήστε το Χέρι για να κινηθείτε μέσα στις σελίδες."
                    Case CType(381, PreviewStringId) : Return "Μεγεθυντής"
                    Case CType(412, PreviewStringId) : Return "Μεγεθυντής"
                    ' The two vbCrLf constants put a blank line between the short first sentence
                    ' and the longer explanation. Any literal needing line breaks must build them
                    ' this way, because a VB string literal cannot span lines.
                    Case CType(443, PreviewStringId) : Return "Ενεργοποίηση του Μεγεθυντή" & vbCrLf & vbCrLf & "Κάνοντας κλικ μία φορά σε ένα έγγραφο το μεγεθύνει ώστε μία σελίδα γίνεται εξ' ολοκλήρου ορατή, ενώ κάνοντας κλικ άλλη μία φορά το μεγεθύνει κατα 100% από το κανονικό μέγεθος."
                    Case CType(382, PreviewStringId) : Return "Σμίκρυνση"
                    Case CType(413, PreviewStringId) : Return "Σμίκρυνση"
                    Case CType(444, PreviewStringId) : Return "Σμίκρυνετε για να δείτε μεγαλύτερο μέρος της σελίδας, σε μειωμένο μέγεθος."
                    Case CType(384, PreviewStringId) : Return "Μεγέθυνση"
                    Case CType(414, PreviewStringId) : Return "Μεγέθυνση"
                    Case CType(445, PreviewStringId) : Return "Μεγεθύνετε για να έχετε μία κοντινότερη οπτική του εγγράφου"
                    Case CType(399, PreviewStringId) : Return "Μεγέθυνση"
                    Case CType(429, PreviewStringId) : Return "Μεγέθυνση"
                    Case CType(460, PreviewStringId) : Return "Αλλάζει τη τιμή της μεγέθυνσης της προεπισκόπησης του εγγράφου."
                    Case CType(385, PreviewStringId) : Return "Πρώτη Σελίδα"
                    Case CType(415, PreviewStringId) : Return "Πρώτη Σελίδα (Ctrl+Home)"
                    Case CType(446, PreviewStringId) : Return "Πλοηγεί στην πρώτη σελίδα του εγγράφου"
                    Case CType(386, PreviewStringId) : Return "Προηγούμενη Σελίδα"
                    Case CType(416, PreviewStringId) : Return "Προηγούμενη Σελίδα (PageUp)"
                    Case CType(447, PreviewStringId) : Return "Πλοηγεί στην προηγούμενη σελίδα του εγγράφου"
                    Case CType(387, PreviewStringId) : Return "Επόμενη Σελίδα"
                    Case CType(417, PreviewStringId) : Return "Επόμενη Σελίδα (PageDown)"
                    Case CType(448, PreviewStringId) : Return "Πλοηγεί στην επόμενη σελίδα του εγγράφου"
                    Case CType(388, PreviewStringId) : Return "Τελευταία Σελίδα"
                    Case CType(418, PreviewStringId) : Return "Τελευταία Σελίδα (Ctrl+End)"
                    Case CType(449, PreviewStringId) : Return "Πλοηγεί στη τελευταία σελίδα του εγγράφου"
                    Case CType(389, PreviewStringId) : Return "Πολλές Σελίδες"
                    Case CType(419, PreviewStringId) : Return "Εμφάνιση Πολλών Σελίδων"
                    Case CType(450, PreviewStringId) : Return "Επιλέγει τη διάταξη σελίδας για να τακτοποιήσει τις σελίδες του εγγράφου σε προεπισκόπηση."
                    Case CType(390, PreviewStringId) : Return "Χρώμα Σελίδας"
                    Case CType(420, PreviewStringId) : Return "Χρώμα Φόντου"
                    Case CType(451, PreviewStringId) : Return "Επιλέξτε ένα χρώμα για το φόντο των σελίδων του εγγράφου."
                    Case CType(391, PreviewStringId) : Return "Υδατόγραμμα"
                    Case CType(421, PreviewStringId) : Return "Υδατόγραμμα"
                    ' This also joins two sentences with a double line break, as with the
                    ' magnifier description, so both entries keep the same layout when displayed.
                    Case CType(452, PreviewStringId) : Return "Εισάγετε σκιασμένο κείμενο ή εικόνα πίσω από το περιεχόμενο της σελίδας." & vbCrLf & vbCrLf & "Αυτό συχνά χρησιμοποιείται για να υποδηλώσει οτι το έγγραφο πρόκειται να μετραχειριστεί ιδιαίτερα."
                    Case CType(392, PreviewStringId) : Return "Εξαγωγή Σε"
                    Case CType(422, PreviewStringId) : Return "Εξαγωγή Σε..."
                    Case CType(453, PreviewStringId) : Return "Εξάγει το τρέχον έγγραφο σε μία από τις διαθέσιμες μορφοποιήσεις και το αποθηκεύει σε ένα αρχείο στο δίσκο."
                    ' The e-mail command captions keep the Latin word E-Mail, combined with the
                    ' Greek for "as". The captions with three dots come from a separate id from
                    ' the plain caption.
                    Case CType(393, PreviewStringId) : Return "E-Mail ως"
                    Case CType(423, PreviewStringId) : Return "E-Mail ως..."
                    Case CType(454, PreviewStringId) : Return "Εξάγει το τρέχον έγγραφο σε μία από τις διαθέσιμες μορφοποιήσεις και το επισυνάπτει στο e-mail."
                    ' Closing the preview uses the same Greek phrase for both caption ids, plus a
                    ' slightly longer sentence for the description id. All three must be edited
                    ' together to keep the wording consistent.
                    Case CType(394, PreviewStringId) : Return "Κλείσιμο της Προεπισκόπισης Εκτύπωσης"
                    Case CType(424, PreviewStringId) : Return "Κλείσιμο της Προεπισκόπισης Εκτύπωσης"
                    Case CType(455, PreviewStringId) : Return "Κλείσιμο της Προεπισκόπισης Εκτύπωσης του εγγράφου."
                    Case CType(396, PreviewStringId) : Return "Προσανατολισμός"
                    Case CType(426, PreviewStringId) : Return "Προσανατολισμός Σελίδας"
                    Case CType(457, PreviewStringId) : Return "Εναλλαγή των σελίδων μεταξύ κατακόρυφης και οριζόντιας διάταξης."
                    Case CType(397, PreviewStringId) : Return "Μέγεθος"
                    Case CType(427, PreviewStringId) : Return "Μέγεθος Σελίδας"
                    Case CType(458, PreviewStringId) : Return "Επιλέξτε το μέγεθος σελίδας του εγγράφου."
                    Case CType(398, PreviewStringId) : Return "Περιθώρια"
                    Case CType(428, PreviewStringId) : Return "Περιθώρια Σελίδας"
                    ' This is the third literal with an embedded blank line. The second sentence
                    ' refers to the custom-margins command caption returned earlier, so changing
                    ' that caption's wording should be matched here.
                    Case CType(459, PreviewStringId) : Return "Επιλογή μεγέθους περιθωρίων για ολόκληρο το έγγραφο." & vbCrLf & vbCrLf & "Για να εφαρμόσετε συγκεκριμένα μεγέθη περιθωρίων στο έγγραφο, κάντε κλικ στα Προσαρμοσμένα Περιθώρια."
                    ' Each per-format e-mail caption is paired with a description id that sits 17
                    ' higher. For example, 511 pairs with 528 for PDF and 518 pairs with 535 for
                    ' images. New pairs should keep that spacing to stay beside their partners.
                    Case CType(511, PreviewStringId) : Return "E-Mail ως PDF"
                    Case CType(528, PreviewStringId) : Return "Εξαγωγή του εγγράφου ως PDF και επισύναψη στο e-mail"
                    Case CType(512, PreviewStringId) : Return "E-Mail ώς Κείμενο"
                    Case CType(529, PreviewStringId) : Return "Εξαγωγή του εγγράφου σε Κείμενο και επισύναψη σε e-mail."
                    Case CType(513, PreviewStringId) : Return "E-Mail ώς CSV"
                    Case CType(530, PreviewStringId) : Return "Εξαγωγή του εγγράφου σε CSV και επισύναψη σε e-mail."
                    Case CType(514, PreviewStringId) : Return "E-Mail ώς MHT"
                    Case CType(531, PreviewStringId) : Return "Εξαγωγή του εγγράφου σε MHT και επισύναψη σε e-mail."
                    Case CType(515, PreviewStringId) : Return "E-Mail ώς XLS"
                    Case CType(532, PreviewStringId) : Return "Εξαγωγή του εγγράφου σε XLS και επισύναψη σε e-mail."
                    Case CType(516, PreviewStringId) : Return "E-Mail ώς XLSX"
                    Case CType(533, PreviewStringId) : Return "Εξαγωγή του εγγράφου σε XLSX και επισύναψη σε e-mail."
                    Case CType(517, PreviewStringId) : Return "E-Mail ώς RTF"
                    Case CType(534, PreviewStringId) : Return "Εξαγωγή του εγγράφου σε RTF και επισύναψη σε e-mail."
                    Case CType(518, PreviewStringId) : Return "E-Mail ώς Εικόνα"
                    Case CType(535, PreviewStringId) : Return "Εξαγωγή του εγγράφου σε Εικόνα και επισύναψη σε e-mail."
                    ' The per-format export captions follow the same spacing. For example, 502
                    ' pairs with 519 for PDF and 510 pairs with 527 for images, with each
                    ' description mentioning saving to a file on disk.
                    Case CType(502, PreviewStringId) : Return "Εξαγωγή σε PDF"
                    Case CType(519, PreviewStringId) : Return "Εξαγωγή του εγγράφου σε PDF και αποθήκευσή του σε αρχείο στο δίσκο."
                    Case CType(503, PreviewStringId) : Return "Εξαγωγή σε HTML"
                    Case CType(520, PreviewStringId) : Return "Εξαγωγή του εγγράφου σε HTML και αποθήκευσή του σε αρχείο στο δίσκο."
                    Case CType(504, PreviewStringId) : Return "Εξαγωγή σε Κείμενο"
                    Case CType(521, PreviewStringId) : Return "Εξαγωγή του εγγράφου σε Κείμενο και αποθήκευσή του σε αρχείο στο δίσκο."
                    Case CType(505, PreviewStringId) : Return "Εξαγωγή σε CSV"
                    Case CType(522, PreviewStringId) : Return "Εξαγωγή του εγγράφου σε CSV και αποθήκευσή του σε αρχείο στο δίσκο."
                    Case CType(506, PreviewStringId) : Return "Εξαγωγή σε MHT"
                    Case CType(523, PreviewStringId) : Return "Εξαγωγή του εγγράφου σε MHT και αποθήκευσή του σε αρχείο στο δίσκο."
                    Case CType(507, PreviewStringId) : Return "Εξαγωγή σε XLS"
                    Case CType(524, PreviewStringId) : Return "Εξαγωγή του εγγράφου σε XLS και αποθήκευσή του σε αρχείο στο δίσκο."
                    Case CType(508, PreviewStringId) : Return "Εξαγωγή σε XLSX"
                    Case CType(525, PreviewStringId) : Return "Εξαγωγή του εγγράφου σε XLSX και αποθήκευσή του σε αρχείο στο δίσκο."
                    Case CType(509, PreviewStringId) : Return "Εξαγωγή σε RTF"
                    Case CType(526, PreviewStringId) : Return "Εξαγωγή του εγγράφου σε RTF και αποθήκευσή του σε αρχείο στο δίσκο."
                    Case CType(510, PreviewStringId) : Return "Εξαγωγή σε Εικόνα"
                    Case CType(527, PreviewStringId) : Return "Εξαγωγή του εγγράφου σε Εικόνα και αποθήκευσή του σε αρχείο στο δίσκο."
                    ' The open and save command triples again hold a caption, a caption with its
                    ' shortcut, and a one-line description.
                    Case CType(401, PreviewStringId) : Return "Άνοιγμα"
                    Case CType(432, PreviewStringId) : Return "Άνοιγμα (Ctrl + O)"
                    Case CType(463, PreviewStringId) : Return "Άνοιγμα ενός εγγράφου"
                    Case CType(400, PreviewStringId) : Return "Αποθήκευση"
                    Case CType(431, PreviewStringId) : Return "Αποθήκευση (Ctrl + S)"
                    Case CType(462, PreviewStringId) : Return "Αποθήκευση του εγγράφου"
                    Case CType(537, PreviewStringId) : Return "Οριζόντιος"
                    Case CType(536, PreviewStringId) : Return "Κατακόρυφος"
                    ' These are labels from the PDF export options dialog. Most end with a colon
                    ' because the matching input control sits beside the label.
                    Case CType(150, PreviewStringId) : Return "χιλ"
                    Case CType(538, PreviewStringId) : Return "Κανονικά"
                    ' This template is filled with four margin values by composite formatting. {0}
                    ' to {3} map to top, bottom, left and right, and the vbCrLf splits them over
                    ' two lines. The runs of spaces are the only alignment the text has, so
                    ' changing the wording shifts the columns.
                    Case CType(548, PreviewStringId) : Return "Επάνω:       {0}     Κάτω:   {1}" & vbCrLf & "Αριστερά:   {2}     Δεξιά:    {3}"
                    Case CType(539, PreviewStringId) : Return "Περιορισμένα"
                    Case CType(540, PreviewStringId) : Return "Συνηθισμένα"
                    Case CType(541, PreviewStringId) : Return "Ευρεία"
                    ' The page-range, font, password and document-information labels of the export
                    ' options continue here. They are returned as fixed text with no placeholders.
                    Case CType(259, PreviewStringId) : Return "Περιοχή σελίδων:"
                    Case CType(263, PreviewStringId) : Return "Να μην εισαχθούν οι γραμματοσειρές:"
                    Case CType(265, PreviewStringId) : Return "Ποιότητα εικόνων:"
                    Case CType(261, PreviewStringId) : Return "Συμπιεσμένο"
                    Case CType(262, PreviewStringId) : Return "Εμφάνιση διαλόγου εκτύπωσης με το άνοιγμα"
                    Case CType(264, PreviewStringId) : Return "Κωδικός ασφαλείας:"
                    Case CType(272, PreviewStringId) : Return "Εφαρμογή:"
                    Case CType(271, PreviewStringId) : Return "Συγγραφέας:"
                    Case CType(275, PreviewStringId) : Return "Λέξεις κλειδιά:"
                    Case CType(274, PreviewStringId) : Return "Θέμα:"
                    Case CType(273, PreviewStringId) : Return "Τίτλος:"
                    ' The export settings dialog title comes first, followed by five image-quality
                    ' levels. Those levels are matched by number rather than listed in order of
                    ' quality, so reordering these lines changes nothing.
                    Case CType(352, PreviewStringId) : Return "Ρυθμίσεις εξαγωγής PDF"
                    Case CType(270, PreviewStringId) : Return "Υψηλότερη"
                    Case CType(266, PreviewStringId) : Return "Χαμηλότερη"
                    Case CType(267, PreviewStringId) : Return "Χαμηλή"
                    Case CType(268, PreviewStringId) : Return "Μεσαία"
                    Case CType(269, PreviewStringId) : Return "Υψηλή"
                End Select

        End Select
        ' Reached in two cases: for every id under en-US, and for any id without a Case in the
        ' Greek table. The base localizer then supplies its default string, so no request is left
        ' without text because of a missing entry here.
        Return MyBase.GetLocalizedString(Id)
    End Function

End Class

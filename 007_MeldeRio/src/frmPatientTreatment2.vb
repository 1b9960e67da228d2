' Declares an empty class and imports the shared members of clsDBUtil so they can be used
' unqualified.
Imports DataWrk.clsDBUtil

Public Class frmPatientTreatment2

End Class

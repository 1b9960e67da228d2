Imports System.Resources

Public Module modMain
    ''' <summary>The caller's string table, set before cUpdater or frmUpdater is used.</summary>
    Public rm As ResourceManager
End Module

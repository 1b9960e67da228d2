''' <summary>
''' Keeps a list of UserInfo entries with no repeated NickWithPrivileges. Add scans the whole list
''' and silently ignores an entry whose text matches one already present, and the default Item casts
''' stored entries back to UserInfo.
''' </summary>
Public Class cUserInfoCollection
    Inherits CollectionBase
    Public Sub Add(ByVal obj As UserInfo)
        Dim tmpUserInfo As UserInfo

        'FIRST, CHECK IF THE NICK ALREADY IN COLLECTION OR NOT
        '--------------------------------------------------------------
        For Each tmpUserInfo In List
            If tmpUserInfo.NickWithPrivileges = obj.NickWithPrivileges Then
                Exit Sub
            End If
        Next

        List.Add(obj)
    End Sub

    Default Property Item(ByVal iIndex As Integer) As UserInfo
        Get
            Item = CType(List.Item(iIndex), UserInfo)
        End Get
        Set(ByVal Value As UserInfo)
            List.Item(iIndex) = Value
        End Set
    End Property
End Class

''' <summary>
''' Both members take a modEnums.Hosts value; AddMember also takes a string ID, and
''' GetAvailableMembers returns a DataSet.
''' </summary>
Public Interface IMemberWorks

    Sub AddMember(ByVal strMemberID As String, enumHost As modEnums.Hosts)
    Function GetAvailableMembers(enumHost As modEnums.Hosts) As DataSet

End Interface

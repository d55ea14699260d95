' Forwarders to the helpers that RecordEditForm2 declares Friend Shared and other classes call unqualified.
' Part of the module Helpers, whose members every class reaches unqualified; a call from RecordEditForm2 itself
' still goes to its own member. This file enters the build with RecordEditForm2.
Partial Friend Module Helpers

    Public Sub AcceptRowChanges(row As DataRow)
        RecordEditForm2.AcceptRowChanges(row)
    End Sub

    Public Function CharToString(character As Char) As String
        Return RecordEditForm2.CharToString(character)
    End Function

    Public Sub EndRowEdit(row As DataRow)
        RecordEditForm2.EndRowEdit(row)
    End Sub

End Module

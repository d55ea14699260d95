' Forwarders to the helpers that RecordEditForm2 declares Friend Shared and other classes call unqualified.
' Part of the module Helpers, whose members every class reaches unqualified; a call from RecordEditForm2 itself
' still goes to its own member.
Partial Friend Module Helpers

    Public Function CharToString(character As Char) As String
        Return RecordEditForm2.CharToString(character)
    End Function

End Module

' modPMBSloperTables fields that the 013 routines linked into 004 use and its own modPMBSloperTables does not declare.
Partial Module modPMBSloperTables
    Dim sLabel As String
    Dim sData As String

End Module

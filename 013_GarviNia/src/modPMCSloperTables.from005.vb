' modPMCSloperTables fields that the 005 routines linked into 013 use and its own modPMCSloperTables does not declare.
Partial Module modPMCSloperTables
    Dim sLabel, sData As String

End Module

' modPMKSummaryTables fields that the 007 routines linked into 013 use and its own modPMKSummaryTables does not declare.
Partial Module modPMKSummaryTables
    Dim sLabel As String
    Dim sData As String

End Module

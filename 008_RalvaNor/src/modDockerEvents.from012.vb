' modDockerEvents fields that the 012 routines linked into 008 use (008's own docker events are modEditorDockerEvents).
Partial Module modDockerEvents
    Dim sMsg As String

End Module

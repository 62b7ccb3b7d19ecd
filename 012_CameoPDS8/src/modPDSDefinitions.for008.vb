' modPDSDefinitions names of modPDSDefinitions.vb that 008 also compiles (linked).
Partial Module modPDSDefinitions

    Friend Enum enumUserTool
        IDLE_TOOL = 0
    End Enum

End Module

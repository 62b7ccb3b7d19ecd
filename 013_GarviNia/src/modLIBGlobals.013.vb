' The body side modColorBlocks names as modLIBGlobals.Enums.BodySide (giFBodySide/giBBodySide:
' 0 = right, 1 = left, as the drafting code tests them).
Partial Module modLIBGlobals

    Friend NotInheritable Class Enums
        Friend Enum BodySide
            Body_Right = 0
            Body_Left = 1
        End Enum
    End Class

End Module

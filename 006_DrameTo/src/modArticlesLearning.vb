''' <summary>
''' Holds one procedure, Article, visible within the assembly, taking no arguments; calling it has
''' no effect.
''' </summary>
Module modArticlesLearning

    Friend Sub Article()
    End Sub

End Module

''' <summary>
''' Holds one Friend procedure, Article, whose body executes no statements.
''' </summary>
Module modArticlesLearning
    Friend Sub Article()

    End Sub

End Module

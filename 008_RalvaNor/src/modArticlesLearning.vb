''' <summary>
''' Holds a single Friend procedure, Article, whose body contains no statements, so calling it does
''' nothing.
''' </summary>
Module modArticlesLearning

    Friend Sub Article()

    End Sub

End Module

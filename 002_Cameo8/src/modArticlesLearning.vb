''' <summary>
''' Holds a single Friend procedure, Article, whose empty body makes any call to it return
''' immediately without effect.
''' </summary>
Module modArticlesLearning


    Friend Sub Article()
    End Sub

End Module

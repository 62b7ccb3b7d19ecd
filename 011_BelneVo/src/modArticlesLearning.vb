''' <summary>
''' Holds a single procedure, Article, whose empty body makes any call do nothing.
''' </summary>
Friend Module modArticlesLearning
    Friend Sub Article()
    End Sub
End Module

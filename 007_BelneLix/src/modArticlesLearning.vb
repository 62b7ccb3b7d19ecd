' Holds one module-level procedure, Article, which returns at once when called.
Imports DevExpress.XtraBars.Alerter

Module modArticlesLearning
    Friend Sub Article()
    End Sub
End Module

''' <summary>
''' Holds one Friend procedure whose empty body makes each call do nothing.
''' </summary>
Module modArticlesLearning

	Friend Sub Article()
	End Sub

End Module

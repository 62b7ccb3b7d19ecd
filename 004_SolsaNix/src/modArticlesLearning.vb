''' <summary>
''' Module holding one procedure, callable without an instance from this assembly.
''' </summary>
Module modArticlesLearning
	''' <summary>
	''' Friend visibility limits callers to this assembly; the body runs no statements.
	''' </summary>
	Friend Sub Article()

	End Sub
End Module

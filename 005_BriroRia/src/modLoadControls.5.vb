Imports System.Reflection

Partial Module modLoadControls
End Module

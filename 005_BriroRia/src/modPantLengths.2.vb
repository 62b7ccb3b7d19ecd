Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module modPantLengths
    ''' <summary>
    ''' These scratch points are shared by the whole module and keep their values between calls, so
    ''' set each one before reading it.
    ''' </summary>


End Module

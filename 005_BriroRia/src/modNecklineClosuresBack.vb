' Declares module-private two-dimensional point variables and a Boolean flag, and defines no
' procedures.
Option Strict Off
Option Explicit On

Imports System.Math
Module modNecklineClosuresBack
    Dim dpP0, dpP1 As modStructures.Point2d
    Dim P1, P0, P2 As modStructures.Point2d
    Dim bReturnVal As Boolean



End Module

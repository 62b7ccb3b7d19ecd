Partial Module modShawlCollars
    ' (written for the build) BandNeckline and ShawlVestCollar draw their front edge and front neck line in the front
    ' colour on Uback, where 005's first-commit twins draw them on the front (100); everywhere else 010 takes Uback (uBack,
    ' UBACK) as the back (104: the jumpsuit pants' back, the pant and skirt lengths), so in this module it is the front.
    Private Const Uback As Integer = 100
End Module

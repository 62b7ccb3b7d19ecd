' modSloperStyles fields that the 005 routines linked into 013 use and its own modSloperStyles does not declare.
Partial Module modSloperStyles
    Dim MidChest As Point2d

End Module

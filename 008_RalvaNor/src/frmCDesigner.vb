''' <summary>
''' The Children's style designer: frmDesigner for body type Child and its garments.
''' </summary>
Friend Class frmCDesigner
    Inherits frmDesigner

    Protected Overrides ReadOnly Property DesignerBodyType As Integer
        Get
            Return BodyTypes.Child
        End Get
    End Property

    Protected Overrides ReadOnly Property GarmentTypes As Integer()
        Get
            Return {2, 3, 4, 5, 6, 8, 12, 13, 15, 9}
        End Get
    End Property

End Class

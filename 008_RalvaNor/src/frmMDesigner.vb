''' <summary>
''' The Men's style designer: frmDesigner for body type Men and its garments.
''' </summary>
Friend Class frmMDesigner
    Inherits frmDesigner

    Protected Overrides ReadOnly Property DesignerBodyType As Integer
        Get
            Return BodyTypes.Men
        End Get
    End Property

    Protected Overrides ReadOnly Property GarmentTypes As Integer()
        Get
            Return {2, 4, 5, 6, 9, 14}
        End Get
    End Property

End Class

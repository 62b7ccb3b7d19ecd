''' <summary>
''' The Women's style designer: frmDesigner for body type Women and its garments.
''' </summary>
Friend Class frmWDesigner
    Inherits frmDesigner

    Protected Overrides ReadOnly Property DesignerBodyType As Integer
        Get
            Return BodyTypes.Women
        End Get
    End Property

    Protected Overrides ReadOnly Property GarmentTypes As Integer()
        Get
            Return {2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 14}
        End Get
    End Property

End Class

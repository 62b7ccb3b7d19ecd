Partial Module modSkirtStyles
#Region "Front Seams Section"

#End Region

End Module

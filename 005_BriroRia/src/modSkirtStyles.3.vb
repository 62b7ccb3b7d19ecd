Partial Module modSkirtStyles


End Module

' Declares a class whose body here holds no members, and imports the DevExpress XtraEditors
' namespace.
Imports DevExpress.XtraEditors

Public Class formArticlesLearning

End Class

Public Class frmReceptData
    Inherits Form
End Class

Public Class frmAbout
    Inherits Form
End Class

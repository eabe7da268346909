Public Class frmPreferences
    Inherits Form
End Class

Public Class frmPlanisphere
    Inherits Form
End Class

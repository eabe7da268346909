<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDonation
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblDonation As System.Windows.Forms.Label
    Friend WithEvents btnWebSite As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblDonation = New System.Windows.Forms.Label()
        Me.btnWebSite = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblDonation
        '
        Me.lblDonation.Location = New System.Drawing.Point(12, 15)
        Me.lblDonation.Name = "lblDonation"
        Me.lblDonation.Size = New System.Drawing.Size(336, 45)
        Me.lblDonation.TabIndex = 0
        Me.lblDonation.Text = "If you find this planisphere useful, please consider a donation through the web site."
        '
        'btnWebSite
        '
        Me.btnWebSite.Location = New System.Drawing.Point(12, 70)
        Me.btnWebSite.Name = "btnWebSite"
        Me.btnWebSite.Size = New System.Drawing.Size(120, 30)
        Me.btnWebSite.TabIndex = 1
        Me.btnWebSite.Text = "&Web Site"
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(281, 70)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(67, 30)
        Me.cmdClose.TabIndex = 2
        Me.cmdClose.Text = "&Close"
        '
        'frmDonation
        '
        Me.CancelButton = Me.cmdClose
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(360, 110)
        Me.Controls.Add(Me.lblDonation)
        Me.Controls.Add(Me.btnWebSite)
        Me.Controls.Add(Me.cmdClose)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDonation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Donation"
        Me.ResumeLayout(False)

    End Sub

End Class

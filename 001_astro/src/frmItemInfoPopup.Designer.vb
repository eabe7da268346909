<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmItemInfoPopup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtItemInfo = New System.Windows.Forms.TextBox()
        Me.picItemInfo = New System.Windows.Forms.PictureBox()
        CType(Me.picItemInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtItemInfo
        '
        Me.txtItemInfo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtItemInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItemInfo.Location = New System.Drawing.Point(1, 2)
        Me.txtItemInfo.Multiline = True
        Me.txtItemInfo.Name = "txtItemInfo"
        Me.txtItemInfo.ReadOnly = True
        Me.txtItemInfo.Size = New System.Drawing.Size(283, 199)
        Me.txtItemInfo.TabIndex = 2
        Me.txtItemInfo.TabStop = False
        '
        'picItemInfo
        '
        Me.picItemInfo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picItemInfo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picItemInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picItemInfo.Location = New System.Drawing.Point(1, 207)
        Me.picItemInfo.Name = "picItemInfo"
        Me.picItemInfo.Size = New System.Drawing.Size(283, 201)
        Me.picItemInfo.TabIndex = 3
        Me.picItemInfo.TabStop = False
        '
        'frmItemInfoPopup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(286, 413)
        Me.Controls.Add(Me.picItemInfo)
        Me.Controls.Add(Me.txtItemInfo)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmItemInfoPopup"
        Me.Text = "Item Information"
        Me.TopMost = True
        CType(Me.picItemInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtItemInfo As System.Windows.Forms.TextBox
    Friend WithEvents picItemInfo As System.Windows.Forms.PictureBox
End Class

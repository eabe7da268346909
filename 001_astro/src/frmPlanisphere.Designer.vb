<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPlanisphere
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pnlControls = New System.Windows.Forms.Panel()
        Me.picChart = New System.Windows.Forms.PictureBox()
        Me.lblObject = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.dtpDate = New System.Windows.Forms.DateTimePicker()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.txtTime = New System.Windows.Forms.TextBox()
        Me.btnNow = New System.Windows.Forms.Button()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.cboStep = New System.Windows.Forms.ComboBox()
        Me.btnForward = New System.Windows.Forms.Button()
        Me.btnDraw = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.chkStars = New System.Windows.Forms.CheckBox()
        Me.chkStarNames = New System.Windows.Forms.CheckBox()
        Me.chkConstNames = New System.Windows.Forms.CheckBox()
        Me.chkConstShapes = New System.Windows.Forms.CheckBox()
        Me.chkMessier = New System.Windows.Forms.CheckBox()
        Me.chkCaldwell = New System.Windows.Forms.CheckBox()
        Me.chkNGC = New System.Windows.Forms.CheckBox()
        Me.chkPlanets = New System.Windows.Forms.CheckBox()
        Me.chkMoon = New System.Windows.Forms.CheckBox()
        Me.chkAltLines = New System.Windows.Forms.CheckBox()
        Me.chkAzLines = New System.Windows.Forms.CheckBox()
        Me.chkRADecLines = New System.Windows.Forms.CheckBox()
        Me.chkBlackOnWhite = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlControls.SuspendLayout()
        CType(Me.picChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlControls
        '
        Me.pnlControls.Controls.Add(Me.lblDate)
        Me.pnlControls.Controls.Add(Me.dtpDate)
        Me.pnlControls.Controls.Add(Me.lblTime)
        Me.pnlControls.Controls.Add(Me.txtTime)
        Me.pnlControls.Controls.Add(Me.btnNow)
        Me.pnlControls.Controls.Add(Me.btnBack)
        Me.pnlControls.Controls.Add(Me.cboStep)
        Me.pnlControls.Controls.Add(Me.btnForward)
        Me.pnlControls.Controls.Add(Me.btnDraw)
        Me.pnlControls.Controls.Add(Me.chkStars)
        Me.pnlControls.Controls.Add(Me.chkStarNames)
        Me.pnlControls.Controls.Add(Me.chkConstNames)
        Me.pnlControls.Controls.Add(Me.chkConstShapes)
        Me.pnlControls.Controls.Add(Me.chkMessier)
        Me.pnlControls.Controls.Add(Me.chkCaldwell)
        Me.pnlControls.Controls.Add(Me.chkNGC)
        Me.pnlControls.Controls.Add(Me.chkPlanets)
        Me.pnlControls.Controls.Add(Me.chkMoon)
        Me.pnlControls.Controls.Add(Me.chkAltLines)
        Me.pnlControls.Controls.Add(Me.chkAzLines)
        Me.pnlControls.Controls.Add(Me.chkRADecLines)
        Me.pnlControls.Controls.Add(Me.chkBlackOnWhite)
        Me.pnlControls.Controls.Add(Me.cmdClose)
        Me.pnlControls.AutoScroll = True
        Me.pnlControls.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlControls.Location = New System.Drawing.Point(0, 0)
        Me.pnlControls.Name = "pnlControls"
        Me.pnlControls.Size = New System.Drawing.Size(160, 560)
        Me.pnlControls.TabIndex = 0
        '
        'picChart
        '
        Me.picChart.BackColor = System.Drawing.Color.Black
        Me.picChart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picChart.Location = New System.Drawing.Point(160, 0)
        Me.picChart.Name = "picChart"
        Me.picChart.Size = New System.Drawing.Size(640, 536)
        Me.picChart.TabIndex = 1
        Me.picChart.TabStop = False
        '
        'lblObject
        '
        Me.lblObject.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblObject.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblObject.Location = New System.Drawing.Point(160, 536)
        Me.lblObject.Name = "lblObject"
        Me.lblObject.Size = New System.Drawing.Size(640, 24)
        Me.lblObject.TabIndex = 2
        Me.lblObject.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDate
        '
        Me.lblDate.Location = New System.Drawing.Point(8, 8)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(140, 18)
        Me.lblDate.TabIndex = 3
        Me.lblDate.Text = "Date:"
        '
        'dtpDate
        '
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpDate.Location = New System.Drawing.Point(8, 26)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(140, 22)
        Me.dtpDate.TabIndex = 4
        '
        'lblTime
        '
        Me.lblTime.Location = New System.Drawing.Point(8, 56)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(140, 18)
        Me.lblTime.TabIndex = 5
        Me.lblTime.Text = "Time (HH:mm):"
        '
        'txtTime
        '
        Me.txtTime.MaxLength = 5
        Me.txtTime.Location = New System.Drawing.Point(8, 74)
        Me.txtTime.Name = "txtTime"
        Me.txtTime.Size = New System.Drawing.Size(60, 22)
        Me.txtTime.TabIndex = 6
        '
        'btnNow
        '
        Me.btnNow.Location = New System.Drawing.Point(76, 72)
        Me.btnNow.Name = "btnNow"
        Me.btnNow.Size = New System.Drawing.Size(72, 26)
        Me.btnNow.TabIndex = 7
        Me.btnNow.Text = "&Now"
        Me.ToolTip1.SetToolTip(Me.btnNow, "Chart the sky now")
        '
        'btnBack
        '
        Me.btnBack.Location = New System.Drawing.Point(8, 104)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(30, 26)
        Me.btnBack.TabIndex = 8
        Me.btnBack.Text = "<"
        Me.ToolTip1.SetToolTip(Me.btnBack, "Step back")
        '
        'cboStep
        '
        Me.cboStep.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStep.Items.AddRange(New Object() {"10 min", "1 hour", "1 day", "1 week", "1 month"})
        Me.cboStep.Location = New System.Drawing.Point(40, 105)
        Me.cboStep.Name = "cboStep"
        Me.cboStep.Size = New System.Drawing.Size(74, 24)
        Me.cboStep.TabIndex = 9
        '
        'btnForward
        '
        Me.btnForward.Location = New System.Drawing.Point(118, 104)
        Me.btnForward.Name = "btnForward"
        Me.btnForward.Size = New System.Drawing.Size(30, 26)
        Me.btnForward.TabIndex = 10
        Me.btnForward.Text = ">"
        Me.ToolTip1.SetToolTip(Me.btnForward, "Step forward")
        '
        'btnDraw
        '
        Me.btnDraw.Location = New System.Drawing.Point(8, 136)
        Me.btnDraw.Name = "btnDraw"
        Me.btnDraw.Size = New System.Drawing.Size(140, 28)
        Me.btnDraw.TabIndex = 11
        Me.btnDraw.Text = "&Draw"
        Me.ToolTip1.SetToolTip(Me.btnDraw, "Draw the chart for the date and time")
        '
        'chkStars
        '
        Me.chkStars.Location = New System.Drawing.Point(8, 172)
        Me.chkStars.Name = "chkStars"
        Me.chkStars.Size = New System.Drawing.Size(150, 22)
        Me.chkStars.TabIndex = 12
        Me.chkStars.Text = "Stars"
        '
        'chkStarNames
        '
        Me.chkStarNames.Location = New System.Drawing.Point(8, 196)
        Me.chkStarNames.Name = "chkStarNames"
        Me.chkStarNames.Size = New System.Drawing.Size(150, 22)
        Me.chkStarNames.TabIndex = 13
        Me.chkStarNames.Text = "Star names"
        '
        'chkConstNames
        '
        Me.chkConstNames.Location = New System.Drawing.Point(8, 220)
        Me.chkConstNames.Name = "chkConstNames"
        Me.chkConstNames.Size = New System.Drawing.Size(150, 22)
        Me.chkConstNames.TabIndex = 14
        Me.chkConstNames.Text = "Constellation names"
        '
        'chkConstShapes
        '
        Me.chkConstShapes.Location = New System.Drawing.Point(8, 244)
        Me.chkConstShapes.Name = "chkConstShapes"
        Me.chkConstShapes.Size = New System.Drawing.Size(150, 22)
        Me.chkConstShapes.TabIndex = 15
        Me.chkConstShapes.Text = "Constellation figures"
        '
        'chkMessier
        '
        Me.chkMessier.Location = New System.Drawing.Point(8, 268)
        Me.chkMessier.Name = "chkMessier"
        Me.chkMessier.Size = New System.Drawing.Size(150, 22)
        Me.chkMessier.TabIndex = 16
        Me.chkMessier.Text = "Messier"
        '
        'chkCaldwell
        '
        Me.chkCaldwell.Location = New System.Drawing.Point(8, 292)
        Me.chkCaldwell.Name = "chkCaldwell"
        Me.chkCaldwell.Size = New System.Drawing.Size(150, 22)
        Me.chkCaldwell.TabIndex = 17
        Me.chkCaldwell.Text = "Caldwell"
        '
        'chkNGC
        '
        Me.chkNGC.Location = New System.Drawing.Point(8, 316)
        Me.chkNGC.Name = "chkNGC"
        Me.chkNGC.Size = New System.Drawing.Size(150, 22)
        Me.chkNGC.TabIndex = 18
        Me.chkNGC.Text = "NGC / IC"
        '
        'chkPlanets
        '
        Me.chkPlanets.Location = New System.Drawing.Point(8, 340)
        Me.chkPlanets.Name = "chkPlanets"
        Me.chkPlanets.Size = New System.Drawing.Size(150, 22)
        Me.chkPlanets.TabIndex = 19
        Me.chkPlanets.Text = "Planets"
        '
        'chkMoon
        '
        Me.chkMoon.Location = New System.Drawing.Point(8, 364)
        Me.chkMoon.Name = "chkMoon"
        Me.chkMoon.Size = New System.Drawing.Size(150, 22)
        Me.chkMoon.TabIndex = 20
        Me.chkMoon.Text = "Moon"
        '
        'chkAltLines
        '
        Me.chkAltLines.Location = New System.Drawing.Point(8, 388)
        Me.chkAltLines.Name = "chkAltLines"
        Me.chkAltLines.Size = New System.Drawing.Size(150, 22)
        Me.chkAltLines.TabIndex = 21
        Me.chkAltLines.Text = "Altitude circles"
        '
        'chkAzLines
        '
        Me.chkAzLines.Location = New System.Drawing.Point(8, 412)
        Me.chkAzLines.Name = "chkAzLines"
        Me.chkAzLines.Size = New System.Drawing.Size(150, 22)
        Me.chkAzLines.TabIndex = 22
        Me.chkAzLines.Text = "Azimuth lines"
        '
        'chkRADecLines
        '
        Me.chkRADecLines.Location = New System.Drawing.Point(8, 436)
        Me.chkRADecLines.Name = "chkRADecLines"
        Me.chkRADecLines.Size = New System.Drawing.Size(150, 22)
        Me.chkRADecLines.TabIndex = 23
        Me.chkRADecLines.Text = "RA / Dec grid"
        '
        'chkBlackOnWhite
        '
        Me.chkBlackOnWhite.Location = New System.Drawing.Point(8, 460)
        Me.chkBlackOnWhite.Name = "chkBlackOnWhite"
        Me.chkBlackOnWhite.Size = New System.Drawing.Size(150, 22)
        Me.chkBlackOnWhite.TabIndex = 24
        Me.chkBlackOnWhite.Text = "Black on white"
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(8, 494)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(67, 30)
        Me.cmdClose.TabIndex = 25
        Me.cmdClose.Text = "&Close"
        Me.ToolTip1.SetToolTip(Me.cmdClose, "Close this screen")
        '
        'frmPlanisphere
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(800, 560)
        Me.Controls.Add(Me.picChart)
        Me.Controls.Add(Me.lblObject)
        Me.Controls.Add(Me.pnlControls)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmPlanisphere"
        Me.Text = "Planisphere"
        Me.pnlControls.ResumeLayout(False)
        Me.pnlControls.PerformLayout()
        CType(Me.picChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlControls As System.Windows.Forms.Panel
    Friend WithEvents picChart As System.Windows.Forms.PictureBox
    Friend WithEvents lblObject As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents txtTime As System.Windows.Forms.TextBox
    Friend WithEvents btnNow As System.Windows.Forms.Button
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents cboStep As System.Windows.Forms.ComboBox
    Friend WithEvents btnForward As System.Windows.Forms.Button
    Friend WithEvents btnDraw As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents chkStars As System.Windows.Forms.CheckBox
    Friend WithEvents chkStarNames As System.Windows.Forms.CheckBox
    Friend WithEvents chkConstNames As System.Windows.Forms.CheckBox
    Friend WithEvents chkConstShapes As System.Windows.Forms.CheckBox
    Friend WithEvents chkMessier As System.Windows.Forms.CheckBox
    Friend WithEvents chkCaldwell As System.Windows.Forms.CheckBox
    Friend WithEvents chkNGC As System.Windows.Forms.CheckBox
    Friend WithEvents chkPlanets As System.Windows.Forms.CheckBox
    Friend WithEvents chkMoon As System.Windows.Forms.CheckBox
    Friend WithEvents chkAltLines As System.Windows.Forms.CheckBox
    Friend WithEvents chkAzLines As System.Windows.Forms.CheckBox
    Friend WithEvents chkRADecLines As System.Windows.Forms.CheckBox
    Friend WithEvents chkBlackOnWhite As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class

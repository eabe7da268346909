<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMDI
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMDI))
        Me.imlToolbarIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.sbStatusBar = New System.Windows.Forms.StatusBar()
        Me.sbStatusBar_message = New System.Windows.Forms.StatusBarPanel()
        Me.sbStatusBar_sunRiseSet = New System.Windows.Forms.StatusBarPanel()
        Me.sbStatusBar_moonRiseSet = New System.Windows.Forms.StatusBarPanel()
        Me.sbStatusBar_LongLatTZDS = New System.Windows.Forms.StatusBarPanel()
        Me.LogoPanel = New System.Windows.Forms.Panel()
        Me.mo_const_visible = New System.Windows.Forms.MenuItem()
        Me.mo_constellations = New System.Windows.Forms.MenuItem()
        Me.mo_setup_preferences = New System.Windows.Forms.MenuItem()
        Me.mo_setup = New System.Windows.Forms.MenuItem()
        Me.mo_refdata_constellations = New System.Windows.Forms.MenuItem()
        Me.mo_refdata_constellation_objects = New System.Windows.Forms.MenuItem()
        Me.mo_ref_dat_brightest_stars = New System.Windows.Forms.MenuItem()
        Me.mo_ref_dat_bright_stars = New System.Windows.Forms.MenuItem()
        Me.mo_refdata = New System.Windows.Forms.MenuItem()
        Me.mo_help_help = New System.Windows.Forms.MenuItem()
        Me.mo_help_about = New System.Windows.Forms.MenuItem()
        Me.mo_help_purchase = New System.Windows.Forms.MenuItem()
        Me.url = New System.Windows.Forms.MenuItem()
        Me.mo_help = New System.Windows.Forms.MenuItem()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuWindows = New System.Windows.Forms.MenuItem()
        Me.mnuPrint = New System.Windows.Forms.MenuItem()
        Me.mnuPrintPageSetup = New System.Windows.Forms.MenuItem()
        Me.mnuPrintScale = New System.Windows.Forms.MenuItem()
        Me.mnuPrintPrintPreview = New System.Windows.Forms.MenuItem()
        Me.mnuPrintPrint = New System.Windows.Forms.MenuItem()
        CType(Me.sbStatusBar_message, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbStatusBar_sunRiseSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbStatusBar_moonRiseSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbStatusBar_LongLatTZDS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imlToolbarIcons
        '
        Me.imlToolbarIcons.ImageStream = CType(resources.GetObject("imlToolbarIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlToolbarIcons.TransparentColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.imlToolbarIcons.Images.SetKeyName(0, "")
        Me.imlToolbarIcons.Images.SetKeyName(1, "")
        Me.imlToolbarIcons.Images.SetKeyName(2, "")
        Me.imlToolbarIcons.Images.SetKeyName(3, "")
        Me.imlToolbarIcons.Images.SetKeyName(4, "")
        Me.imlToolbarIcons.Images.SetKeyName(5, "")
        Me.imlToolbarIcons.Images.SetKeyName(6, "")
        Me.imlToolbarIcons.Images.SetKeyName(7, "")
        Me.imlToolbarIcons.Images.SetKeyName(8, "")
        Me.imlToolbarIcons.Images.SetKeyName(9, "")
        Me.imlToolbarIcons.Images.SetKeyName(10, "info.ico")
        '
        'sbStatusBar
        '
        Me.sbStatusBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.sbStatusBar.Location = New System.Drawing.Point(0, 424)
        Me.sbStatusBar.Name = "sbStatusBar"
        Me.sbStatusBar.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.sbStatusBar_message, Me.sbStatusBar_sunRiseSet, Me.sbStatusBar_moonRiseSet, Me.sbStatusBar_LongLatTZDS})
        Me.sbStatusBar.ShowPanels = True
        Me.sbStatusBar.Size = New System.Drawing.Size(881, 20)
        Me.sbStatusBar.SizingGrip = False
        Me.sbStatusBar.TabIndex = 0
        '
        'sbStatusBar_message
        '
        Me.sbStatusBar_message.MinWidth = 130
        Me.sbStatusBar_message.Name = "sbStatusBar_message"
        Me.sbStatusBar_message.Width = 130
        '
        'sbStatusBar_sunRiseSet
        '
        Me.sbStatusBar_sunRiseSet.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.sbStatusBar_sunRiseSet.MinWidth = 100
        Me.sbStatusBar_sunRiseSet.Name = "sbStatusBar_sunRiseSet"
        Me.sbStatusBar_sunRiseSet.Text = "Todays Sun Rise & Set"
        Me.sbStatusBar_sunRiseSet.Width = 153
        '
        'sbStatusBar_moonRiseSet
        '
        Me.sbStatusBar_moonRiseSet.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.sbStatusBar_moonRiseSet.MinWidth = 100
        Me.sbStatusBar_moonRiseSet.Name = "sbStatusBar_moonRiseSet"
        Me.sbStatusBar_moonRiseSet.Text = "Todays Moons Rise & Set"
        Me.sbStatusBar_moonRiseSet.Width = 169
        '
        'sbStatusBar_LongLatTZDS
        '
        Me.sbStatusBar_LongLatTZDS.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.sbStatusBar_LongLatTZDS.MinWidth = 100
        Me.sbStatusBar_LongLatTZDS.Name = "sbStatusBar_LongLatTZDS"
        Me.sbStatusBar_LongLatTZDS.Text = "Long, Lat, TZ, DST"
        Me.sbStatusBar_LongLatTZDS.Width = 128
        '
        'LogoPanel
        '
        Me.LogoPanel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.LogoPanel.BackColor = System.Drawing.Color.Transparent
        Me.LogoPanel.BackgroundImage = CType(resources.GetObject("LogoPanel.BackgroundImage"), System.Drawing.Image)
        Me.LogoPanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.LogoPanel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LogoPanel.ForeColor = System.Drawing.Color.White
        Me.LogoPanel.Location = New System.Drawing.Point(277, 72)
        Me.LogoPanel.Name = "LogoPanel"
        Me.LogoPanel.Size = New System.Drawing.Size(460, 290)
        Me.LogoPanel.TabIndex = 4
        Me.LogoPanel.Visible = False
        '
        'mo_const_visible
        '
        Me.mo_const_visible.Index = 0
        Me.mo_const_visible.Text = "Planisphere"
        '
        'mo_constellations
        '
        Me.mo_constellations.Index = 0
        Me.mo_constellations.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mo_const_visible})
        Me.mo_constellations.Text = "Star Charts"
        '
        'mo_setup_preferences
        '
        Me.mo_setup_preferences.Index = 0
        Me.mo_setup_preferences.Text = "Preferences"
        '
        'mo_setup
        '
        Me.mo_setup.Index = 1
        Me.mo_setup.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mo_setup_preferences})
        Me.mo_setup.Text = "Setup"
        '
        'mo_refdata_constellations
        '
        Me.mo_refdata_constellations.Index = 0
        Me.mo_refdata_constellations.Text = "Constellations"
        '
        'mo_refdata_constellation_objects
        '
        Me.mo_refdata_constellation_objects.Index = 3
        Me.mo_refdata_constellation_objects.Text = "All Objects by Constellation "
        '
        'mo_ref_dat_brightest_stars
        '
        Me.mo_ref_dat_brightest_stars.Index = 1
        Me.mo_ref_dat_brightest_stars.Text = "Brightest Stars"
        '
        'mo_ref_dat_bright_stars
        '
        Me.mo_ref_dat_bright_stars.Index = 2
        Me.mo_ref_dat_bright_stars.Text = "All Chart Stars"
        '
        'mo_refdata
        '
        Me.mo_refdata.Index = 2
        Me.mo_refdata.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mo_refdata_constellations, Me.mo_ref_dat_brightest_stars, Me.mo_ref_dat_bright_stars, Me.mo_refdata_constellation_objects})
        Me.mo_refdata.Text = "Ref Data"
        '
        'mo_help_help
        '
        Me.mo_help_help.Index = 0
        Me.mo_help_help.Text = "Help (pdf)"
        '
        'mo_help_about
        '
        Me.mo_help_about.Index = 1
        Me.mo_help_about.Text = "About"
        '
        'mo_help_purchase
        '
        Me.mo_help_purchase.Index = 2
        Me.mo_help_purchase.Text = "Donation"
        '
        'url
        '
        Me.url.Index = 3
        Me.url.Text = "www.garvatia.example"
        '
        'mo_help
        '
        Me.mo_help.Index = 5
        Me.mo_help.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mo_help_help, Me.mo_help_about, Me.mo_help_purchase, Me.url})
        Me.mo_help.Text = "Help"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mo_constellations, Me.mo_setup, Me.mo_refdata, Me.mnuWindows, Me.mnuPrint, Me.mo_help})
        '
        'mnuWindows
        '
        Me.mnuWindows.Index = 3
        Me.mnuWindows.MdiList = True
        Me.mnuWindows.Text = "Windows"
        '
        'mnuPrint
        '
        Me.mnuPrint.Index = 4
        Me.mnuPrint.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuPrintPageSetup, Me.mnuPrintScale, Me.mnuPrintPrintPreview, Me.mnuPrintPrint})
        Me.mnuPrint.Text = "Print"
        '
        'mnuPrintPageSetup
        '
        Me.mnuPrintPageSetup.Index = 0
        Me.mnuPrintPageSetup.Text = "Page Setup"
        '
        'mnuPrintScale
        '
        Me.mnuPrintScale.Checked = True
        Me.mnuPrintScale.Index = 1
        Me.mnuPrintScale.Text = "Scale to Fit Page"
        '
        'mnuPrintPrintPreview
        '
        Me.mnuPrintPrintPreview.Index = 2
        Me.mnuPrintPrintPreview.Text = "Print Preview"
        '
        'mnuPrintPrint
        '
        Me.mnuPrintPrint.Index = 3
        Me.mnuPrintPrint.Text = "Print"
        '
        'frmMDI
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(881, 444)
        Me.Controls.Add(Me.sbStatusBar)
        Me.Controls.Add(Me.LogoPanel)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Menu = Me.MainMenu1
        Me.Name = "frmMDI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "GarvaTia Planisphere"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.sbStatusBar_message, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbStatusBar_sunRiseSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbStatusBar_moonRiseSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbStatusBar_LongLatTZDS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sbStatusBar As System.Windows.Forms.StatusBar
    Friend WithEvents sbStatusBar_message As System.Windows.Forms.StatusBarPanel
    Friend WithEvents sbStatusBar_sunRiseSet As System.Windows.Forms.StatusBarPanel
    Friend WithEvents sbStatusBar_moonRiseSet As System.Windows.Forms.StatusBarPanel
    Friend WithEvents sbStatusBar_LongLatTZDS As System.Windows.Forms.StatusBarPanel
    Friend WithEvents imlToolbarIcons As System.Windows.Forms.ImageList
    Friend WithEvents LogoPanel As System.Windows.Forms.Panel
    Friend WithEvents mo_const_visible As System.Windows.Forms.MenuItem
    Friend WithEvents mo_constellations As System.Windows.Forms.MenuItem
    Friend WithEvents mo_setup_preferences As System.Windows.Forms.MenuItem
    Friend WithEvents mo_setup As System.Windows.Forms.MenuItem
    Friend WithEvents mo_refdata_constellations As System.Windows.Forms.MenuItem
    Friend WithEvents mo_refdata_constellation_objects As System.Windows.Forms.MenuItem
    Friend WithEvents mo_ref_dat_brightest_stars As System.Windows.Forms.MenuItem
    Friend WithEvents mo_ref_dat_bright_stars As System.Windows.Forms.MenuItem
    Friend WithEvents mo_refdata As System.Windows.Forms.MenuItem
    Friend WithEvents mo_help_help As System.Windows.Forms.MenuItem
    Friend WithEvents mo_help_about As System.Windows.Forms.MenuItem
    Friend WithEvents mo_help_purchase As System.Windows.Forms.MenuItem
    Friend WithEvents url As System.Windows.Forms.MenuItem
    Friend WithEvents mo_help As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWindows As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrint As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrintPageSetup As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrintPrintPreview As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrintPrint As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrintScale As System.Windows.Forms.MenuItem
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConstObjectsList
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.chkShowBrightStars = New System.Windows.Forms.CheckBox()
        Me.chkShowObjectMessier = New System.Windows.Forms.CheckBox()
        Me.chkShowObjectNGC = New System.Windows.Forms.CheckBox()
        Me.chkShowObjectCaldwell = New System.Windows.Forms.CheckBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.cbConstList = New System.Windows.Forms.ComboBox()
        Me.ConstellationsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSetC = New astro.DataSetC()
        Me.b_find = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CmdNewSearch = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grdDataGrid2 = New System.Windows.Forms.DataGridView()
        Me.ConstellationsTableAdapter = New astro.DataSetCTableAdapters.constellationsTableAdapter()
        Me.Frame1.SuspendLayout()
        CType(Me.ConstellationsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSetC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdDataGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkShowBrightStars
        '
        Me.chkShowBrightStars.BackColor = System.Drawing.SystemColors.Control
        Me.chkShowBrightStars.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkShowBrightStars.Location = New System.Drawing.Point(276, 387)
        Me.chkShowBrightStars.Name = "chkShowBrightStars"
        Me.chkShowBrightStars.Size = New System.Drawing.Size(95, 33)
        Me.chkShowBrightStars.TabIndex = 14
        Me.chkShowBrightStars.TabStop = False
        Me.chkShowBrightStars.Text = "Bright Stars"
        Me.chkShowBrightStars.UseVisualStyleBackColor = False
        '
        'chkShowObjectMessier
        '
        Me.chkShowObjectMessier.BackColor = System.Drawing.SystemColors.Control
        Me.chkShowObjectMessier.Checked = True
        Me.chkShowObjectMessier.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowObjectMessier.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkShowObjectMessier.Location = New System.Drawing.Point(11, 387)
        Me.chkShowObjectMessier.Name = "chkShowObjectMessier"
        Me.chkShowObjectMessier.Size = New System.Drawing.Size(90, 33)
        Me.chkShowObjectMessier.TabIndex = 12
        Me.chkShowObjectMessier.TabStop = False
        Me.chkShowObjectMessier.Text = "Messier"
        Me.chkShowObjectMessier.UseVisualStyleBackColor = False
        '
        'chkShowObjectNGC
        '
        Me.chkShowObjectNGC.BackColor = System.Drawing.SystemColors.Control
        Me.chkShowObjectNGC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkShowObjectNGC.Location = New System.Drawing.Point(204, 387)
        Me.chkShowObjectNGC.Name = "chkShowObjectNGC"
        Me.chkShowObjectNGC.Size = New System.Drawing.Size(57, 33)
        Me.chkShowObjectNGC.TabIndex = 10
        Me.chkShowObjectNGC.TabStop = False
        Me.chkShowObjectNGC.Text = "NGC"
        Me.chkShowObjectNGC.UseVisualStyleBackColor = False
        '
        'chkShowObjectCaldwell
        '
        Me.chkShowObjectCaldwell.BackColor = System.Drawing.SystemColors.Control
        Me.chkShowObjectCaldwell.Checked = True
        Me.chkShowObjectCaldwell.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowObjectCaldwell.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkShowObjectCaldwell.Location = New System.Drawing.Point(113, 387)
        Me.chkShowObjectCaldwell.Name = "chkShowObjectCaldwell"
        Me.chkShowObjectCaldwell.Size = New System.Drawing.Size(98, 33)
        Me.chkShowObjectCaldwell.TabIndex = 9
        Me.chkShowObjectCaldwell.TabStop = False
        Me.chkShowObjectCaldwell.Text = "Caldwell"
        Me.chkShowObjectCaldwell.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.cbConstList)
        Me.Frame1.Controls.Add(Me.b_find)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(6, 0)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(348, 49)
        Me.Frame1.TabIndex = 3
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Find"
        '
        'cbConstList
        '
        Me.cbConstList.DataSource = Me.ConstellationsBindingSource
        Me.cbConstList.DisplayMember = "name"
        Me.cbConstList.FormattingEnabled = True
        Me.cbConstList.Location = New System.Drawing.Point(67, 16)
        Me.cbConstList.Name = "cbConstList"
        Me.cbConstList.Size = New System.Drawing.Size(176, 24)
        Me.cbConstList.TabIndex = 8
        Me.cbConstList.ValueMember = "code"
        '
        'ConstellationsBindingSource
        '
        Me.ConstellationsBindingSource.DataMember = "constellations"
        Me.ConstellationsBindingSource.DataSource = Me.DataSetC
        '
        'DataSetC
        '
        Me.DataSetC.DataSetName = "DataSetC"
        Me.DataSetC.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'b_find
        '
        Me.b_find.BackColor = System.Drawing.SystemColors.Control
        Me.b_find.ForeColor = System.Drawing.SystemColors.ControlText
        Me.b_find.Location = New System.Drawing.Point(261, 12)
        Me.b_find.Name = "b_find"
        Me.b_find.Size = New System.Drawing.Size(71, 30)
        Me.b_find.TabIndex = 4
        Me.b_find.TabStop = False
        Me.b_find.Text = "&Find"
        Me.ToolTip1.SetToolTip(Me.b_find, "Execute query")
        Me.b_find.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(10, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 18)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Const:"
        '
        'CmdNewSearch
        '
        Me.CmdNewSearch.BackColor = System.Drawing.SystemColors.Control
        Me.CmdNewSearch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdNewSearch.Location = New System.Drawing.Point(553, 20)
        Me.CmdNewSearch.Name = "CmdNewSearch"
        Me.CmdNewSearch.Size = New System.Drawing.Size(71, 30)
        Me.CmdNewSearch.TabIndex = 6
        Me.CmdNewSearch.TabStop = False
        Me.CmdNewSearch.Text = "&Reset"
        Me.ToolTip1.SetToolTip(Me.CmdNewSearch, "Clear all fields for a new query")
        Me.CmdNewSearch.UseVisualStyleBackColor = False
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Location = New System.Drawing.Point(559, 388)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(67, 30)
        Me.cmdClose.TabIndex = 1
        Me.cmdClose.TabStop = False
        Me.cmdClose.Text = "&Close"
        Me.ToolTip1.SetToolTip(Me.cmdClose, "Close this screen")
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'grdDataGrid2
        '
        Me.grdDataGrid2.AllowUserToAddRows = False
        Me.grdDataGrid2.AllowUserToDeleteRows = False
        Me.grdDataGrid2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdDataGrid2.Location = New System.Drawing.Point(10, 65)
        Me.grdDataGrid2.Name = "grdDataGrid2"
        Me.grdDataGrid2.Size = New System.Drawing.Size(616, 317)
        Me.grdDataGrid2.TabIndex = 17
        '
        'ConstellationsTableAdapter
        '
        Me.ConstellationsTableAdapter.ClearBeforeFill = True
        '
        'frmConstObjectsList
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(636, 448)
        Me.Controls.Add(Me.CmdNewSearch)
        Me.Controls.Add(Me.grdDataGrid2)
        Me.Controls.Add(Me.chkShowBrightStars)
        Me.Controls.Add(Me.chkShowObjectMessier)
        Me.Controls.Add(Me.chkShowObjectNGC)
        Me.Controls.Add(Me.chkShowObjectCaldwell)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmdClose)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmConstObjectsList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Constellation Objects"
        Me.Frame1.ResumeLayout(False)
        CType(Me.ConstellationsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSetC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdDataGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkShowBrightStars As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowObjectMessier As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowObjectNGC As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowObjectCaldwell As System.Windows.Forms.CheckBox
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdNewSearch As System.Windows.Forms.Button
    Friend WithEvents b_find As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents grdDataGrid2 As System.Windows.Forms.DataGridView
    Friend WithEvents cbConstList As System.Windows.Forms.ComboBox
    Friend WithEvents DataSetC As astro.DataSetC
    Friend WithEvents ConstellationsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ConstellationsTableAdapter As astro.DataSetCTableAdapters.constellationsTableAdapter
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class

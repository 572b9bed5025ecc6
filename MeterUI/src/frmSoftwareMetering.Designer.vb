<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSoftwareMetering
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSoftwareMetering))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ProgressBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tbHome = New System.Windows.Forms.TabPage()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.tbReg = New System.Windows.Forms.TabPage()
        Me.tblReg = New System.Windows.Forms.TableLayoutPanel()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.chkSuite = New System.Windows.Forms.CheckBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.lstRegApps = New System.Windows.Forms.ListView()
        Me.AppName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Manufacturer = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LicensesOwned = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.InUse = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.AuditQty = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.AppID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbUnreg = New System.Windows.Forms.TabPage()
        Me.tblNewReg = New System.Windows.Forms.TableLayoutPanel()
        Me.btnRefreshNew = New System.Windows.Forms.Button()
        Me.btnRegisterApp = New System.Windows.Forms.Button()
        Me.btnIgnore = New System.Windows.Forms.Button()
        Me.btnViewUsage = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.lstNewApps = New System.Windows.Forms.ListView()
        Me.AppName1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ProcessName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Manufacturer1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Language = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Version = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LastUsed = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.RecNo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.OriginalFilename = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbReports = New System.Windows.Forms.TabPage()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.tbSettings = New System.Windows.Forms.TabPage()
        Me.lblver = New System.Windows.Forms.Label()
        Me.btnActivate = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.chkIntersite = New System.Windows.Forms.CheckBox()
        Me.chkInvMaint = New System.Windows.Forms.CheckBox()
        Me.chkMeterMaint = New System.Windows.Forms.CheckBox()
        Me.btnMeterMaint = New System.Windows.Forms.Button()
        Me.btnInvMaint = New System.Windows.Forms.Button()
        Me.btnIntersite = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lstCost = New System.Windows.Forms.ListView()
        Me.CostName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.id = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnDel = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnMaintain = New System.Windows.Forms.Button()
        Me.chkMeter = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkAudit = New System.Windows.Forms.CheckBox()
        Me.lstAudit = New System.Windows.Forms.ListBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImportFiles = New System.Windows.Forms.Timer(Me.components)
        Me.StatusStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tbHome.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbReg.SuspendLayout()
        Me.tblReg.SuspendLayout()
        Me.tbUnreg.SuspendLayout()
        Me.tblNewReg.SuspendLayout()
        Me.tbReports.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbSettings.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ProgressBar})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 426)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(758, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "Ready"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(182, 17)
        Me.ToolStripStatusLabel1.Text = "Please select an option or menu item"
        '
        'ProgressBar
        '
        Me.ProgressBar.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(100, 16)
        Me.ProgressBar.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl1.Controls.Add(Me.tbHome)
        Me.TabControl1.Controls.Add(Me.tbReg)
        Me.TabControl1.Controls.Add(Me.tbUnreg)
        Me.TabControl1.Controls.Add(Me.tbReports)
        Me.TabControl1.Controls.Add(Me.tbSettings)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.ImageList = Me.ImageList1
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(758, 426)
        Me.TabControl1.TabIndex = 5
        '
        'tbHome
        '
        Me.tbHome.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbHome.Controls.Add(Me.Label9)
        Me.tbHome.Controls.Add(Me.Label10)
        Me.tbHome.Controls.Add(Me.Label7)
        Me.tbHome.Controls.Add(Me.Label8)
        Me.tbHome.Controls.Add(Me.Label5)
        Me.tbHome.Controls.Add(Me.Label6)
        Me.tbHome.Controls.Add(Me.Label4)
        Me.tbHome.Controls.Add(Me.Label2)
        Me.tbHome.Controls.Add(Me.PictureBox4)
        Me.tbHome.Controls.Add(Me.PictureBox3)
        Me.tbHome.Controls.Add(Me.PictureBox2)
        Me.tbHome.Controls.Add(Me.PictureBox1)
        Me.tbHome.ImageIndex = 1
        Me.tbHome.Location = New System.Drawing.Point(4, 26)
        Me.tbHome.Name = "tbHome"
        Me.tbHome.Padding = New System.Windows.Forms.Padding(3)
        Me.tbHome.Size = New System.Drawing.Size(750, 396)
        Me.tbHome.TabIndex = 0
        Me.tbHome.Text = "Home"
        Me.tbHome.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(477, 227)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(222, 60)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "Allows the setting of system settings in order to fine tune how the system operat" & _
            "es"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(477, 204)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(155, 13)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Configure System Settings"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(477, 82)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(222, 60)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Produce reports showing usage over time as well as license compliance and invento" & _
            "ry results"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(477, 59)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(82, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "View Reports"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(122, 227)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(222, 60)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Shows all applications that are not in the excluded programs list that have been d" & _
            "iscoverered running on workstations"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(122, 204)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(231, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "View All Newly Discovered Applications"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(122, 82)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(222, 60)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Shows all currently registered applications along with license usage totals"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(122, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(190, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "View All Registered Applications"
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(381, 191)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(71, 83)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 3
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(381, 44)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(71, 83)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 2
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(33, 191)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(71, 83)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(33, 44)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(71, 83)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'tbReg
        '
        Me.tbReg.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbReg.Controls.Add(Me.tblReg)
        Me.tbReg.Controls.Add(Me.lstRegApps)
        Me.tbReg.Controls.Add(Me.Label3)
        Me.tbReg.ImageIndex = 2
        Me.tbReg.Location = New System.Drawing.Point(4, 26)
        Me.tbReg.Name = "tbReg"
        Me.tbReg.Padding = New System.Windows.Forms.Padding(3)
        Me.tbReg.Size = New System.Drawing.Size(750, 396)
        Me.tbReg.TabIndex = 1
        Me.tbReg.Text = "Registered Apps"
        Me.tbReg.UseVisualStyleBackColor = True
        '
        'tblReg
        '
        Me.tblReg.ColumnCount = 5
        Me.tblReg.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 69.74249!))
        Me.tblReg.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.25751!))
        Me.tblReg.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 77.0!))
        Me.tblReg.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 72.0!))
        Me.tblReg.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 94.0!))
        Me.tblReg.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 14.0!))
        Me.tblReg.Controls.Add(Me.btnRefresh, 2, 0)
        Me.tblReg.Controls.Add(Me.Button6, 1, 0)
        Me.tblReg.Controls.Add(Me.chkSuite, 0, 0)
        Me.tblReg.Controls.Add(Me.Button5, 3, 0)
        Me.tblReg.Controls.Add(Me.Button7, 4, 0)
        Me.tblReg.Location = New System.Drawing.Point(32, 340)
        Me.tblReg.Name = "tblReg"
        Me.tblReg.RowCount = 1
        Me.tblReg.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblReg.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblReg.Size = New System.Drawing.Size(708, 28)
        Me.tblReg.TabIndex = 24
        '
        'btnRefresh
        '
        Me.btnRefresh.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnRefresh.Location = New System.Drawing.Point(467, 3)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(71, 22)
        Me.btnRefresh.TabIndex = 2
        Me.btnRefresh.Text = "Refresh"
        Me.btnRefresh.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button6.Location = New System.Drawing.Point(327, 3)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(133, 22)
        Me.Button6.TabIndex = 3
        Me.Button6.Text = "Create New Application"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'chkSuite
        '
        Me.chkSuite.AutoSize = True
        Me.chkSuite.Location = New System.Drawing.Point(3, 3)
        Me.chkSuite.Name = "chkSuite"
        Me.chkSuite.Size = New System.Drawing.Size(126, 17)
        Me.chkSuite.TabIndex = 1
        Me.chkSuite.Text = "Show Suite Elements"
        Me.chkSuite.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button5.Location = New System.Drawing.Point(544, 3)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(66, 22)
        Me.Button5.TabIndex = 4
        Me.Button5.Text = "Edit"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button7.Location = New System.Drawing.Point(616, 3)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(75, 22)
        Me.Button7.TabIndex = 5
        Me.Button7.Text = "Delete"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'lstRegApps
        '
        Me.lstRegApps.AllowColumnReorder = True
        Me.lstRegApps.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.AppName, Me.Manufacturer, Me.LicensesOwned, Me.InUse, Me.AuditQty, Me.AppID})
        Me.lstRegApps.FullRowSelect = True
        Me.lstRegApps.GridLines = True
        Me.lstRegApps.HideSelection = False
        Me.lstRegApps.Location = New System.Drawing.Point(6, 29)
        Me.lstRegApps.MultiSelect = False
        Me.lstRegApps.Name = "lstRegApps"
        Me.lstRegApps.Scrollable = True
        Me.lstRegApps.Size = New System.Drawing.Size(735, 292)
        Me.lstRegApps.TabIndex = 0
        Me.lstRegApps.UseCompatibleStateImageBehavior = False
        Me.lstRegApps.View = System.Windows.Forms.View.Details
        '
        'AppName
        '
        Me.AppName.Text = "Application Name"
        Me.AppName.Width = 382
        '
        'Manufacturer
        '
        Me.Manufacturer.Text = "Manufacturer"
        Me.Manufacturer.Width = 80
        '
        'LicensesOwned
        '
        Me.LicensesOwned.Text = "Licenses Owned"
        Me.LicensesOwned.Width = 120
        '
        'InUse
        '
        Me.InUse.Text = "Metered"
        Me.InUse.Width = 90
        '
        'AuditQty
        '
        Me.AuditQty.Text = "Audit Qty"
        '
        'AppID
        '
        Me.AppID.Width = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(118, 13)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "Registered Applications"
        '
        'tbUnreg
        '
        Me.tbUnreg.AutoScroll = True
        Me.tbUnreg.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbUnreg.Controls.Add(Me.tblNewReg)
        Me.tbUnreg.Controls.Add(Me.Label29)
        Me.tbUnreg.Controls.Add(Me.RadioButton2)
        Me.tbUnreg.Controls.Add(Me.RadioButton1)
        Me.tbUnreg.Controls.Add(Me.lstNewApps)
        Me.tbUnreg.Controls.Add(Me.Label1)
        Me.tbUnreg.ImageIndex = 3
        Me.tbUnreg.Location = New System.Drawing.Point(4, 26)
        Me.tbUnreg.Name = "tbUnreg"
        Me.tbUnreg.Padding = New System.Windows.Forms.Padding(3)
        Me.tbUnreg.Size = New System.Drawing.Size(750, 396)
        Me.tbUnreg.TabIndex = 2
        Me.tbUnreg.Text = "Discovery"
        Me.tbUnreg.UseVisualStyleBackColor = True
        '
        'tblNewReg
        '
        Me.tblNewReg.ColumnCount = 5
        Me.tblNewReg.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 46.49681!))
        Me.tblNewReg.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 53.50319!))
        Me.tblNewReg.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 116.0!))
        Me.tblNewReg.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 113.0!))
        Me.tblNewReg.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 144.0!))
        Me.tblNewReg.Controls.Add(Me.btnRefreshNew, 0, 0)
        Me.tblNewReg.Controls.Add(Me.btnRegisterApp, 4, 0)
        Me.tblNewReg.Controls.Add(Me.btnIgnore, 3, 0)
        Me.tblNewReg.Controls.Add(Me.btnViewUsage, 1, 0)
        Me.tblNewReg.Controls.Add(Me.btnDelete, 2, 0)
        Me.tblNewReg.Location = New System.Drawing.Point(214, 337)
        Me.tblNewReg.Name = "tblNewReg"
        Me.tblNewReg.RowCount = 1
        Me.tblNewReg.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblNewReg.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblNewReg.Size = New System.Drawing.Size(527, 28)
        Me.tblNewReg.TabIndex = 31
        '
        'btnRefreshNew
        '
        Me.btnRefreshNew.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnRefreshNew.Location = New System.Drawing.Point(3, 3)
        Me.btnRefreshNew.Name = "btnRefreshNew"
        Me.btnRefreshNew.Size = New System.Drawing.Size(65, 22)
        Me.btnRefreshNew.TabIndex = 1
        Me.btnRefreshNew.Text = "Refresh"
        Me.btnRefreshNew.UseVisualStyleBackColor = False
        '
        'btnRegisterApp
        '
        Me.btnRegisterApp.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnRegisterApp.Location = New System.Drawing.Point(385, 3)
        Me.btnRegisterApp.Name = "btnRegisterApp"
        Me.btnRegisterApp.Size = New System.Drawing.Size(133, 22)
        Me.btnRegisterApp.TabIndex = 5
        Me.btnRegisterApp.Text = "Register as Application"
        Me.btnRegisterApp.UseVisualStyleBackColor = False
        '
        'btnIgnore
        '
        Me.btnIgnore.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnIgnore.Location = New System.Drawing.Point(272, 3)
        Me.btnIgnore.Name = "btnIgnore"
        Me.btnIgnore.Size = New System.Drawing.Size(103, 22)
        Me.btnIgnore.TabIndex = 4
        Me.btnIgnore.Text = "Add to Ignore List"
        Me.btnIgnore.UseVisualStyleBackColor = False
        '
        'btnViewUsage
        '
        Me.btnViewUsage.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnViewUsage.Location = New System.Drawing.Point(74, 3)
        Me.btnViewUsage.Name = "btnViewUsage"
        Me.btnViewUsage.Size = New System.Drawing.Size(75, 22)
        Me.btnViewUsage.TabIndex = 2
        Me.btnViewUsage.Text = "View Usage"
        Me.btnViewUsage.UseVisualStyleBackColor = False
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnDelete.Location = New System.Drawing.Point(156, 3)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(110, 22)
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "Delete Process"
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(341, 15)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(100, 13)
        Me.Label29.TabIndex = 30
        Me.Label29.Text = "Show Applications :"
        Me.Label29.Visible = False
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RadioButton2.Enabled = False
        Me.RadioButton2.Location = New System.Drawing.Point(580, 13)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(160, 17)
        Me.RadioButton2.TabIndex = 7
        Me.RadioButton2.Text = "Installed on Machines (audit)"
        Me.RadioButton2.UseVisualStyleBackColor = False
        Me.RadioButton2.Visible = False
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(447, 13)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(127, 17)
        Me.RadioButton1.TabIndex = 6
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Being Used (metered)"
        Me.RadioButton1.UseVisualStyleBackColor = False
        Me.RadioButton1.Visible = False
        '
        'lstNewApps
        '
        Me.lstNewApps.AllowColumnReorder = True
        Me.lstNewApps.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.AppName1, Me.ProcessName, Me.Manufacturer1, Me.Language, Me.Version, Me.LastUsed, Me.RecNo, Me.OriginalFilename})
        Me.lstNewApps.FullRowSelect = True
        Me.lstNewApps.GridLines = True
        Me.lstNewApps.HideSelection = False
        Me.lstNewApps.Location = New System.Drawing.Point(6, 31)
        Me.lstNewApps.MultiSelect = False
        Me.lstNewApps.Name = "lstNewApps"
        Me.lstNewApps.Size = New System.Drawing.Size(735, 292)
        Me.lstNewApps.TabIndex = 0
        Me.lstNewApps.UseCompatibleStateImageBehavior = False
        Me.lstNewApps.View = System.Windows.Forms.View.Details
        '
        'AppName1
        '
        Me.AppName1.Text = "Application Name"
        Me.AppName1.Width = 262
        '
        'ProcessName
        '
        Me.ProcessName.Text = "Process Name"
        Me.ProcessName.Width = 100
        '
        'Manufacturer1
        '
        Me.Manufacturer1.Text = "Manufacturer"
        Me.Manufacturer1.Width = 110
        '
        'Language
        '
        Me.Language.Text = "Language"
        Me.Language.Width = 80
        '
        'Version
        '
        Me.Version.Text = "Version"
        '
        'LastUsed
        '
        Me.LastUsed.Text = "Last Used"
        Me.LastUsed.Width = 120
        '
        'RecNo
        '
        Me.RecNo.Width = 0
        '
        'OriginalFilename
        '
        Me.OriginalFilename.Width = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(153, 13)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Newly Discovered Applications"
        '
        'tbReports
        '
        Me.tbReports.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbReports.Controls.Add(Me.PictureBox9)
        Me.tbReports.Controls.Add(Me.Label20)
        Me.tbReports.Controls.Add(Me.Label21)
        Me.tbReports.Controls.Add(Me.PictureBox12)
        Me.tbReports.Controls.Add(Me.Label27)
        Me.tbReports.Controls.Add(Me.Label28)
        Me.tbReports.Controls.Add(Me.PictureBox11)
        Me.tbReports.Controls.Add(Me.Label25)
        Me.tbReports.Controls.Add(Me.Label26)
        Me.tbReports.Controls.Add(Me.PictureBox10)
        Me.tbReports.Controls.Add(Me.Label23)
        Me.tbReports.Controls.Add(Me.Label24)
        Me.tbReports.Controls.Add(Me.PictureBox8)
        Me.tbReports.Controls.Add(Me.PictureBox7)
        Me.tbReports.Controls.Add(Me.PictureBox6)
        Me.tbReports.Controls.Add(Me.Label18)
        Me.tbReports.Controls.Add(Me.Label19)
        Me.tbReports.Controls.Add(Me.Label16)
        Me.tbReports.Controls.Add(Me.Label17)
        Me.tbReports.Controls.Add(Me.Label14)
        Me.tbReports.Controls.Add(Me.Label15)
        Me.tbReports.Controls.Add(Me.Label12)
        Me.tbReports.Controls.Add(Me.Label13)
        Me.tbReports.Controls.Add(Me.PictureBox5)
        Me.tbReports.ImageIndex = 5
        Me.tbReports.Location = New System.Drawing.Point(4, 26)
        Me.tbReports.Name = "tbReports"
        Me.tbReports.Size = New System.Drawing.Size(750, 396)
        Me.tbReports.TabIndex = 3
        Me.tbReports.Text = "Reports"
        Me.tbReports.UseVisualStyleBackColor = True
        '
        'PictureBox9
        '
        Me.PictureBox9.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(401, 262)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(44, 53)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox9.TabIndex = 36
        Me.PictureBox9.TabStop = False
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(451, 275)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(222, 60)
        Me.Label20.TabIndex = 35
        Me.Label20.Text = "Shows applications launched that have been denied due to a denial policy"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(451, 262)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(131, 13)
        Me.Label21.TabIndex = 34
        Me.Label21.Text = "Launch Denial Report"
        '
        'PictureBox12
        '
        Me.PictureBox12.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox12.Image = CType(resources.GetObject("PictureBox12.Image"), System.Drawing.Image)
        Me.PictureBox12.Location = New System.Drawing.Point(401, 178)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(44, 53)
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox12.TabIndex = 33
        Me.PictureBox12.TabStop = False
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Location = New System.Drawing.Point(451, 202)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(222, 60)
        Me.Label27.TabIndex = 13
        Me.Label27.Text = "Shows licenses purchase history for each registered application"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(451, 189)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(193, 13)
        Me.Label28.TabIndex = 12
        Me.Label28.Text = "License Purchase History Report"
        '
        'PictureBox11
        '
        Me.PictureBox11.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox11.Image = CType(resources.GetObject("PictureBox11.Image"), System.Drawing.Image)
        Me.PictureBox11.Location = New System.Drawing.Point(401, 106)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(44, 53)
        Me.PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox11.TabIndex = 30
        Me.PictureBox11.TabStop = False
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Location = New System.Drawing.Point(451, 129)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(222, 60)
        Me.Label25.TabIndex = 11
        Me.Label25.Text = "Shows applications that have been installed on workstations as well as when they " & _
            "were last used and by who"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(451, 116)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(170, 13)
        Me.Label26.TabIndex = 10
        Me.Label26.Text = "Installed Applications Report"
        '
        'PictureBox10
        '
        Me.PictureBox10.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(401, 38)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(44, 53)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox10.TabIndex = 27
        Me.PictureBox10.TabStop = False
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Location = New System.Drawing.Point(451, 61)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(222, 60)
        Me.Label23.TabIndex = 9
        Me.Label23.Text = "Shows registered applications that have been used outside of your license limits"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(451, 48)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(164, 13)
        Me.Label24.TabIndex = 8
        Me.Label24.Text = "License Over Usage Report"
        '
        'PictureBox8
        '
        Me.PictureBox8.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(40, 262)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(44, 53)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox8.TabIndex = 23
        Me.PictureBox8.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(40, 189)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(44, 53)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox7.TabIndex = 22
        Me.PictureBox7.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(40, 116)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(44, 53)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox6.TabIndex = 21
        Me.PictureBox6.TabStop = False
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(90, 275)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(222, 60)
        Me.Label18.TabIndex = 7
        Me.Label18.Text = "Details usage  statistics for an individual user, workstation or cost Centre for a" & _
            "ll applications"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(90, 262)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(259, 13)
        Me.Label19.TabIndex = 6
        Me.Label19.Text = "Individual User or Cost Centre Usage Report"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(90, 202)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(222, 60)
        Me.Label16.TabIndex = 5
        Me.Label16.Text = "Details usage statistics for an individual application"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(90, 189)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(211, 13)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "Individual Application Usage Report"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(90, 129)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(222, 60)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "Shows Licenses that are owned which are not used where you may benefit from reduc" & _
            "ed license costs, training costs and maintenance fees"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(90, 116)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(177, 13)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "Potential Cost Savings Report"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(90, 61)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(222, 60)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "Shows Licenses Owned and Used for all users"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(90, 48)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(162, 13)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "License Compliance Report"
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(40, 38)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(44, 53)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 6
        Me.PictureBox5.TabStop = False
        '
        'tbSettings
        '
        Me.tbSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbSettings.Controls.Add(Me.lblver)
        Me.tbSettings.Controls.Add(Me.btnActivate)
        Me.tbSettings.Controls.Add(Me.btnSave)
        Me.tbSettings.Controls.Add(Me.GroupBox4)
        Me.tbSettings.Controls.Add(Me.GroupBox3)
        Me.tbSettings.Controls.Add(Me.GroupBox2)
        Me.tbSettings.Controls.Add(Me.GroupBox1)
        Me.tbSettings.ImageIndex = 4
        Me.tbSettings.Location = New System.Drawing.Point(4, 26)
        Me.tbSettings.Name = "tbSettings"
        Me.tbSettings.Size = New System.Drawing.Size(750, 396)
        Me.tbSettings.TabIndex = 4
        Me.tbSettings.Text = "Settings"
        Me.tbSettings.UseVisualStyleBackColor = True
        '
        'lblver
        '
        Me.lblver.AutoSize = True
        Me.lblver.Location = New System.Drawing.Point(14, 375)
        Me.lblver.Name = "lblver"
        Me.lblver.Size = New System.Drawing.Size(0, 13)
        Me.lblver.TabIndex = 17
        '
        'btnActivate
        '
        Me.btnActivate.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnActivate.Location = New System.Drawing.Point(451, 372)
        Me.btnActivate.Name = "btnActivate"
        Me.btnActivate.Size = New System.Drawing.Size(133, 23)
        Me.btnActivate.TabIndex = 15
        Me.btnActivate.Text = "Update Activation Key"
        Me.btnActivate.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnSave.Location = New System.Drawing.Point(618, 372)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(95, 23)
        Me.btnSave.TabIndex = 16
        Me.btnSave.Text = "Save Settings"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chkIntersite)
        Me.GroupBox4.Controls.Add(Me.chkInvMaint)
        Me.GroupBox4.Controls.Add(Me.chkMeterMaint)
        Me.GroupBox4.Controls.Add(Me.btnMeterMaint)
        Me.GroupBox4.Controls.Add(Me.btnInvMaint)
        Me.GroupBox4.Controls.Add(Me.btnIntersite)
        Me.GroupBox4.Location = New System.Drawing.Point(375, 186)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(361, 171)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Data Maintenance Settings"
        '
        'chkIntersite
        '
        Me.chkIntersite.AutoSize = True
        Me.chkIntersite.Location = New System.Drawing.Point(14, 120)
        Me.chkIntersite.Name = "chkIntersite"
        Me.chkIntersite.Size = New System.Drawing.Size(136, 17)
        Me.chkIntersite.TabIndex = 13
        Me.chkIntersite.Text = "Enable Intersite Sender"
        Me.chkIntersite.UseVisualStyleBackColor = True
        '
        'chkInvMaint
        '
        Me.chkInvMaint.AutoSize = True
        Me.chkInvMaint.Location = New System.Drawing.Point(14, 77)
        Me.chkInvMaint.Name = "chkInvMaint"
        Me.chkInvMaint.Size = New System.Drawing.Size(195, 17)
        Me.chkInvMaint.TabIndex = 11
        Me.chkInvMaint.Text = "Enable Inventory Maintenance Plan"
        Me.chkInvMaint.UseVisualStyleBackColor = True
        '
        'chkMeterMaint
        '
        Me.chkMeterMaint.AutoSize = True
        Me.chkMeterMaint.Location = New System.Drawing.Point(14, 35)
        Me.chkMeterMaint.Name = "chkMeterMaint"
        Me.chkMeterMaint.Size = New System.Drawing.Size(192, 17)
        Me.chkMeterMaint.TabIndex = 9
        Me.chkMeterMaint.Text = "Enable Metering Maintenance Plan"
        Me.chkMeterMaint.UseVisualStyleBackColor = True
        '
        'btnMeterMaint
        '
        Me.btnMeterMaint.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnMeterMaint.Location = New System.Drawing.Point(263, 29)
        Me.btnMeterMaint.Name = "btnMeterMaint"
        Me.btnMeterMaint.Size = New System.Drawing.Size(75, 23)
        Me.btnMeterMaint.TabIndex = 10
        Me.btnMeterMaint.Text = "Manage"
        Me.btnMeterMaint.UseVisualStyleBackColor = False
        '
        'btnInvMaint
        '
        Me.btnInvMaint.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnInvMaint.Location = New System.Drawing.Point(263, 73)
        Me.btnInvMaint.Name = "btnInvMaint"
        Me.btnInvMaint.Size = New System.Drawing.Size(75, 23)
        Me.btnInvMaint.TabIndex = 12
        Me.btnInvMaint.Text = "Manage"
        Me.btnInvMaint.UseVisualStyleBackColor = False
        '
        'btnIntersite
        '
        Me.btnIntersite.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnIntersite.Location = New System.Drawing.Point(263, 116)
        Me.btnIntersite.Name = "btnIntersite"
        Me.btnIntersite.Size = New System.Drawing.Size(75, 23)
        Me.btnIntersite.TabIndex = 14
        Me.btnIntersite.Text = "Manage"
        Me.btnIntersite.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lstCost)
        Me.GroupBox3.Controls.Add(Me.btnNew)
        Me.GroupBox3.Controls.Add(Me.btnDel)
        Me.GroupBox3.Controls.Add(Me.btnEdit)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 186)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(361, 171)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Cost Centres"
        '
        'lstCost
        '
        Me.lstCost.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CostName, Me.id})
        Me.lstCost.GridLines = True
        Me.lstCost.HideSelection = False
        Me.lstCost.Location = New System.Drawing.Point(123, 35)
        Me.lstCost.MultiSelect = False
        Me.lstCost.Name = "lstCost"
        Me.lstCost.Size = New System.Drawing.Size(121, 108)
        Me.lstCost.TabIndex = 5
        Me.lstCost.UseCompatibleStateImageBehavior = False
        Me.lstCost.View = System.Windows.Forms.View.List
        '
        'CostName
        '
        Me.CostName.Text = "Cost Centre Name"
        Me.CostName.Width = 150
        '
        'id
        '
        Me.id.Text = "id"
        Me.id.Width = 0
        '
        'btnNew
        '
        Me.btnNew.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnNew.Location = New System.Drawing.Point(263, 35)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(75, 23)
        Me.btnNew.TabIndex = 6
        Me.btnNew.Text = "New"
        Me.btnNew.UseVisualStyleBackColor = False
        '
        'btnDel
        '
        Me.btnDel.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnDel.Location = New System.Drawing.Point(263, 120)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(75, 23)
        Me.btnDel.TabIndex = 8
        Me.btnDel.Text = "Delete"
        Me.btnDel.UseVisualStyleBackColor = False
        '
        'btnEdit
        '
        Me.btnEdit.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnEdit.Location = New System.Drawing.Point(263, 77)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnEdit.TabIndex = 7
        Me.btnEdit.Text = "Edit"
        Me.btnEdit.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(11, 35)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(106, 13)
        Me.Label22.TabIndex = 2
        Me.Label22.Text = "Current Cost Centre's"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.btnMaintain)
        Me.GroupBox2.Controls.Add(Me.chkMeter)
        Me.GroupBox2.Location = New System.Drawing.Point(375, 9)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(361, 171)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Metering Settings"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button1.Location = New System.Drawing.Point(14, 112)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(109, 23)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Push Install Clients"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'btnMaintain
        '
        Me.btnMaintain.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnMaintain.Location = New System.Drawing.Point(14, 63)
        Me.btnMaintain.Name = "btnMaintain"
        Me.btnMaintain.Size = New System.Drawing.Size(109, 23)
        Me.btnMaintain.TabIndex = 3
        Me.btnMaintain.Text = "Maintain Ignore List"
        Me.btnMaintain.UseVisualStyleBackColor = False
        '
        'chkMeter
        '
        Me.chkMeter.AutoSize = True
        Me.chkMeter.Location = New System.Drawing.Point(14, 30)
        Me.chkMeter.Name = "chkMeter"
        Me.chkMeter.Size = New System.Drawing.Size(109, 17)
        Me.chkMeter.TabIndex = 2
        Me.chkMeter.Text = "Metering Enabled"
        Me.chkMeter.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkAudit)
        Me.GroupBox1.Controls.Add(Me.lstAudit)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(361, 171)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Audit Settings"
        '
        'chkAudit
        '
        Me.chkAudit.AutoSize = True
        Me.chkAudit.Location = New System.Drawing.Point(14, 30)
        Me.chkAudit.Name = "chkAudit"
        Me.chkAudit.Size = New System.Drawing.Size(92, 17)
        Me.chkAudit.TabIndex = 0
        Me.chkAudit.Text = "Audit Enabled"
        Me.chkAudit.UseVisualStyleBackColor = True
        '
        'lstAudit
        '
        Me.lstAudit.FormattingEnabled = True
        Me.lstAudit.Location = New System.Drawing.Point(121, 66)
        Me.lstAudit.Name = "lstAudit"
        Me.lstAudit.Size = New System.Drawing.Size(121, 95)
        Me.lstAudit.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(11, 63)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(69, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Audit Interval"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "user.gif")
        Me.ImageList1.Images.SetKeyName(1, "netprof.dll_I0bbe_0409.png")
        Me.ImageList1.Images.SetKeyName(2, "oobefldr.dll_I0001_0409.png")
        Me.ImageList1.Images.SetKeyName(3, "oobefldr.dll_S0_0409.png")
        Me.ImageList1.Images.SetKeyName(4, "wbemtest.exe_SIDI_ICON1_0409.png")
        Me.ImageList1.Images.SetKeyName(5, "wordpad.exe_I009a_0409.png")
        Me.ImageList1.Images.SetKeyName(6, "appwiz.cpl_I05dc_0409.png")
        Me.ImageList1.Images.SetKeyName(7, "imageres.dll_I0013_0409.png")
        '
        'ImportFiles
        '
        Me.ImportFiles.Interval = 10000
        '
        'frmSoftwareMetering
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.MenuBar
        Me.ClientSize = New System.Drawing.Size(758, 448)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Name = "frmSoftwareMetering"
        Me.Text = "Welvelia Enterprise Meter"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.tbHome.ResumeLayout(False)
        Me.tbHome.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbReg.ResumeLayout(False)
        Me.tbReg.PerformLayout()
        Me.tblReg.ResumeLayout(False)
        Me.tblReg.PerformLayout()
        Me.tbUnreg.ResumeLayout(False)
        Me.tbUnreg.PerformLayout()
        Me.tblNewReg.ResumeLayout(False)
        Me.tbReports.ResumeLayout(False)
        Me.tbReports.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbSettings.ResumeLayout(False)
        Me.tbSettings.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddNewApp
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.fmeApp = New System.Windows.Forms.GroupBox
        Me.btnShowSuite = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmbSuite = New System.Windows.Forms.ComboBox
        Me.lblLic = New System.Windows.Forms.Label
        Me.txtMan = New System.Windows.Forms.TextBox
        Me.txtAppName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblAppName = New System.Windows.Forms.Label
        Me.btnMaintain = New System.Windows.Forms.Button
        Me.fmeMeter = New System.Windows.Forms.GroupBox
        Me.txtLang = New System.Windows.Forms.TextBox
        Me.txtOrig = New System.Windows.Forms.TextBox
        Me.txtVer = New System.Windows.Forms.TextBox
        Me.txtProcName = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.fmeInv = New System.Windows.Forms.GroupBox
        Me.btnDetails = New System.Windows.Forms.Button
        Me.cmbInv = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnSettings = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblHours = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.rdoProcName = New System.Windows.Forms.RadioButton
        Me.rdoOrig = New System.Windows.Forms.RadioButton
        Me.TableLayoutPanel1.SuspendLayout()
        Me.fmeApp.SuspendLayout()
        Me.fmeMeter.SuspendLayout()
        Me.fmeInv.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnOK, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCancel, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(390, 627)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnOK.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnOK.Location = New System.Drawing.Point(3, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(67, 23)
        Me.btnOK.TabIndex = 13
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(76, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(67, 23)
        Me.btnCancel.TabIndex = 14
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'fmeApp
        '
        Me.fmeApp.Controls.Add(Me.btnShowSuite)
        Me.fmeApp.Controls.Add(Me.Label8)
        Me.fmeApp.Controls.Add(Me.cmbSuite)
        Me.fmeApp.Controls.Add(Me.lblLic)
        Me.fmeApp.Controls.Add(Me.txtMan)
        Me.fmeApp.Controls.Add(Me.txtAppName)
        Me.fmeApp.Controls.Add(Me.Label2)
        Me.fmeApp.Controls.Add(Me.Label1)
        Me.fmeApp.Controls.Add(Me.lblAppName)
        Me.fmeApp.Controls.Add(Me.btnMaintain)
        Me.fmeApp.Location = New System.Drawing.Point(12, 12)
        Me.fmeApp.Name = "fmeApp"
        Me.fmeApp.Size = New System.Drawing.Size(524, 205)
        Me.fmeApp.TabIndex = 8
        Me.fmeApp.TabStop = False
        Me.fmeApp.Text = "Application Details"
        '
        'btnShowSuite
        '
        Me.btnShowSuite.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnShowSuite.Location = New System.Drawing.Point(367, 169)
        Me.btnShowSuite.Name = "btnShowSuite"
        Me.btnShowSuite.Size = New System.Drawing.Size(129, 23)
        Me.btnShowSuite.TabIndex = 5
        Me.btnShowSuite.Text = "Show Suite Members"
        Me.btnShowSuite.UseVisualStyleBackColor = False
        Me.btnShowSuite.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(20, 145)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(135, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "This app is part of this suite"
        '
        'cmbSuite
        '
        Me.cmbSuite.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSuite.FormattingEnabled = True
        Me.cmbSuite.Location = New System.Drawing.Point(161, 142)
        Me.cmbSuite.Name = "cmbSuite"
        Me.cmbSuite.Size = New System.Drawing.Size(335, 21)
        Me.cmbSuite.TabIndex = 4
        '
        'lblLic
        '
        Me.lblLic.BackColor = System.Drawing.SystemColors.Window
        Me.lblLic.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLic.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.lblLic.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblLic.Location = New System.Drawing.Point(129, 102)
        Me.lblLic.Name = "lblLic"
        Me.lblLic.Size = New System.Drawing.Size(50, 20)
        Me.lblLic.TabIndex = 2
        '
        'txtMan
        '
        Me.txtMan.Location = New System.Drawing.Point(129, 67)
        Me.txtMan.MaxLength = 255
        Me.txtMan.Name = "txtMan"
        Me.txtMan.Size = New System.Drawing.Size(315, 20)
        Me.txtMan.TabIndex = 1
        '
        'txtAppName
        '
        Me.txtAppName.Location = New System.Drawing.Point(129, 31)
        Me.txtAppName.MaxLength = 255
        Me.txtAppName.Name = "txtAppName"
        Me.txtAppName.Size = New System.Drawing.Size(315, 20)
        Me.txtAppName.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 107)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Licenses Owned"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 70)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Manufacturer"
        '
        'lblAppName
        '
        Me.lblAppName.AutoSize = True
        Me.lblAppName.Location = New System.Drawing.Point(20, 34)
        Me.lblAppName.Name = "lblAppName"
        Me.lblAppName.Size = New System.Drawing.Size(90, 13)
        Me.lblAppName.TabIndex = 6
        Me.lblAppName.Text = "Application Name"
        '
        'btnMaintain
        '
        Me.btnMaintain.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnMaintain.Location = New System.Drawing.Point(229, 102)
        Me.btnMaintain.Name = "btnMaintain"
        Me.btnMaintain.Size = New System.Drawing.Size(129, 23)
        Me.btnMaintain.TabIndex = 3
        Me.btnMaintain.Text = "Maintain Purchases"
        Me.btnMaintain.UseVisualStyleBackColor = False
        '
        'fmeMeter
        '
        Me.fmeMeter.Controls.Add(Me.rdoOrig)
        Me.fmeMeter.Controls.Add(Me.rdoProcName)
        Me.fmeMeter.Controls.Add(Me.Label10)
        Me.fmeMeter.Controls.Add(Me.txtLang)
        Me.fmeMeter.Controls.Add(Me.txtOrig)
        Me.fmeMeter.Controls.Add(Me.txtVer)
        Me.fmeMeter.Controls.Add(Me.txtProcName)
        Me.fmeMeter.Controls.Add(Me.Label6)
        Me.fmeMeter.Controls.Add(Me.Label5)
        Me.fmeMeter.Controls.Add(Me.Label4)
        Me.fmeMeter.Controls.Add(Me.Label3)
        Me.fmeMeter.Location = New System.Drawing.Point(12, 240)
        Me.fmeMeter.Name = "fmeMeter"
        Me.fmeMeter.Size = New System.Drawing.Size(524, 139)
        Me.fmeMeter.TabIndex = 9
        Me.fmeMeter.TabStop = False
        Me.fmeMeter.Text = "Meter Recognition Details"
        '
        'txtLang
        '
        Me.txtLang.Location = New System.Drawing.Point(396, 100)
        Me.txtLang.Name = "txtLang"
        Me.txtLang.Size = New System.Drawing.Size(100, 20)
        Me.txtLang.TabIndex = 9
        '
        'txtOrig
        '
        Me.txtOrig.Location = New System.Drawing.Point(396, 65)
        Me.txtOrig.Name = "txtOrig"
        Me.txtOrig.Size = New System.Drawing.Size(100, 20)
        Me.txtOrig.TabIndex = 7
        '
        'txtVer
        '
        Me.txtVer.Location = New System.Drawing.Point(129, 100)
        Me.txtVer.Name = "txtVer"
        Me.txtVer.Size = New System.Drawing.Size(100, 20)
        Me.txtVer.TabIndex = 8
        '
        'txtProcName
        '
        Me.txtProcName.Location = New System.Drawing.Point(129, 66)
        Me.txtProcName.Name = "txtProcName"
        Me.txtProcName.Size = New System.Drawing.Size(100, 20)
        Me.txtProcName.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(266, 68)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(92, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Original File Name"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 69)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Process Name"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 103)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Version"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(266, 103)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Language"
        '
        'fmeInv
        '
        Me.fmeInv.Controls.Add(Me.btnDetails)
        Me.fmeInv.Controls.Add(Me.cmbInv)
        Me.fmeInv.Controls.Add(Me.Label7)
        Me.fmeInv.Location = New System.Drawing.Point(12, 396)
        Me.fmeInv.Name = "fmeInv"
        Me.fmeInv.Size = New System.Drawing.Size(524, 100)
        Me.fmeInv.TabIndex = 10
        Me.fmeInv.TabStop = False
        Me.fmeInv.Text = "Audit Recognition Details"
        '
        'btnDetails
        '
        Me.btnDetails.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnDetails.Location = New System.Drawing.Point(433, 59)
        Me.btnDetails.Name = "btnDetails"
        Me.btnDetails.Size = New System.Drawing.Size(75, 23)
        Me.btnDetails.TabIndex = 11
        Me.btnDetails.Text = "Details"
        Me.btnDetails.UseVisualStyleBackColor = False
        '
        'cmbInv
        '
        Me.cmbInv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInv.FormattingEnabled = True
        Me.cmbInv.Location = New System.Drawing.Point(26, 61)
        Me.cmbInv.Name = "cmbInv"
        Me.cmbInv.Size = New System.Drawing.Size(391, 21)
        Me.cmbInv.TabIndex = 10
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(23, 29)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(132, 13)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Installed Application Name"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnSettings)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 511)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(524, 100)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Launch Messages and Denial"
        '
        'btnSettings
        '
        Me.btnSettings.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnSettings.Location = New System.Drawing.Point(433, 48)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.Size = New System.Drawing.Size(75, 23)
        Me.btnSettings.TabIndex = 12
        Me.btnSettings.Text = "Settings"
        Me.btnSettings.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(23, 40)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(368, 31)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Set a message to be displayed when this application is launched and set any acces" & _
            "s restrictions"
        '
        'lblHours
        '
        Me.lblHours.AutoSize = True
        Me.lblHours.Location = New System.Drawing.Point(74, 702)
        Me.lblHours.Name = "lblHours"
        Me.lblHours.Size = New System.Drawing.Size(0, 13)
        Me.lblHours.TabIndex = 12
        Me.lblHours.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(180, 30)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(55, 13)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "Meter By :"
        '
        'rdoProcName
        '
        Me.rdoProcName.AutoSize = True
        Me.rdoProcName.Checked = True
        Me.rdoProcName.Location = New System.Drawing.Point(258, 28)
        Me.rdoProcName.Name = "rdoProcName"
        Me.rdoProcName.Size = New System.Drawing.Size(63, 17)
        Me.rdoProcName.TabIndex = 13
        Me.rdoProcName.TabStop = True
        Me.rdoProcName.Text = "Process"
        Me.rdoProcName.UseVisualStyleBackColor = True
        '
        'rdoOrig
        '
        Me.rdoOrig.AutoSize = True
        Me.rdoOrig.Location = New System.Drawing.Point(367, 28)
        Me.rdoOrig.Name = "rdoOrig"
        Me.rdoOrig.Size = New System.Drawing.Size(110, 17)
        Me.rdoOrig.TabIndex = 14
        Me.rdoOrig.TabStop = True
        Me.rdoOrig.Text = "Original File Name"
        Me.rdoOrig.UseVisualStyleBackColor = True
        '
        'frmAddNewApp
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(554, 668)
        Me.Controls.Add(Me.lblHours)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.fmeInv)
        Me.Controls.Add(Me.fmeMeter)
        Me.Controls.Add(Me.fmeApp)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddNewApp"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Register Application"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.fmeApp.ResumeLayout(False)
        Me.fmeApp.PerformLayout()
        Me.fmeMeter.ResumeLayout(False)
        Me.fmeMeter.PerformLayout()
        Me.fmeInv.ResumeLayout(False)
        Me.fmeInv.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents fmeApp As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblAppName As System.Windows.Forms.Label
    Friend WithEvents btnMaintain As System.Windows.Forms.Button
    Friend WithEvents fmeMeter As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtMan As System.Windows.Forms.TextBox
    Friend WithEvents txtAppName As System.Windows.Forms.TextBox
    Friend WithEvents txtLang As System.Windows.Forms.TextBox
    Friend WithEvents txtOrig As System.Windows.Forms.TextBox
    Friend WithEvents txtVer As System.Windows.Forms.TextBox
    Friend WithEvents txtProcName As System.Windows.Forms.TextBox
    Friend WithEvents fmeInv As System.Windows.Forms.GroupBox
    Friend WithEvents btnDetails As System.Windows.Forms.Button
    Friend WithEvents cmbInv As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblLic As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbSuite As System.Windows.Forms.ComboBox
    Friend WithEvents btnShowSuite As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSettings As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblHours As System.Windows.Forms.Label
    Friend WithEvents rdoOrig As System.Windows.Forms.RadioButton
    Friend WithEvents rdoProcName As System.Windows.Forms.RadioButton
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class

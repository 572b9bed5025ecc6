<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFinalSetup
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
    Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents UsernameLabel As System.Windows.Forms.Label
    Friend WithEvents PasswordLabel As System.Windows.Forms.Label
    Friend WithEvents txtDBAdminUsername As System.Windows.Forms.TextBox
    Friend WithEvents txtDBAdminPassword As System.Windows.Forms.TextBox
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents Cancel As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFinalSetup))
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox
        Me.UsernameLabel = New System.Windows.Forms.Label
        Me.PasswordLabel = New System.Windows.Forms.Label
        Me.txtDBAdminUsername = New System.Windows.Forms.TextBox
        Me.txtDBAdminPassword = New System.Windows.Forms.TextBox
        Me.OK = New System.Windows.Forms.Button
        Me.Cancel = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtDBPath = New System.Windows.Forms.TextBox
        Me.rdoDB = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.rdoDB2 = New System.Windows.Forms.RadioButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtDBServer = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblexpress = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.Image = CType(resources.GetObject("LogoPictureBox.Image"), System.Drawing.Image)
        Me.LogoPictureBox.Location = New System.Drawing.Point(0, 0)
        Me.LogoPictureBox.Name = "LogoPictureBox"
        Me.LogoPictureBox.Size = New System.Drawing.Size(165, 193)
        Me.LogoPictureBox.TabIndex = 0
        Me.LogoPictureBox.TabStop = False
        '
        'UsernameLabel
        '
        Me.UsernameLabel.Location = New System.Drawing.Point(181, 340)
        Me.UsernameLabel.Name = "UsernameLabel"
        Me.UsernameLabel.Size = New System.Drawing.Size(220, 23)
        Me.UsernameLabel.TabIndex = 0
        Me.UsernameLabel.Text = "DB Admin &User name"
        Me.UsernameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PasswordLabel
        '
        Me.PasswordLabel.Location = New System.Drawing.Point(181, 397)
        Me.PasswordLabel.Name = "PasswordLabel"
        Me.PasswordLabel.Size = New System.Drawing.Size(220, 23)
        Me.PasswordLabel.TabIndex = 2
        Me.PasswordLabel.Text = "DB Admin &Password"
        Me.PasswordLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDBAdminUsername
        '
        Me.txtDBAdminUsername.Location = New System.Drawing.Point(183, 360)
        Me.txtDBAdminUsername.Name = "txtDBAdminUsername"
        Me.txtDBAdminUsername.Size = New System.Drawing.Size(220, 20)
        Me.txtDBAdminUsername.TabIndex = 1
        '
        'txtDBAdminPassword
        '
        Me.txtDBAdminPassword.Location = New System.Drawing.Point(183, 417)
        Me.txtDBAdminPassword.Name = "txtDBAdminPassword"
        Me.txtDBAdminPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtDBAdminPassword.Size = New System.Drawing.Size(220, 20)
        Me.txtDBAdminPassword.TabIndex = 3
        '
        'OK
        '
        Me.OK.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.OK.Location = New System.Drawing.Point(206, 471)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(94, 23)
        Me.OK.TabIndex = 4
        Me.OK.Text = "&OK"
        Me.OK.UseVisualStyleBackColor = False
        '
        'Cancel
        '
        Me.Cancel.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel.Location = New System.Drawing.Point(309, 471)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(94, 23)
        Me.Cancel.TabIndex = 5
        Me.Cancel.Text = "E&xit"
        Me.Cancel.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(179, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(219, 64)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Your Metering and Inventory Application is nearly ready for use.  To finalise in" & _
            "stallation please complete the settings below to configure the database for firs" & _
            "t time use :"
        '
        'txtDBPath
        '
        Me.txtDBPath.Location = New System.Drawing.Point(183, 257)
        Me.txtDBPath.Name = "txtDBPath"
        Me.txtDBPath.Size = New System.Drawing.Size(220, 20)
        Me.txtDBPath.TabIndex = 7
        '
        'rdoDB
        '
        Me.rdoDB.AutoSize = True
        Me.rdoDB.Checked = True
        Me.rdoDB.Location = New System.Drawing.Point(236, 111)
        Me.rdoDB.Name = "rdoDB"
        Me.rdoDB.Size = New System.Drawing.Size(86, 17)
        Me.rdoDB.TabIndex = 9
        Me.rdoDB.TabStop = True
        Me.rdoDB.Text = "SQLExpress "
        Me.rdoDB.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(179, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(221, 35)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Please choose which Database you would like to use :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rdoDB2
        '
        Me.rdoDB2.AutoSize = True
        Me.rdoDB2.Location = New System.Drawing.Point(236, 144)
        Me.rdoDB2.Name = "rdoDB2"
        Me.rdoDB2.Size = New System.Drawing.Size(146, 17)
        Me.rdoDB2.TabIndex = 11
        Me.rdoDB2.Text = "SQL Server 2005 or 2008"
        Me.rdoDB2.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(182, 179)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(220, 23)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Database Server Name"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDBServer
        '
        Me.txtDBServer.Location = New System.Drawing.Point(182, 205)
        Me.txtDBServer.Name = "txtDBServer"
        Me.txtDBServer.Size = New System.Drawing.Size(220, 20)
        Me.txtDBServer.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(182, 241)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(151, 13)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Database Path on SQL Server"
        '
        'lblexpress
        '
        Me.lblexpress.Location = New System.Drawing.Point(179, 184)
        Me.lblexpress.Name = "lblexpress"
        Me.lblexpress.Size = New System.Drawing.Size(253, 275)
        Me.lblexpress.TabIndex = 15
        Me.lblexpress.Text = resources.GetString("lblexpress.Text")
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(181, 296)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(215, 44)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "If you use a trusted connection to access your SQL server then please leave the u" & _
            "sername and password below blank"
        '
        'frmFinalSetup
        '
        Me.AcceptButton = Me.OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CancelButton = Me.Cancel
        Me.ClientSize = New System.Drawing.Size(436, 518)
        Me.Controls.Add(Me.lblexpress)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtDBServer)
        Me.Controls.Add(Me.rdoDB2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.rdoDB)
        Me.Controls.Add(Me.txtDBPath)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.txtDBAdminPassword)
        Me.Controls.Add(Me.txtDBAdminUsername)
        Me.Controls.Add(Me.PasswordLabel)
        Me.Controls.Add(Me.UsernameLabel)
        Me.Controls.Add(Me.LogoPictureBox)
        Me.Controls.Add(Me.Label5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFinalSetup"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Finalise Setup"
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDBPath As System.Windows.Forms.TextBox
    Friend WithEvents rdoDB As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents rdoDB2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDBServer As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblexpress As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label

End Class

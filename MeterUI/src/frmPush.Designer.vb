<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPush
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
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.DirectorySearcher1 = New System.DirectoryServices.DirectorySearcher
        Me.lstNotInstalled = New System.Windows.Forms.ListView
        Me.NotInstalledComputerName = New System.Windows.Forms.ColumnHeader
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnPush = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtDomain = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.lblTotalInstalled = New System.Windows.Forms.Label
        Me.lblTotalNotInstalled = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lstInstalled = New System.Windows.Forms.ListView
        Me.CompName = New System.Windows.Forms.ColumnHeader
        Me.InsDate = New System.Windows.Forms.ColumnHeader
        Me.Version = New System.Windows.Forms.ColumnHeader
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(266, 577)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 5
        Me.OK_Button.Text = "OK"
        Me.OK_Button.UseVisualStyleBackColor = False
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 6
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = False
        '
        'DirectorySearcher1
        '
        Me.DirectorySearcher1.ClientTimeout = System.TimeSpan.Parse("-00:00:01")
        Me.DirectorySearcher1.ServerPageTimeLimit = System.TimeSpan.Parse("-00:00:01")
        Me.DirectorySearcher1.ServerTimeLimit = System.TimeSpan.Parse("-00:00:01")
        '
        'lstNotInstalled
        '
        Me.lstNotInstalled.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.NotInstalledComputerName})
        Me.lstNotInstalled.FullRowSelect = True
        Me.lstNotInstalled.GridLines = True
        Me.lstNotInstalled.Location = New System.Drawing.Point(33, 333)
        Me.lstNotInstalled.Name = "lstNotInstalled"
        Me.lstNotInstalled.Size = New System.Drawing.Size(362, 194)
        Me.lstNotInstalled.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lstNotInstalled.TabIndex = 3
        Me.lstNotInstalled.UseCompatibleStateImageBehavior = False
        Me.lstNotInstalled.View = System.Windows.Forms.View.Details
        '
        'NotInstalledComputerName
        '
        Me.NotInstalledComputerName.Text = "Computer Name"
        Me.NotInstalledComputerName.Width = 500
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(30, 87)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(280, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "List of Computers with the Enterprise Meter Agent installed"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(30, 317)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(295, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "List of Computers without the Enterprise Meter Agent installed"
        '
        'btnPush
        '
        Me.btnPush.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnPush.Location = New System.Drawing.Point(33, 536)
        Me.btnPush.Name = "btnPush"
        Me.btnPush.Size = New System.Drawing.Size(120, 23)
        Me.btnPush.TabIndex = 4
        Me.btnPush.Text = "Push Install Client"
        Me.btnPush.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(30, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(256, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Active Directory Domain Name To Detect Computers" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'txtDomain
        '
        Me.txtDomain.Location = New System.Drawing.Point(33, 36)
        Me.txtDomain.MaxLength = 1000
        Me.txtDomain.Name = "txtDomain"
        Me.txtDomain.Size = New System.Drawing.Size(277, 20)
        Me.txtDomain.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button1.Location = New System.Drawing.Point(316, 36)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(79, 24)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Get List"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'lblTotalInstalled
        '
        Me.lblTotalInstalled.AutoSize = True
        Me.lblTotalInstalled.Location = New System.Drawing.Point(231, 290)
        Me.lblTotalInstalled.Name = "lblTotalInstalled"
        Me.lblTotalInstalled.Size = New System.Drawing.Size(0, 13)
        Me.lblTotalInstalled.TabIndex = 9
        '
        'lblTotalNotInstalled
        '
        Me.lblTotalNotInstalled.AutoSize = True
        Me.lblTotalNotInstalled.Location = New System.Drawing.Point(231, 541)
        Me.lblTotalNotInstalled.Name = "lblTotalNotInstalled"
        Me.lblTotalNotInstalled.Size = New System.Drawing.Size(0, 13)
        Me.lblTotalNotInstalled.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(30, 59)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Connecting to"
        '
        'lstInstalled
        '
        Me.lstInstalled.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CompName, Me.InsDate, Me.Version})
        Me.lstInstalled.FullRowSelect = True
        Me.lstInstalled.Location = New System.Drawing.Point(33, 114)
        Me.lstInstalled.MultiSelect = False
        Me.lstInstalled.Name = "lstInstalled"
        Me.lstInstalled.Size = New System.Drawing.Size(362, 173)
        Me.lstInstalled.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lstInstalled.TabIndex = 2
        Me.lstInstalled.UseCompatibleStateImageBehavior = False
        Me.lstInstalled.View = System.Windows.Forms.View.Details
        '
        'CompName
        '
        Me.CompName.Text = "Computer Name"
        Me.CompName.Width = 200
        '
        'InsDate
        '
        Me.InsDate.Text = "Install Date"
        Me.InsDate.Width = 100
        '
        'Version
        '
        Me.Version.Text = "Version"
        '
        'frmPush
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(424, 618)
        Me.Controls.Add(Me.lstInstalled)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblTotalNotInstalled)
        Me.Controls.Add(Me.lblTotalInstalled)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txtDomain)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnPush)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lstNotInstalled)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPush"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Push Client Install to Selected Computers"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents DirectorySearcher1 As System.DirectoryServices.DirectorySearcher
    Friend WithEvents lstNotInstalled As System.Windows.Forms.ListView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents NotInstalledComputerName As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnPush As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDomain As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lblTotalInstalled As System.Windows.Forms.Label
    Friend WithEvents lblTotalNotInstalled As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lstInstalled As System.Windows.Forms.ListView
    Friend WithEvents CompName As System.Windows.Forms.ColumnHeader
    Friend WithEvents InsDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents Version As System.Windows.Forms.ColumnHeader

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDenial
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.txtMessage = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rdoNever = New System.Windows.Forms.RadioButton()
        Me.rdoAlways = New System.Windows.Forms.RadioButton()
        Me.rdoTimes = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.sun1 = New System.Windows.Forms.NumericUpDown()
        Me.Sun2 = New System.Windows.Forms.NumericUpDown()
        Me.Mon2 = New System.Windows.Forms.NumericUpDown()
        Me.Mon1 = New System.Windows.Forms.NumericUpDown()
        Me.tue2 = New System.Windows.Forms.NumericUpDown()
        Me.Tue1 = New System.Windows.Forms.NumericUpDown()
        Me.Wed2 = New System.Windows.Forms.NumericUpDown()
        Me.Wed1 = New System.Windows.Forms.NumericUpDown()
        Me.Thu2 = New System.Windows.Forms.NumericUpDown()
        Me.Thu1 = New System.Windows.Forms.NumericUpDown()
        Me.Fri2 = New System.Windows.Forms.NumericUpDown()
        Me.Fri1 = New System.Windows.Forms.NumericUpDown()
        Me.Sat2 = New System.Windows.Forms.NumericUpDown()
        Me.Sat1 = New System.Windows.Forms.NumericUpDown()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.sun1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sun2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mon2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mon1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tue2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tue1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Wed2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Wed1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Thu2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Thu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fri2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fri1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sat2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sat1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(301, 370)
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
        Me.OK_Button.TabIndex = 18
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
        Me.Cancel_Button.TabIndex = 19
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = False
        '
        'txtMessage
        '
        Me.txtMessage.Location = New System.Drawing.Point(39, 333)
        Me.txtMessage.MaxLength = 1024
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.Size = New System.Drawing.Size(373, 20)
        Me.txtMessage.TabIndex = 17
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(36, 317)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(331, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "User Message (presented to users when they launch this application)"
        '
        'rdoNever
        '
        Me.rdoNever.AutoSize = True
        Me.rdoNever.Location = New System.Drawing.Point(39, 28)
        Me.rdoNever.Name = "rdoNever"
        Me.rdoNever.Size = New System.Drawing.Size(120, 17)
        Me.rdoNever.TabIndex = 0
        Me.rdoNever.TabStop = True
        Me.rdoNever.Text = "Never Deny Access"
        Me.rdoNever.UseVisualStyleBackColor = True
        '
        'rdoAlways
        '
        Me.rdoAlways.AutoSize = True
        Me.rdoAlways.Location = New System.Drawing.Point(39, 52)
        Me.rdoAlways.Name = "rdoAlways"
        Me.rdoAlways.Size = New System.Drawing.Size(124, 17)
        Me.rdoAlways.TabIndex = 1
        Me.rdoAlways.TabStop = True
        Me.rdoAlways.Text = "Always Deny Access"
        Me.rdoAlways.UseVisualStyleBackColor = True
        '
        'rdoTimes
        '
        Me.rdoTimes.AutoSize = True
        Me.rdoTimes.Location = New System.Drawing.Point(39, 76)
        Me.rdoTimes.Name = "rdoTimes"
        Me.rdoTimes.Size = New System.Drawing.Size(188, 17)
        Me.rdoTimes.TabIndex = 2
        Me.rdoTimes.TabStop = True
        Me.rdoTimes.Text = "Deny Access between these times"
        Me.rdoTimes.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(68, 109)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Sunday"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(68, 137)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Monday"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(68, 163)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Tuesday"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(68, 191)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Wednesday"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(68, 217)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(51, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Thursday"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(68, 243)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 13)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Friday"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(68, 269)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(49, 13)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Saturday"
        '
        'sun1
        '
        Me.sun1.DecimalPlaces = 2
        Me.sun1.Location = New System.Drawing.Point(173, 109)
        Me.sun1.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.sun1.Name = "sun1"
        Me.sun1.Size = New System.Drawing.Size(43, 20)
        Me.sun1.TabIndex = 3
        Me.sun1.Value = New Decimal(New Integer() {9, 0, 0, 0})
        '
        'Sun2
        '
        Me.Sun2.DecimalPlaces = 2
        Me.Sun2.Location = New System.Drawing.Point(247, 109)
        Me.Sun2.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.Sun2.Name = "Sun2"
        Me.Sun2.Size = New System.Drawing.Size(49, 20)
        Me.Sun2.TabIndex = 4
        Me.Sun2.Value = New Decimal(New Integer() {17, 0, 0, 0})
        '
        'Mon2
        '
        Me.Mon2.DecimalPlaces = 2
        Me.Mon2.Location = New System.Drawing.Point(247, 135)
        Me.Mon2.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.Mon2.Name = "Mon2"
        Me.Mon2.Size = New System.Drawing.Size(49, 20)
        Me.Mon2.TabIndex = 6
        Me.Mon2.Value = New Decimal(New Integer() {17, 0, 0, 0})
        '
        'Mon1
        '
        Me.Mon1.DecimalPlaces = 2
        Me.Mon1.Location = New System.Drawing.Point(173, 135)
        Me.Mon1.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.Mon1.Name = "Mon1"
        Me.Mon1.Size = New System.Drawing.Size(43, 20)
        Me.Mon1.TabIndex = 5
        Me.Mon1.Value = New Decimal(New Integer() {9, 0, 0, 0})
        '
        'tue2
        '
        Me.tue2.DecimalPlaces = 2
        Me.tue2.Location = New System.Drawing.Point(247, 161)
        Me.tue2.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.tue2.Name = "tue2"
        Me.tue2.Size = New System.Drawing.Size(49, 20)
        Me.tue2.TabIndex = 8
        Me.tue2.Value = New Decimal(New Integer() {17, 0, 0, 0})
        '
        'Tue1
        '
        Me.Tue1.DecimalPlaces = 2
        Me.Tue1.Location = New System.Drawing.Point(173, 161)
        Me.Tue1.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.Tue1.Name = "Tue1"
        Me.Tue1.Size = New System.Drawing.Size(43, 20)
        Me.Tue1.TabIndex = 7
        Me.Tue1.Value = New Decimal(New Integer() {9, 0, 0, 0})
        '
        'Wed2
        '
        Me.Wed2.DecimalPlaces = 2
        Me.Wed2.Location = New System.Drawing.Point(247, 189)
        Me.Wed2.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.Wed2.Name = "Wed2"
        Me.Wed2.Size = New System.Drawing.Size(49, 20)
        Me.Wed2.TabIndex = 10
        Me.Wed2.Value = New Decimal(New Integer() {17, 0, 0, 0})
        '
        'Wed1
        '
        Me.Wed1.DecimalPlaces = 2
        Me.Wed1.Location = New System.Drawing.Point(173, 189)
        Me.Wed1.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.Wed1.Name = "Wed1"
        Me.Wed1.Size = New System.Drawing.Size(43, 20)
        Me.Wed1.TabIndex = 9
        Me.Wed1.Value = New Decimal(New Integer() {9, 0, 0, 0})
        '
        'Thu2
        '
        Me.Thu2.DecimalPlaces = 2
        Me.Thu2.Location = New System.Drawing.Point(247, 215)
        Me.Thu2.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.Thu2.Name = "Thu2"
        Me.Thu2.Size = New System.Drawing.Size(49, 20)
        Me.Thu2.TabIndex = 12
        Me.Thu2.Value = New Decimal(New Integer() {17, 0, 0, 0})
        '
        'Thu1
        '
        Me.Thu1.DecimalPlaces = 2
        Me.Thu1.Location = New System.Drawing.Point(173, 215)
        Me.Thu1.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.Thu1.Name = "Thu1"
        Me.Thu1.Size = New System.Drawing.Size(43, 20)
        Me.Thu1.TabIndex = 11
        Me.Thu1.Value = New Decimal(New Integer() {9, 0, 0, 0})
        '
        'Fri2
        '
        Me.Fri2.DecimalPlaces = 2
        Me.Fri2.Location = New System.Drawing.Point(247, 241)
        Me.Fri2.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.Fri2.Name = "Fri2"
        Me.Fri2.Size = New System.Drawing.Size(49, 20)
        Me.Fri2.TabIndex = 14
        Me.Fri2.Value = New Decimal(New Integer() {17, 0, 0, 0})
        '
        'Fri1
        '
        Me.Fri1.DecimalPlaces = 2
        Me.Fri1.Location = New System.Drawing.Point(173, 241)
        Me.Fri1.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.Fri1.Name = "Fri1"
        Me.Fri1.Size = New System.Drawing.Size(43, 20)
        Me.Fri1.TabIndex = 13
        Me.Fri1.Value = New Decimal(New Integer() {9, 0, 0, 0})
        '
        'Sat2
        '
        Me.Sat2.DecimalPlaces = 2
        Me.Sat2.Location = New System.Drawing.Point(247, 267)
        Me.Sat2.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.Sat2.Name = "Sat2"
        Me.Sat2.Size = New System.Drawing.Size(49, 20)
        Me.Sat2.TabIndex = 16
        Me.Sat2.Value = New Decimal(New Integer() {17, 0, 0, 0})
        '
        'Sat1
        '
        Me.Sat1.DecimalPlaces = 2
        Me.Sat1.Location = New System.Drawing.Point(173, 267)
        Me.Sat1.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.Sat1.Name = "Sat1"
        Me.Sat1.Size = New System.Drawing.Size(43, 20)
        Me.Sat1.TabIndex = 15
        Me.Sat1.Value = New Decimal(New Integer() {9, 0, 0, 0})
        '
        'frmDenial
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(459, 411)
        Me.Controls.Add(Me.Sat2)
        Me.Controls.Add(Me.Sat1)
        Me.Controls.Add(Me.Fri2)
        Me.Controls.Add(Me.Fri1)
        Me.Controls.Add(Me.Thu2)
        Me.Controls.Add(Me.Thu1)
        Me.Controls.Add(Me.Wed2)
        Me.Controls.Add(Me.Wed1)
        Me.Controls.Add(Me.tue2)
        Me.Controls.Add(Me.Tue1)
        Me.Controls.Add(Me.Mon2)
        Me.Controls.Add(Me.Mon1)
        Me.Controls.Add(Me.Sun2)
        Me.Controls.Add(Me.sun1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.rdoTimes)
        Me.Controls.Add(Me.rdoAlways)
        Me.Controls.Add(Me.rdoNever)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtMessage)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDenial"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Access control "
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.sun1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sun2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mon2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mon1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tue2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tue1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Wed2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Wed1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Thu2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Thu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fri2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fri1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sat2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sat1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents txtMessage As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rdoNever As System.Windows.Forms.RadioButton
    Friend WithEvents rdoAlways As System.Windows.Forms.RadioButton
    Friend WithEvents rdoTimes As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents sun1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Sun2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Mon2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Mon1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents tue2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Tue1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Wed2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Wed1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Thu2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Thu1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Fri2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Fri1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Sat2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Sat1 As System.Windows.Forms.NumericUpDown

End Class

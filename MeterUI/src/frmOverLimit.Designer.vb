<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOverLimit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOverLimit))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.lblLic = New System.Windows.Forms.Label
        Me.lblwkstn = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.btnActivate = New System.Windows.Forms.Button
        Me.lstWkstn = New System.Windows.Forms.ListView
        Me.Workstation = New System.Windows.Forms.ColumnHeader
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(205, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "License Exception"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(13, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(267, 88)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = resources.GetString("Label2.Text")
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button1.Location = New System.Drawing.Point(16, 350)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(268, 23)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Delete Selected Workstations Data"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'lblLic
        '
        Me.lblLic.AutoSize = True
        Me.lblLic.Location = New System.Drawing.Point(16, 148)
        Me.lblLic.Name = "lblLic"
        Me.lblLic.Size = New System.Drawing.Size(84, 13)
        Me.lblLic.TabIndex = 4
        Me.lblLic.Text = "Licensed users :"
        '
        'lblwkstn
        '
        Me.lblwkstn.AutoSize = True
        Me.lblwkstn.Location = New System.Drawing.Point(16, 173)
        Me.lblwkstn.Name = "lblwkstn"
        Me.lblwkstn.Size = New System.Drawing.Size(108, 13)
        Me.lblwkstn.TabIndex = 5
        Me.lblwkstn.Text = "Active Workstations :"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button2.Location = New System.Drawing.Point(209, 396)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 69)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "Exit Enterprise Meter"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'btnActivate
        '
        Me.btnActivate.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnActivate.Enabled = False
        Me.btnActivate.Location = New System.Drawing.Point(116, 396)
        Me.btnActivate.Name = "btnActivate"
        Me.btnActivate.Size = New System.Drawing.Size(75, 66)
        Me.btnActivate.TabIndex = 8
        Me.btnActivate.Text = "Provide New Activation Key"
        Me.btnActivate.UseVisualStyleBackColor = False
        '
        'lstWkstn
        '
        Me.lstWkstn.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Workstation})
        Me.lstWkstn.Location = New System.Drawing.Point(19, 199)
        Me.lstWkstn.Name = "lstWkstn"
        Me.lstWkstn.Size = New System.Drawing.Size(265, 145)
        Me.lstWkstn.TabIndex = 9
        Me.lstWkstn.UseCompatibleStateImageBehavior = False
        '
        'Workstation
        '
        Me.Workstation.Text = "Workstation Name"
        '
        'frmOverLimit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(304, 493)
        Me.Controls.Add(Me.lstWkstn)
        Me.Controls.Add(Me.btnActivate)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.lblwkstn)
        Me.Controls.Add(Me.lblLic)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmOverLimit"
        Me.Text = "License Exception"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lblLic As System.Windows.Forms.Label
    Friend WithEvents lblwkstn As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents btnActivate As System.Windows.Forms.Button
    Friend WithEvents lstWkstn As System.Windows.Forms.ListView
    Friend WithEvents Workstation As System.Windows.Forms.ColumnHeader
End Class

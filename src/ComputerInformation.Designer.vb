<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ComputerInformation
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.compname_txt = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.username_txt = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.os_txt = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.mac_txt = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.installdir_txt = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "שם המחשב"
        '
        'compname_txt
        '
        Me.compname_txt.Location = New System.Drawing.Point(100, 12)
        Me.compname_txt.Name = "compname_txt"
        Me.compname_txt.ReadOnly = True
        Me.compname_txt.Size = New System.Drawing.Size(260, 20)
        Me.compname_txt.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "שם משתמש"
        '
        'username_txt
        '
        Me.username_txt.Location = New System.Drawing.Point(100, 38)
        Me.username_txt.Name = "username_txt"
        Me.username_txt.ReadOnly = True
        Me.username_txt.Size = New System.Drawing.Size(260, 20)
        Me.username_txt.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "מערכת הפעלה"
        '
        'os_txt
        '
        Me.os_txt.Location = New System.Drawing.Point(100, 64)
        Me.os_txt.Name = "os_txt"
        Me.os_txt.ReadOnly = True
        Me.os_txt.Size = New System.Drawing.Size(260, 20)
        Me.os_txt.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "כתובת MAC"
        '
        'mac_txt
        '
        Me.mac_txt.Location = New System.Drawing.Point(100, 90)
        Me.mac_txt.Name = "mac_txt"
        Me.mac_txt.ReadOnly = True
        Me.mac_txt.Size = New System.Drawing.Size(260, 20)
        Me.mac_txt.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 119)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "תיקיית התקנה"
        '
        'installdir_txt
        '
        Me.installdir_txt.Location = New System.Drawing.Point(100, 116)
        Me.installdir_txt.Name = "installdir_txt"
        Me.installdir_txt.ReadOnly = True
        Me.installdir_txt.Size = New System.Drawing.Size(260, 20)
        Me.installdir_txt.TabIndex = 9
        '
        'ComputerInformation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(374, 144)
        Me.Controls.Add(Me.compname_txt)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.username_txt)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.os_txt)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.mac_txt)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.installdir_txt)
        Me.Controls.Add(Me.Label5)
        Me.Name = "ComputerInformation"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.Text = "מידע על המחשב"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents compname_txt As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents username_txt As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents os_txt As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents mac_txt As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents installdir_txt As System.Windows.Forms.TextBox
End Class

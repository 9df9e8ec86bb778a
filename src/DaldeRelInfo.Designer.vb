<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DaldeRelInfo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DaldeRelInfo))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.refresh_btn = New System.Windows.Forms.Button()
        Me.btnCompInfo = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.userid_txt = New System.Windows.Forms.TextBox()
        Me.usercode_txt = New System.Windows.Forms.TextBox()
        Me.change_btn = New System.Windows.Forms.Button()
        Me.ifblocked_txt = New System.Windows.Forms.TextBox()
        Me.codebox1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.codebox2 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.codebox3 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.codebox4 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.codebox5 = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.SendBug = New System.Windows.Forms.Button()
        Me.btnDwnldFix = New System.Windows.Forms.Button()
        Me.btnBckp = New System.Windows.Forms.Button()
        Me.advanced_btn = New System.Windows.Forms.Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(390, 71)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'refresh_btn
        '
        Me.refresh_btn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.refresh_btn.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.refresh_btn.Location = New System.Drawing.Point(225, 242)
        Me.refresh_btn.Name = "refresh_btn"
        Me.refresh_btn.Size = New System.Drawing.Size(127, 23)
        Me.refresh_btn.TabIndex = 30
        Me.refresh_btn.Text = "רענן"
        Me.refresh_btn.UseVisualStyleBackColor = True
        '
        'btnCompInfo
        '
        Me.btnCompInfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCompInfo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCompInfo.Location = New System.Drawing.Point(6, 48)
        Me.btnCompInfo.Name = "btnCompInfo"
        Me.btnCompInfo.Size = New System.Drawing.Size(149, 23)
        Me.btnCompInfo.TabIndex = 2
        Me.btnCompInfo.Text = "מידע על המחשב"
        Me.btnCompInfo.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(290, 74)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "מס' משתמש"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(290, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "הרשאות"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(290, 126)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "קוד תוכנה"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(290, 152)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "סיסמה"
        '
        'userid_txt
        '
        Me.userid_txt.Enabled = False
        Me.userid_txt.Location = New System.Drawing.Point(161, 74)
        Me.userid_txt.Name = "userid_txt"
        Me.userid_txt.Size = New System.Drawing.Size(113, 20)
        Me.userid_txt.TabIndex = 6
        '
        'usercode_txt
        '
        Me.usercode_txt.Enabled = False
        Me.usercode_txt.Location = New System.Drawing.Point(161, 126)
        Me.usercode_txt.Name = "usercode_txt"
        Me.usercode_txt.Size = New System.Drawing.Size(113, 20)
        Me.usercode_txt.TabIndex = 8
        '
        'change_btn
        '
        Me.change_btn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.change_btn.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.change_btn.Location = New System.Drawing.Point(161, 195)
        Me.change_btn.Name = "change_btn"
        Me.change_btn.Size = New System.Drawing.Size(113, 29)
        Me.change_btn.TabIndex = 25
        Me.change_btn.Text = "שינוי"
        Me.change_btn.UseVisualStyleBackColor = True
        '
        'ifblocked_txt
        '
        Me.ifblocked_txt.Enabled = False
        Me.ifblocked_txt.Location = New System.Drawing.Point(161, 100)
        Me.ifblocked_txt.Name = "ifblocked_txt"
        Me.ifblocked_txt.Size = New System.Drawing.Size(113, 20)
        Me.ifblocked_txt.TabIndex = 7
        '
        'codebox1
        '
        Me.codebox1.Location = New System.Drawing.Point(10, 152)
        Me.codebox1.MaxLength = 4
        Me.codebox1.Name = "codebox1"
        Me.codebox1.Size = New System.Drawing.Size(35, 20)
        Me.codebox1.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(51, 155)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(10, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "-"
        '
        'codebox2
        '
        Me.codebox2.Location = New System.Drawing.Point(67, 152)
        Me.codebox2.MaxLength = 4
        Me.codebox2.Name = "codebox2"
        Me.codebox2.Size = New System.Drawing.Size(35, 20)
        Me.codebox2.TabIndex = 15
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(108, 155)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(10, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "-"
        '
        'codebox3
        '
        Me.codebox3.Location = New System.Drawing.Point(124, 152)
        Me.codebox3.MaxLength = 4
        Me.codebox3.Name = "codebox3"
        Me.codebox3.Size = New System.Drawing.Size(35, 20)
        Me.codebox3.TabIndex = 17
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(165, 155)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(10, 13)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "-"
        '
        'codebox4
        '
        Me.codebox4.Location = New System.Drawing.Point(181, 152)
        Me.codebox4.MaxLength = 4
        Me.codebox4.Name = "codebox4"
        Me.codebox4.Size = New System.Drawing.Size(35, 20)
        Me.codebox4.TabIndex = 19
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(222, 155)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(10, 13)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "-"
        '
        'codebox5
        '
        Me.codebox5.Location = New System.Drawing.Point(238, 152)
        Me.codebox5.MaxLength = 4
        Me.codebox5.Name = "codebox5"
        Me.codebox5.Size = New System.Drawing.Size(35, 20)
        Me.codebox5.TabIndex = 21
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.White
        Me.GroupBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.GroupBox2.Controls.Add(Me.SendBug)
        Me.GroupBox2.Controls.Add(Me.btnDwnldFix)
        Me.GroupBox2.Controls.Add(Me.btnBckp)
        Me.GroupBox2.Controls.Add(Me.refresh_btn)
        Me.GroupBox2.Controls.Add(Me.advanced_btn)
        Me.GroupBox2.Controls.Add(Me.codebox5)
        Me.GroupBox2.Controls.Add(Me.codebox4)
        Me.GroupBox2.Controls.Add(Me.btnCompInfo)
        Me.GroupBox2.Controls.Add(Me.codebox3)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.codebox2)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.codebox1)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.ifblocked_txt)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.usercode_txt)
        Me.GroupBox2.Controls.Add(Me.change_btn)
        Me.GroupBox2.Controls.Add(Me.userid_txt)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 89)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(365, 271)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "DaldeRel Information"
        '
        'SendBug
        '
        Me.SendBug.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SendBug.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.SendBug.Location = New System.Drawing.Point(6, 19)
        Me.SendBug.Name = "SendBug"
        Me.SendBug.Size = New System.Drawing.Size(149, 23)
        Me.SendBug.TabIndex = 1
        Me.SendBug.Text = "שלח תקלה לתמיכה"
        Me.SendBug.UseVisualStyleBackColor = True
        '
        'btnDwnldFix
        '
        Me.btnDwnldFix.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDwnldFix.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDwnldFix.Location = New System.Drawing.Point(6, 106)
        Me.btnDwnldFix.Name = "btnDwnldFix"
        Me.btnDwnldFix.Size = New System.Drawing.Size(149, 23)
        Me.btnDwnldFix.TabIndex = 4
        Me.btnDwnldFix.Text = "הורדת קובץ תיקון נתונים"
        Me.btnDwnldFix.UseVisualStyleBackColor = True
        '
        'btnBckp
        '
        Me.btnBckp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBckp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnBckp.Location = New System.Drawing.Point(6, 77)
        Me.btnBckp.Name = "btnBckp"
        Me.btnBckp.Size = New System.Drawing.Size(149, 23)
        Me.btnBckp.TabIndex = 3
        Me.btnBckp.Text = "שחזור תסדירים שמורים"
        Me.btnBckp.UseVisualStyleBackColor = True
        '
        'advanced_btn
        '
        Me.advanced_btn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.advanced_btn.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.advanced_btn.Location = New System.Drawing.Point(10, 243)
        Me.advanced_btn.Name = "advanced_btn"
        Me.advanced_btn.Size = New System.Drawing.Size(129, 22)
        Me.advanced_btn.TabIndex = 27
        Me.advanced_btn.Text = "להגדרות מורחבות"
        Me.advanced_btn.UseVisualStyleBackColor = True
        '
        'DaldeRelInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(390, 364)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "DaldeRelInfo"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.Text = "DaldeRel xChange Information"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents refresh_btn As System.Windows.Forms.Button
    Friend WithEvents codebox5 As System.Windows.Forms.TextBox
    Friend WithEvents codebox4 As System.Windows.Forms.TextBox
    Friend WithEvents codebox3 As System.Windows.Forms.TextBox
    Friend WithEvents codebox2 As System.Windows.Forms.TextBox
    Friend WithEvents codebox1 As System.Windows.Forms.TextBox
    Friend WithEvents ifblocked_txt As System.Windows.Forms.TextBox
    Friend WithEvents usercode_txt As System.Windows.Forms.TextBox
    Friend WithEvents userid_txt As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents change_btn As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnCompInfo As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents advanced_btn As System.Windows.Forms.Button
    Friend WithEvents btnBckp As System.Windows.Forms.Button
    Friend WithEvents btnDwnldFix As System.Windows.Forms.Button
    Friend WithEvents SendBug As System.Windows.Forms.Button

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class backup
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
        Me.btnChoosefolder = New System.Windows.Forms.Button
        Me.txtBckup = New System.Windows.Forms.TextBox
        Me.bckupfolderdialog = New System.Windows.Forms.FolderBrowserDialog
        Me.btnLoadLayout = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btnChoosefolder
        '
        Me.btnChoosefolder.Location = New System.Drawing.Point(274, 11)
        Me.btnChoosefolder.Name = "btnChoosefolder"
        Me.btnChoosefolder.Size = New System.Drawing.Size(95, 20)
        Me.btnChoosefolder.TabIndex = 0
        Me.btnChoosefolder.Text = "בחר תיקיה"
        Me.btnChoosefolder.UseVisualStyleBackColor = True
        '
        'txtBckup
        '
        Me.txtBckup.Location = New System.Drawing.Point(19, 11)
        Me.txtBckup.Name = "txtBckup"
        Me.txtBckup.Size = New System.Drawing.Size(249, 20)
        Me.txtBckup.TabIndex = 1
        '
        'bckupfolderdialog
        '
        Me.bckupfolderdialog.RootFolder = System.Environment.SpecialFolder.MyComputer
        Me.bckupfolderdialog.SelectedPath = "C:\DaldeRel\"
        Me.bckupfolderdialog.ShowNewFolderButton = False
        '
        'btnLoadLayout
        '
        Me.btnLoadLayout.Location = New System.Drawing.Point(19, 41)
        Me.btnLoadLayout.Name = "btnLoadLayout"
        Me.btnLoadLayout.Size = New System.Drawing.Size(249, 21)
        Me.btnLoadLayout.TabIndex = 2
        Me.btnLoadLayout.Text = "טען הגדרות"
        Me.btnLoadLayout.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(274, 41)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(95, 21)
        Me.btnExit.TabIndex = 3
        Me.btnExit.Text = "סגור"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'backup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(394, 78)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnLoadLayout)
        Me.Controls.Add(Me.txtBckup)
        Me.Controls.Add(Me.btnChoosefolder)
        Me.Name = "backup"
        Me.Text = "back Up"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnChoosefolder As System.Windows.Forms.Button
    Friend WithEvents txtBckup As System.Windows.Forms.TextBox
    Friend WithEvents bckupfolderdialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnLoadLayout As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
End Class

' A form that restores the program's files from a backup folder. On load it fills the path box
' from the BackupDir value in a profile XML plus a user id taken from the second line of ftd.ssi.
' Restore reads the box and requires app_db\bondlist.mdb inside it. It refuses while a DaldeRel
' process runs; otherwise it copies the whole folder over the startup folder and closes the form.
Imports System.Environment
Imports System.IO
Public Class backup
    Dim bckupselpath As String = ""
    Private Sub btnChoosefolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChoosefolder.Click
        bckupfolderdialog.SelectedPath = "c:\dalderel\"
        ' On cancel the text box keeps its path.
        If bckupfolderdialog.ShowDialog() = DialogResult.OK Then
            bckupselpath = bckupfolderdialog.SelectedPath

            txtBckup.Text = bckupselpath
        End If
    End Sub

    Private Sub bckupfolderdialog_HelpRequest(ByVal sender As Object, ByVal e As System.EventArgs) Handles bckupfolderdialog.HelpRequest

    End Sub

    Private Sub btnLoadLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadLayout.Click
        Dim selpath As String
        bckupselpath = txtBckup.Text
        selpath = bckupselpath + "\app_db\bondlist.mdb"
        Dim lPath As String = Application.StartupPath
        ' Dir returns an empty string when no file matches, so a folder without the database is
        ' rejected before anything is copied.
        If Dir(selpath) = "" Then
            MsgBox("יש לבחור תיקיה שמכילה קבצי גיבוי", MsgBoxStyle.Critical)
        Else
            ' With MaxTimes 1, a single running DaldeRel process blocks the restore.
            If Not IsProcessRun("DaldeRel", 1) Then
                ' Overwrite is True, so backup files replace existing ones, while startup files
                ' absent from the backup are left in place.
                My.Computer.FileSystem.CopyDirectory(bckupselpath, lPath, True)
                MsgBox("שחזור הגדרות בוצע בהצלחה", MsgBoxStyle.Information)
                Me.Close()
            Else
                MsgBox("יש לסגור את התוכנה לפני שחזור תצורה", MsgBoxStyle.Critical)
            End If
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    Public Function IsProcessRun(ByVal ProcessName As String, Optional ByVal MaxTimes As Integer = 1) As Boolean
        Dim I As Integer = 0
        ' Matches exact process names and returns once the count reaches MaxTimes; with MaxTimes 2
        ' and one instance it returns False.
        For Each Process As Process In Process.GetProcesses
            If Process.ProcessName = ProcessName Then
                I += 1
                If I >= MaxTimes Then
                    Return True
                End If
            End If
        Next
        Return False
    End Function
    Public Function LoadProfile(ByVal FieldName As String) As String
        Dim xmlPath As String = ""
        Try
            ' The relative path resolves against the current working directory.
            xmlPath = "UserProfile/Profile1.Upi"
            Dim profilexml As New Xml.XmlDocument
            If Not File.Exists(xmlPath) Then
                Return ""
            End If

            profilexml.Load(xmlPath)

            ' Item(1) is the second top-level node; the first child of it holding a FieldName
            ' element gives the value, and any exception yields an empty string.
            For Each uiNode As Xml.XmlNode In profilexml.ChildNodes.Item(1).ChildNodes
                Dim nd = uiNode(FieldName)
                If nd IsNot Nothing Then
                    Return nd.InnerText

                End If
            Next
            Return ""

        Catch ex As Exception
           Return ""
        End Try
    End Function

    Private Sub backup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim backuppath As String = LoadProfile("BackupDir")
        Dim userid As String = getuserid()
        ' With BackupDir "D:\b" and user id "7" the box shows "D:\b\bckup7\1".
        txtBckup.Text = backuppath + "\" + "bckup" + userid + "\" + "1"

    End Sub
    Public Function getuserid() As String
        Dim ftd_ssi As String
        Dim ftd() As String
        ftd_ssi = Application.StartupPath & "\" & "ftd.ssi"
        ftd = Read_from_File(ftd_ssi)
        Return ftd(1)

    End Function
    ''' <summary>
    ''' Returns every line decoded as UTF-8, or Nothing when the file is absent or reading fails
    ''' after the error is shown.
    ''' </summary>
    Public Function Read_from_File(ByVal FileFullPath As String) As String()
        If File.Exists(FileFullPath) Then
            Try
                Read_from_File = File.ReadAllLines(FileFullPath, System.Text.Encoding.UTF8)
            Catch ex As Exception
                MsgBox("Read_from_File : " & ex.Message)
                Read_from_File = Nothing

            End Try

        Else
            Return Nothing
        End If
    End Function

End Class

Imports System.IO
Imports WindowsApplication1

' The buttons that hand work to files and other programs: restore, data fix, extended settings.
Public Class HandOffTests
    Inherits InstallTest

    ''' <summary>
    ''' Set as the profile's BackupDir; the backup form proposes bckup12345\1 beneath it, 12345
    ''' being ftd.ssi's user id.
    ''' </summary>
    Private ReadOnly BackupDir As String = Path.Combine(Install.Folder, "bk")
    ''' <summary>
    ''' Given as the profile's Update_Location with a trailing slash; DaldeRel_fix.exe is looked for
    ''' here.
    ''' </summary>
    Private ReadOnly FixDir As String = Path.Combine(Install.Folder, "fix")

    ' User 12345's backup as the backup form proposes it: two files, and app_db\bondlist.mdb if asked.
    Private Sub MakeBackup(ByVal withDatabase As Boolean)
        Dim folder = Path.Combine(BackupDir, "bckup12345", "1")
        ' app_db is created even without the database, so the without-database case differs only
        ' by the missing bondlist.mdb.
        Directory.CreateDirectory(Path.Combine(folder, "app_db"))
        File.WriteAllText(Path.Combine(folder, "a.txt"), "a")
        File.WriteAllText(Path.Combine(folder, "b.txt"), "b")
        If withDatabase Then File.WriteAllText(Path.Combine(folder, "app_db", "bondlist.mdb"), "db")
        WriteProfile(BackupDir, "")
    End Sub

    Private Function ShowBackup() As backup
        ' The backup form opens non-modally, so Modals leaves it open and it can be found among
        ' OpenForms.
        Assert.Empty(Modals(AddressOf ShowMain().btnBckp.PerformClick))
        Dim form = Application.OpenForms.OfType(Of backup).Single()
        Assert.Equal(BackupDir & "\bckup12345\1", form.txtBckup.Text)
        Return form
    End Function

    <Fact>
    Public Sub RestoreCopiesBackupOverInstallFolder()
        MakeBackup(True)
        Dim form = ShowBackup()

        Assert.Equal({"שחזור הגדרות בוצע בהצלחה"}, Modals(AddressOf form.btnLoadLayout.PerformClick))

        Assert.True(form.IsDisposed)
        ' Files land directly in the install folder, not in a bckup12345 subfolder; subfolders
        ' keep their relative path.
        Assert.Equal("a", File.ReadAllText(Path.Combine(Install.Folder, "a.txt")))
        Assert.Equal("b", File.ReadAllText(Path.Combine(Install.Folder, "b.txt")))
        Assert.Equal("db", File.ReadAllText(Path.Combine(Install.Folder, "app_db", "bondlist.mdb")))
    End Sub

    <Fact>
    Public Sub RestoreRefusesFolderWithoutDatabaseAndWhileDaldeRelRuns()
        MakeBackup(False)
        Dim form = ShowBackup()
        ' Without app_db\bondlist.mdb the folder is refused as not holding backup files, and
        ' nothing is copied.
        Assert.Equal({"יש לבחור תיקיה שמכילה קבצי גיבוי"}, Modals(AddressOf form.btnLoadLayout.PerformClick))

        MakeBackup(True)
        ' A running DaldeRel: a small system program saved under that name and started.
        Dim daldeRel = Path.Combine(Install.Folder, "run", "DaldeRel")
        Directory.CreateDirectory(Path.GetDirectoryName(daldeRel))
        ' Copying sleep under the name DaldeRel gives a process with that name, alive for 30
        ' seconds.
        File.Copy("/bin/sleep", daldeRel)
        Using running = Process.Start(daldeRel, "30")
            Try
                Assert.Equal({"יש לסגור את התוכנה לפני שחזור תצורה"}, Modals(AddressOf form.btnLoadLayout.PerformClick))
            Finally
                ' Killed in Finally so a failed assertion does not leave the process running for
                ' the remaining seconds.
                running.Kill()
            End Try
        End Using

        ' Neither refusal copied anything: a.txt would exist had either restore gone ahead.
        Assert.False(File.Exists(Path.Combine(Install.Folder, "a.txt")))
    End Sub

    <Fact>
    Public Sub DataFixStartsFreshFile()
        AddStandIn(FixDir, "DaldeRel_fix.exe")
        WriteProfile("", FixDir & "/")

        Assert.Empty(Modals(AddressOf ShowMain().btnDwnldFix.PerformClick))

        ' StandInRuns waits up to five seconds for ran.log, since the started process runs
        ' independently of the click.
        Assert.Equal("DaldeRel_fix.exe" & vbLf, StandInRuns(FixDir))
    End Sub

    <Fact>
    Public Sub DataFixRefusesFileOlderThanAWeekAndCloses()
        AddStandIn(FixDir, "DaldeRel_fix.exe")
        ' Ten days back makes the age check fire and the message quote that count of days.
        File.SetLastWriteTime(Path.Combine(FixDir, "DaldeRel_fix.exe"), Now.AddDays(-10))
        WriteProfile("", FixDir & "/")
        Dim main = ShowMain()

        Assert.Equal({"קובץ לא חודש במשך 10 ימים. נא ליצור קשר אם איש רשת להורדת קובץ מעודכן"},
                     Modals(AddressOf main.btnDwnldFix.PerformClick))

        Assert.True(main.IsDisposed)
        Assert.False(File.Exists(Path.Combine(FixDir, "ran.log")))
    End Sub

    <Fact>
    Public Sub DataFixMissingSaysSoThenOpensDownloadAddress()
        WriteProfile("", FixDir & "/")
        Dim main = ShowMain()
        Dim opening As Exception = Nothing

        ' Record.Exception catches the failure inside the act, so Modals still returns the message
        ' shown first.
        Assert.Equal({"קובץ לא נמצא בנתיב תחזוקה,  כעת מוריד קובץ מעודכן"},
                     Modals(Sub() opening = Record.Exception(AddressOf main.btnDwnldFix.PerformClick)))

        ' Mono here has no handler for a web address: the handler got as far as opening it.
        Assert.IsType(Of ComponentModel.Win32Exception)(opening)
        ' The stack trace proves the failure came from Process.Start, after the missing-file
        ' message, not earlier.
        Assert.Contains("Process.Start", opening.StackTrace)
    End Sub

    <Fact>
    Public Sub ExtendedSettingsStartsItsProgramAndCloses()
        AddStandIn(Install.Folder, "DaldeRelInfo.exe")
        Dim main = ShowMain()

        Assert.Empty(Modals(AddressOf main.advanced_btn.PerformClick))

        Assert.True(main.IsDisposed)
        ' Only DaldeRelInfo.exe's line appears, so Reset's DaldeRel.exe copy in that folder was
        ' not started.
        Assert.Equal("DaldeRelInfo.exe" & vbLf, StandInRuns(Install.Folder))
    End Sub

    <Fact>
    Public Sub ExtendedSettingsWithoutItsProgramSaysSo()
        Dim main = ShowMain()

        Assert.Equal({"לא ניתן להפעיל הגדרות מורחבות"}, Modals(AddressOf main.advanced_btn.PerformClick))
        Assert.False(main.IsDisposed)
    End Sub
End Class

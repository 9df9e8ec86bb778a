Imports System.IO
Imports System.Reflection

' The tests' own folder is the install folder: the forms read and write Application.StartupPath.
Module Install
    Public ReadOnly Folder As String = Application.StartupPath

    ' A fresh install: ftd.ssi for user 12345, the stand-in as DaldeRel.exe, nothing that a test left.
    Sub Reset()
        Environment.CurrentDirectory = Folder
        For Each name In {"lisd.gif", "ran.log", "DaldeRel.exe", "DaldeRelInfo.exe", "a.txt", "b.txt"}
            File.Delete(Path.Combine(Folder, name))
        Next
        For Each subFolder In {"UserProfile", "app_db", "fix", "bk", "run"}
            If Directory.Exists(Path.Combine(Folder, subFolder)) Then Directory.Delete(Path.Combine(Folder, subFolder), True)
        Next
        File.WriteAllText(Path.Combine(Folder, "ftd.ssi"), Folder & vbNewLine & "12345" & vbNewLine)
        AddStandIn(Folder, "DaldeRel.exe")
    End Sub

    Sub AddStandIn(ByVal dir As String, ByVal name As String)
        Directory.CreateDirectory(dir)
        File.Copy(Path.Combine(Folder, "dalderel-program"), Path.Combine(dir, name), True)
    End Sub

    ' UserProfile\Profile1.Upi in the shape that LoadProfile reads.
    Sub WriteProfile(ByVal backupDir As String, ByVal updateLocation As String)
        Directory.CreateDirectory(Path.Combine(Folder, "UserProfile"))
        File.WriteAllText(Path.Combine(Folder, "UserProfile", "Profile1.Upi"),
            "<?xml version=""1.0""?><Profile><Settings><BackupDir>" & backupDir & "</BackupDir>" &
            "<Update_Location>" & updateLocation & "</Update_Location></Settings></Profile>")
    End Sub

    ' The main window as the program makes it (My.Forms' default instance), shown with no message.
    Function ShowMain() As WindowsApplication1.DaldeRelInfo
        Dim main = WindowsApplication1.My.MyProject.Forms.DaldeRelInfo
        Assert.Empty(Modals(AddressOf main.Show))
        Return main
    End Function

    ' Runs act while a timer hands each modal form that opens (message box or dialog) to look, then closes it.
    ' Returns the texts of the message boxes, in order.
    Function Modals(ByVal act As Action, Optional ByVal look As Action(Of Form) = Nothing) As List(Of String)
        Dim texts As New List(Of String)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If f.GetType.Name = "MessageBoxForm" Then
                        texts.Add(f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                        f.Close()
                    ElseIf f.Modal Then
                        If look IsNot Nothing Then look(f)
                        f.Close()
                    End If
                Next
            End Sub
        timer.Start()
        Try
            act()
        Finally
            timer.Dispose()
        End Try
        Return texts
    End Function

    ' What the stand-in in dir has recorded, waiting up to five seconds for a run to show.
    Function StandInRuns(ByVal dir As String) As String
        Dim log = Path.Combine(dir, "ran.log")
        For i = 1 To 50
            If File.Exists(log) Then Return File.ReadAllText(log)
            Threading.Thread.Sleep(100)
        Next
        Return ""
    End Function
End Module

' Each test starts from a fresh install and closes the forms that it left open.
Public MustInherit Class InstallTest
    Implements IDisposable

    Public Sub New()
        Install.Reset()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Close()
        Next
    End Sub
End Class

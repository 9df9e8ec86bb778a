Imports System.IO
Imports System.Text


''' <summary>
''' Shows and changes a per-user license record kept in two text files, ftd.ssi in the startup
''' folder and lisd.gif in the folder named on ftd.ssi's first line. ftd.ssi's second line holds the
''' user id. Each lisd.gif record starts with a 5-character id, followed by the Base64 of the MAC
''' address and then a 10-character tag. Load and refresh run startup, check_files_exist and
''' getlicense in that order to fill the id, code and status boxes. change_btn checks the typed code
''' against usercode_txt and the date, then rewrites both files. Other buttons open helper forms,
''' another executable or a fix program found through an XML profile.
''' </summary>
Public Class DaldeRelInfo

    ''' <summary>
    ''' Evaluated when the form is constructed, so it is the folder of the running executable.
    ''' </summary>
    Dim RootDirpath As String = Application.StartupPath.ToString
    Dim ftd_ssi As String = RootDirpath & "\ftd.ssi"
    Public VelrovikPhoneNo As String = " 03-5550100  שלוחה 1 "

    ''' <summary>
    ''' Load goes on only when DaldeRel.exe sits in the startup folder; otherwise it shows a
    ''' critical message and closes the form.
    ''' </summary>
    Public Sub DaldeRelInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If File.Exists(RootDirpath & "\DaldeRel.exe") Then
            ' startup runs before check_files_exist, so it reads ftd.ssi and lisd.gif as they
            ' already are and cannot see files created in this pass.
            startup()
            check_files_exist()
            getlicense()
        Else
            MsgBox("התוכנה לא יכולה לפעול. היא לא נמצאת בנתיב ההתקנה הראשי", MsgBoxStyle.Critical)
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Fills the id box from ftd.ssi and the challenge code box with the current second times the
    ''' current year.
    ''' </summary>
    Function startup()
        Dim t As Date
        Dim date_minute As Integer
        t = Now()
        Dim userid_alfa As String
        ' change_btn divides this value by the year to get the second back. For second 30 the code
        ' is 30 times the year, and the division yields 30 again only while the year is unchanged.
        date_minute = t.Second * Now.Year
        userid_alfa = CheckedUserId(LocateLisd_gif)
        userid_txt.Text = getuserid()
        usercode_txt.Text = date_minute

        Return 0
    End Function

    Function check_files_exist()
        Dim ApplicationPath As String = Application.StartupPath.ToString
        If Not File.Exists(ftd_ssi) Then
            ' A new ftd.ssi gets the startup folder as its first line, so LocateLisd_gif then
            ' points lisd.gif next to the executable.
            SaveTextToFile(ApplicationPath, ftd_ssi)
        End If
        ' This check needs ftd.ssi, which is why ftd.ssi is created first.
        If Not File.Exists(LocateLisd_gif) Then
            ' The default record uses the id 00000, the Base64 of the MAC address, a fixed tag and
            ' then the machine and user names.
            SaveTextToFile("00000" & TextCodec(ReadMacAddress, False) & "useridx_" & System.Environment.MachineName.ToString & "_" & System.Environment.UserName.ToString, LocateLisd_gif)
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Re-reads ftd.ssi on every call. If that file is missing, Read_from_File returns Nothing and
    ''' indexing it throws.
    ''' </summary>
    Function LocateLisd_gif() As String
        Dim ApplicationPath As String = Application.StartupPath.ToString
        Dim ftd As String()
        ftd = Read_from_File(ftd_ssi)
        Dim lisd_path As String = ftd(0)
        lisd_path += "\lisd.gif"
        Return lisd_path
    End Function

    ''' <summary>
    ''' Needs at least two lines in ftd.ssi, or the index throws.
    ''' </summary>
    Function getuserid() As String
        Dim ftd As String()
        ftd = Read_from_File(ftd_ssi)
        Dim uid As String = ftd(1)
        Return uid
    End Function


    ''' <summary>
    ''' The status depends on how many of the first six characters of the license tag are upper
    ''' case. For example, ABcdEF gives 4, which is partial rights; none gives blocked, and all six
    ''' give full rights.
    ''' </summary>
    Function getlicense()
        Dim str As String
        Dim denied As Integer = 0
        str = GetLicenseFromFile(LocateLisd_gif)
        ' A tag shorter than six characters, including the empty string when no record matches,
        ' makes Char.IsUpper throw.
        For q = 0 To 5

            If Char.IsUpper(str, q) = True Then
                denied += 1

            End If
        Next
        If denied = 0 Then
            ifblocked_txt.Text = "משתמש חסום"
        ElseIf denied > 0 And denied < 6 Then
            ifblocked_txt.Text = "הרשאות חלקיות"
        ElseIf denied = 6 Then
            ifblocked_txt.Text = "הרשאות מלאות"
        Else
            ifblocked_txt.Text = "קובץ פגום"
        End If

        Return 0
    End Function

    ''' <summary>
    ''' Returns Nothing both for a missing file and for a failed read; the failed read also shows a
    ''' message first. Callers index the result directly.
    ''' </summary>
    Public Function Read_from_File(ByVal FileFullPath As String) As String()
        If System.IO.File.Exists(FileFullPath) Then
            Try
                Return System.IO.File.ReadAllLines(FileFullPath, System.Text.Encoding.UTF8)
            Catch ex As Exception
                MsgBox("Read_from_File : " & ex.Message, MsgBoxStyle.OkOnly)
                Return Nothing
            End Try
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Reads the file twice: once for the message box and once for the return value.
    ''' </summary>
    Public Function Read_from_Ftd(ByVal FileFullPath As String) As String()
        If System.IO.File.Exists(FileFullPath) Then
            Try
                MsgBox(System.IO.File.ReadAllLines(FileFullPath, System.Text.Encoding.UTF8))
                Return System.IO.File.ReadAllLines(FileFullPath, System.Text.Encoding.UTF8)
            Catch ex As Exception
                MsgBox("Read_from_File : " & ex.Message, MsgBoxStyle.OkOnly)
                Return Nothing
            End Try
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the whole text, or an empty string on any error with the message placed in the ByRef
    ''' ErrInfo.
    ''' </summary>
    Function GetFileContents(ByVal FullPath As String, Optional ByRef ErrInfo As String = "") As String
        Dim strContents As String
        Dim objReader As StreamReader


        Try
            FullPath = FullPath.ToLower   'נקרא את הקובץ באותיות קטנות לא משנה רשומות באותיות גדולות
            ' True turns on encoding detection from a byte order mark.
            objReader = New StreamReader(FullPath, True)
            strContents = objReader.ReadToEnd()
            objReader.Close()

            Return strContents
        Catch Ex As Exception
            ErrInfo = Ex.Message


        End Try

        Return ""
    End Function

    ''' <summary>
    ''' Always appends and adds a newline. Callers that want to replace a file delete it first.
    ''' ErrInfo is ByVal, so the error text never reaches the caller; only False does.
    ''' </summary>
    Function SaveTextToFile(ByVal strData As String, ByVal FullPath As String, Optional ByVal ErrInfo As String = "") As Boolean
        Dim bAns As Boolean = False
        Dim objWriter As StreamWriter

        Try
            objWriter = New StreamWriter(FullPath, True)
            objWriter.Write(strData & Environment.NewLine)
            objWriter.Close()
            bAns = True
        Catch Ex As Exception
            ErrInfo = Ex.Message
        End Try

        Return bAns
    End Function

    ''' <summary>
    ''' Uses the first interface with a non-empty physical address and puts a dash after each byte
    ''' pair. For example, 001122AABBCC becomes 00-11-22-AA-BB-CC. Each Insert shifts later
    ''' positions by one, hence 2, 5, 8, 11 and 14.
    ''' </summary>
    Function ReadMacAddress()
        Dim maddr As String
        Dim m1 As String
        Try
            For Each nic As System.Net.NetworkInformation.NetworkInterface In System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces
                m1 = nic.GetPhysicalAddress.ToString
                If m1 = "" Then Continue For
                maddr = m1
                maddr = maddr.Insert(2, "-")
                maddr = maddr.Insert(5, "-")
                maddr = maddr.Insert(8, "-")
                maddr = maddr.Insert(11, "-")
                maddr = maddr.Insert(14, "-")

                Return maddr
            Next
        Catch ex As Exception
            MsgBox("אין או לא זוהה חיבור לרשת במחשב", MsgBoxStyle.Critical)
        End Try

        Return ""
    End Function

    Function GetComputerName()
        Dim comp As String = ""


        Return comp
    End Function

    Function GetUserName()
        Dim us As String = ""

        Return us
    End Function


    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub SendBug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub btnCompInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCompInfo.Click

        Dim ComputerInfo As New ComputerInformation
        ComputerInfo.Show()
    End Sub

    Private Sub btnRefreshModels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub


    ''' <summary>
    ''' Returns the same 10-character tag that getlicense grades.
    ''' </summary>
    Public Function LicenseInfo() As String
        Dim license As String = GetLicenseFromFile(LocateLisd_gif)

        Return license
    End Function

    Public Sub NeedPassword()
        Me.Show()
        Me.TopMost = True
    End Sub

    ''' <summary>
    ''' Matches a run of digits anywhere, so a1 gives True. Within this class it shadows the Visual
    ''' Basic IsNumeric.
    ''' </summary>
    Function IsNumeric(ByVal str As String)
        Dim MyCheck As New System.Text.RegularExpressions.Regex("\d+")

        Dim MyMatch = MyCheck.Match(str)
        If MyMatch.Success Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Blanks each line that contains the id and rewrites the whole file after every match, so the
    ''' emptied line stays in the file. A missing file makes lines Nothing, and the loop then
    ''' throws.
    ''' </summary>
    Function DeleteUserId(ByVal UserId As String, ByVal FullPath As String)
        Dim lines() = Read_from_File(FullPath)
        For index As Integer = 0 To lines.Length - 1
            If lines(index).Contains(UserId) Then
                lines(index) = ""
                System.IO.File.Delete(FullPath)
                Dim str As String = String.Join(vbNewLine, lines)
                SaveTextToFile(str, FullPath)
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Takes the id from ftd.ssi, removes records that contain it, then appends a fresh record with
    ''' a timestamp to lisd.gif via LocateLisd_gif rather than Fullpath.
    ''' </summary>
    Private Sub NewLicense(ByVal Fullpath As String, Optional ByVal OldUserId As String = "", Optional ByVal ReWriteUser As Boolean = False, Optional ByVal NewLicense As String = "FILENGiLGN")
        Dim index As Integer

        Dim NewUserId As String = ""
        Dim ftd = Read_from_File(ftd_ssi)
        Dim lines As String() = Read_from_File(Fullpath)
        NewUserId = ftd(1)

        ' lines was read before any deletion, so DeleteUserId may run once per matching line, each
        ' time rewriting the file.
        For index = 0 To lines.Length - 1
            If lines(index).ToString.Contains(ftd(1)) Then
                DeleteUserId(ftd(1), Fullpath)
            End If
        Next

        If Not NewUserId = "" Then
            SaveTextToFile(NewUserId & TextCodec(ReadMacAddress, False) & NewLicense & "_" & System.Environment.MachineName.ToString & "_" & System.Environment.UserName.ToString & System.DateTime.Now & Environment.NewLine, LocateLisd_gif)
        End If
    End Sub

    ''' <summary>
    ''' If the new id occurs more than once, the records are removed and regenerated. Then every
    ''' record holding the id from ftd.ssi gets the new id, and ftd.ssi's second line is set to it.
    ''' Both files are deleted and rewritten.
    ''' </summary>
    Function ChangeUserId(ByVal NewUserId As String, ByVal FullPath As String)
        Dim license As String
        license = GetFileContents(FullPath)
        ' Not found gives -1 for both indexes, and one occurrence gives equal indexes, so only
        ' duplicates differ.
        If license.LastIndexOf(NewUserId) <> license.IndexOf(NewUserId) Then
            MsgBox("נמצאה רשומה כפולה. משחזר נתונים.", MsgBoxStyle.Information)
            DeleteUserId(NewUserId, FullPath)
            NewLicense(FullPath, , True)
        End If
        Dim lines As String() = Read_from_File(FullPath)
        Dim lines_ftd As String() = Read_from_File(ftd_ssi)
        Dim IfAdd As Boolean = False

        For index As Integer = 0 To lines.Length - 1
            ' Contains with an empty string is true for every line, hence the empty-id guard. And
            ' evaluates both sides.
            If lines(index).Contains(lines_ftd(1)) And Not lines_ftd(1) = "" Then
                lines(index) = lines(index).Replace(lines_ftd(1), NewUserId)

            End If
        Next
        lines_ftd(1) = NewUserId
        Dim strftd As String = String.Join(vbNewLine, lines_ftd)
        Dim str As String = String.Join(vbNewLine, lines)
        System.IO.File.Delete(FullPath)
        SaveTextToFile(str, FullPath)
        System.IO.File.Delete(ftd_ssi)
        SaveTextToFile(strftd, ftd_ssi)

        Return True
    End Function

    Private Function CompareMacAddress(ByVal ComputerMacAddress As String, ByVal FileMacAddress As String) As Boolean

        If ComputerMacAddress = FileMacAddress Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Reads lisd.gif whatever fullPath is. It takes 24 characters starting 5 after the id. A
    ''' 17-character dashed MAC encodes to exactly 24 Base64 characters, and too short a remainder
    ''' throws.
    ''' </summary>
    Function ReadMacFromFilebyUserId(ByVal fullPath As String, ByVal userid As String)
        Dim macread As String = ""
        Dim lisd_string As String = GetFileContents(LocateLisd_gif)
        If lisd_string.Contains(userid) Then
            macread = lisd_string.Substring(lisd_string.IndexOf(userid) + 5, 24)
        End If


        Return macread
    End Function
    ''' <summary>
    ''' Returns the first 5-character line prefix that appears anywhere in ftd.ssi's text. A
    ''' non-empty line shorter than five characters makes Substring throw.
    ''' </summary>
    Function CheckedUserId(ByVal fullPath As String) As String
        Dim str As String = GetFileContents(fullPath)
        Dim line As String = ""
        Dim reader As New StringReader(str)
        Dim ftd_str As String = GetFileContents(ftd_ssi)


        Do While reader.Peek <> -1
            line = reader.ReadLine
            If line = "" Then

            Else

                line = line.Substring(0, 5)

                If ftd_str.Contains(line) And Not line Is "" Then
                    Return line 'userid poosal
                ElseIf line = "" Then
                    Return "" 'dont work
                End If
            End If
        Loop
        Return ""
    End Function
    ''' <summary>
    ''' True decodes and False encodes.
    ''' </summary>
    Public Function TextCodec(ByVal Pass As String, ByVal DecodePass As Boolean) As String
        If DecodePass = True Then
            Return Decode(Pass)
        Else
            Return Encode(Pass)
        End If

    End Function

    ''' <summary>
    ''' Invalid Base64 throws FormatException.
    ''' </summary>
    Public Function Decode(ByVal enc As String) As String
        Dim bytes() As Byte = Convert.FromBase64String(enc)
        Decode = (System.Text.Encoding.ASCII.GetString(bytes))
        Return Decode

    End Function

    ''' <summary>
    ''' ASCII turns non-ASCII characters into question marks before encoding.
    ''' </summary>
    Public Function Encode(ByVal dec As String) As String

        Dim ExportBytes(dec.Length) As Byte
        ExportBytes = System.Text.Encoding.ASCII.GetBytes(dec)
        Encode = Convert.ToBase64String(ExportBytes)
        Return Encode

    End Function

    ''' <summary>
    ''' The 5-character id plus the 24-character encoded MAC fill positions 0 to 28, so the tag
    ''' starts at 29 and is 10 long. A matching line of 30 to 38 characters makes Substring throw.
    ''' If the id is empty, every line matches.
    ''' </summary>
    Function GetLicenseFromFile(ByVal Fullpath As String)
        If File.Exists(Fullpath) Then
            Dim lines As String() = System.IO.File.ReadAllLines(Fullpath, System.Text.Encoding.UTF8)
            Dim str As String = CheckedUserId(LocateLisd_gif)
            Dim license As String = ""
            For index As Integer = 0 To lines.Length - 1
                If lines(index).Contains(str) And Not lines(index) = "" And lines(index).Length > 29 Then 'if the Id user > 10 change 29 to 30 or more.
                    license = lines(index).Substring(29, 10)
                    Return license


                End If
            Next

        End If

        Return ""
    End Function


    Private Sub change_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles change_btn.Click

        Dim ApplicationPath As String = Application.StartupPath.ToString
        Dim maddr As String = TextCodec(ReadMacAddress(), False)
        Dim license As String = GetLicenseFromFile(LocateLisd_gif)
        Dim uname As String = "TFBYNKJIOP"
        Dim code1 As String = codebox1.Text
        Dim code2 As String = codebox2.Text
        Dim code3 As String = codebox3.Text
        Dim code4 As String = codebox4.Text
        Dim code5 As String = codebox5.Text

        Dim sum As Integer = 0
        ' Non-numeric text in these boxes throws InvalidCastException when assigned to Integer.
        Dim usercode As Integer = usercode_txt.Text
        Dim usercode1 As Integer = 0
        Dim usercode2 As Integer = 0
        Dim userid_string As String = ""
        If code2 = Nothing Or code4 = Nothing Then
            MsgBox("אנא הכנס סיסמה!", MsgBoxStyle.Exclamation)
            Return
        End If
        usercode1 = code2
        usercode2 = code4
        ' usercode divided by the year gives the second back. For second 30, day 15 and code2
        ' 1234, code4 must equal the year plus 1279.
        sum = (usercode / (Now.Year)) + Now.Year + Now.Day + usercode1
        ' Only the lengths of boxes 1, 2, 3 and 5 are checked; code4 just has to equal sum.
        If Not (usercode2 = sum) Or Not (code1.Length = 4 And code2.Length = 4 And code3.Length = 4 And code5.Length = 4) Then
            MsgBox("סיסמה שגויה!", MsgBoxStyle.Critical)
            Return
        End If
        ' Prefixing 0 to the four digits gives the 5-character id that CheckedUserId and
        ' GetLicenseFromFile slice on.
        userid_string = "0" & code2

        If File.Exists(ftd_ssi) Then
            SaveTextToFile(ApplicationPath, ftd_ssi)
            SaveTextToFile(userid_string, ftd_ssi)
        End If
        If Not File.Exists(LocateLisd_gif) Then
            SaveTextToFile(userid_string & maddr & uname & "_" & System.Environment.MachineName.ToString & "_" & System.Environment.UserName.ToString, LocateLisd_gif)
        End If

        ' ftd.ssi is rebuilt with the path line first and the id line second, the order
        ' LocateLisd_gif and getuserid read.
        File.Delete(ftd_ssi)
        SaveTextToFile(ApplicationPath, ftd_ssi)
        SaveTextToFile(userid_string, ftd_ssi)
        DeleteUserId(userid_string, LocateLisd_gif)
        File.Delete(LocateLisd_gif)
        ' lisd.gif now holds a single record carrying the uname tag.
        SaveTextToFile(userid_string & maddr & uname & "_" & System.Environment.MachineName.ToString & "_" & System.Environment.UserName.ToString, LocateLisd_gif)

        MsgBox("כל השינוים בוצעו בהצלחה", MsgBoxStyle.Information)

    End Sub

    Private Sub CheckedListBoxLicense_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Rerunning startup makes a new challenge code, so a code worked out for the previous one no
    ''' longer passes.
    ''' </summary>
    Private Sub refresh_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles refresh_btn.Click
        Me.Refresh()
        startup()
        check_files_exist()
        getlicense()
        codebox1.Text = ""
        codebox2.Text = ""
        codebox3.Text = ""
        codebox4.Text = ""
        codebox5.Text = ""

    End Sub

    ''' <summary>
    ''' Starts DaldeRelInfo.exe from the startup folder and closes this form; if that file is
    ''' absent, only a message is shown.
    ''' </summary>
    Private Sub advanced_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles advanced_btn.Click

        Dim advancedPath As String = Application.StartupPath


        advancedPath += "\DaldeRelInfo.exe"


        If File.Exists(advancedPath) Then

            Process.Start(advancedPath)
            Me.Close()


        Else
            MsgBox("לא ניתן להפעיל הגדרות מורחבות", MsgBoxStyle.Exclamation)

        End If

    End Sub

    Private Sub btnBckp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBckp.Click
        backup.Show()

    End Sub

    Private Sub btnDwnldFix_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDwnldFix.Click
        ' The folder comes from the Update_Location profile field. When that field is empty, fpath
        ' is just the bare file name.
        Dim fpath As String = LoadProfile("Update_Location") & "DaldeRel_fix.exe"

        Dim objFSI As New IO.FileInfo(fpath)
        Dim day As Date
        day = Today.ToString()
        Dim expireday = CDate(objFSI.LastWriteTime.Date.ToString)
        Dim durDays As Integer
        ' Counts day boundaries from the file's last write date to today; the result is only used
        ' when Dir finds the file.
        durDays = DateDiff("d", expireday, day)
        Dim message As String
        If Dir(fpath, vbNormal) <> "" Then
            ' Eight days or more since the last write blocks running it.
            If durDays > 7 Then
                message = "קובץ לא חודש במשך " & durDays & " ימים. נא ליצור קשר אם איש רשת להורדת קובץ מעודכן"
                MsgBox(message, MsgBoxStyle.Critical)
                Me.Close()
            Else
                Process.Start(fpath)
            End If

        Else
            ' A missing file makes the shell open the download address with its default handler.
            MsgBox("קובץ לא נמצא בנתיב תחזוקה,  כעת מוריד קובץ מעודכן", MsgBoxStyle.Exclamation)
            Process.Start("http://downloads.example/x/dalderel_fix.exe")
        End If

    End Sub

    ''' <summary>
    ''' The form is hidden and given a second to disappear before the modal capture dialog opens,
    ''' then shown again.
    ''' </summary>
    Private Sub SendBug_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendBug.Click
        Dim screenc As New ScreenCapture
        Me.Hide()
        Threading.Thread.Sleep(1000)
        screenc.ShowDialog()
        Me.Show()


    End Sub
    ''' <summary>
    ''' Returns the inner text of the first element named FieldName under any child of the
    ''' document's second top-level node. It returns an empty string for a missing file, a missing
    ''' field or any exception.
    ''' </summary>
    Public Function LoadProfile(ByVal FieldName As String) As String
        Dim FN As String = ""
        Try
            ' A relative path, resolved against the current directory rather than the startup
            ' folder.
            FN = "UserProfile/Profile1.Upi"

            Dim ProfileXml As New Xml.XmlDocument
            ' With no resolver, external entities and DTDs are not fetched while loading.
            ProfileXml.XmlResolver = Nothing

            If IO.File.Exists(FN) = False Then Return ""

            ProfileXml.Load(FN)
            For Each UPitem As Xml.XmlNode In ProfileXml.ChildNodes.Item(1).ChildNodes
                Dim UpiE As Xml.XmlElement = UPitem(FieldName)
                If UpiE IsNot Nothing Then Return UpiE.InnerText
            Next
            Return ""
        Catch ex As Exception
            Return ""
        End Try

    End Function


End Class

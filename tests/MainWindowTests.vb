Imports System.IO
Imports System.Net.NetworkInformation
Imports WindowsApplication1

Public Class MainWindowTests
    Inherits InstallTest

    ' This computer's first MAC address, as the program writes it into lisd.gif (the loopback has none).
    Private Shared Function MacAddress() As String
        ' Takes the first interface whose physical address is non-empty; ToString gives twelve hex
        ' digits with no separators, e.g. 001A2B3C4D5E.
        Dim hex = NetworkInterface.GetAllNetworkInterfaces().Select(Function(n) n.GetPhysicalAddress.ToString).First(Function(a) a <> "")
        ' Splits those twelve digits into six pairs joined by dashes: 001A2B3C4D5E becomes
        ' 00-1A-2B-3C-4D-5E.
        Return String.Join("-", Enumerable.Range(0, 6).Select(Function(i) hex.Substring(i * 2, 2)))
    End Function

    <Fact>
    Public Sub StartShowsUserIdCodeAndBlockedLicenceWrittenWithMac()
        Dim main = ShowMain()

        Assert.Equal("12345", main.userid_txt.Text)
        ' The displayed code is checked only as a multiple of the current year.
        Assert.Equal(0, CInt(main.usercode_txt.Text) Mod Now.Year)
        Assert.Equal("משתמש חסום", main.ifblocked_txt.Text)
        Dim lisd = File.ReadAllText(Path.Combine(Install.Folder, "lisd.gif"))
        ' lisd.gif must begin with five zeros, the Base64 of the dashed MAC's ASCII bytes, then
        ' useridx_.
        Assert.StartsWith("00000" & Convert.ToBase64String(Text.Encoding.ASCII.GetBytes(MacAddress())) & "useridx_", lisd)
    End Sub

    <Fact>
    Public Sub StartOutsideInstallFolderSaysSoAndCloses()
        ' With no DaldeRel.exe beside the program, start-up treats the folder as not the main
        ' install path, shows one message and closes.
        File.Delete(Path.Combine(Install.Folder, "DaldeRel.exe"))
        Dim main = WindowsApplication1.My.MyProject.Forms.DaldeRelInfo

        Assert.Equal({"התוכנה לא יכולה לפעול. היא לא נמצאת בנתיב ההתקנה הראשי"}, Modals(AddressOf main.Show))
        Assert.True(main.IsDisposed)
    End Sub

    <Fact>
    Public Sub RefreshShowsChangedUserId()
        Dim main = ShowMain()
        ' ftd.ssi holds the folder then the user id, one per line; only the id changes.
        File.WriteAllText(Path.Combine(Install.Folder, "ftd.ssi"), Install.Folder & vbNewLine & "54321" & vbNewLine)

        Assert.Empty(Modals(AddressOf main.refresh_btn.PerformClick))

        Assert.Equal("54321", main.userid_txt.Text)
    End Sub

    <Fact>
    Public Sub ChangeRefusesEmptyAndWrongPasswordAndKeepsFiles()
        Dim main = ShowMain()
        Dim ftd = File.ReadAllText(Path.Combine(Install.Folder, "ftd.ssi"))
        Dim lisd = File.ReadAllText(Path.Combine(Install.Folder, "lisd.gif"))

        Assert.Equal({"אנא הכנס סיסמה!"}, Modals(Sub() main.change_btn.PerformClick()))
        ' With every box filled, the empty-password message gives way to the wrong-password one.
        For Each box In {main.codebox1, main.codebox2, main.codebox3, main.codebox5}
            box.Text = "1111"
        Next
        main.codebox4.Text = "0"
        Assert.Equal({"סיסמה שגויה!"}, Modals(Sub() main.change_btn.PerformClick()))

        ' Both refusals leave ftd.ssi and lisd.gif byte for byte as start-up wrote them.
        Assert.Equal(ftd, File.ReadAllText(Path.Combine(Install.Folder, "ftd.ssi")))
        Assert.Equal(lisd, File.ReadAllText(Path.Combine(Install.Folder, "lisd.gif")))
    End Sub

    <Fact>
    Public Sub ComputerInformationShowsNameAndMac()
        Assert.Empty(Modals(AddressOf ShowMain().btnCompInfo.PerformClick))

        Dim info = Application.OpenForms.OfType(Of ComputerInformation).Single()
        Assert.Equal(Environment.MachineName, info.compname_txt.Text)
        ' Compared with the same dashed format MacAddress builds.
        Assert.Equal(MacAddress(), info.mac_txt.Text)
    End Sub

    <Fact>
    Public Sub ScreenCaptureShowsWholeScreenAndPhone()
        Dim shown As Size, phone As String = Nothing

        Dim main = ShowMain()
        ' The screen capture opens modally, so the look callback reads it before Modals closes it.
        Modals(AddressOf main.SendBug.PerformClick,
               Sub(f)
                   Dim capture = DirectCast(f, ScreenCapture)
                   shown = capture.PictureBox1.Image.Size
                   phone = capture.phone_lbl.Text
               End Sub)

        Assert.Equal(Screen.PrimaryScreen.Bounds.Size, shown)
        Assert.Contains("03-5550100", phone)
    End Sub
End Class

''' <summary>
''' Shows this computer's identity on load: machine name, user, OS version, MAC address and install
''' folder.
''' </summary>
Public Class ComputerInformation

    Private Sub ComputerInformation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        compname_txt.Text = System.Environment.MachineName
        username_txt.Text = System.Environment.UserName
        os_txt.Text = System.Environment.OSVersion.VersionString
        mac_txt.Text = My.Forms.DaldeRelInfo.ReadMacAddress()
        ' StartupPath is the running executable's folder.
        installdir_txt.Text = Application.StartupPath
    End Sub

End Class

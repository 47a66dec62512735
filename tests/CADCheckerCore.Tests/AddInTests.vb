Imports Autodesk.AutoCAD.ApplicationServices

Public Class AddInTests

    Private Const InstallFolder As String = "C:\Program Files\Telsatra\CAD Checker 2024\"

    <Fact>
    Public Sub LoadFillsTheGlobalFolderAndAddsThePaths()
        Dim files As AcadPreferencesFiles = CType(Application.AcadApplication, AcadApplication).Preferences.Files
        ' With C:\Support set beforehand, loading must give the install folder, then a semicolon,
        ' then C:\Support.
        files.SUPPORTPATH = "C:\Support"
        LoadAddIn()

        For Each name As String In {"options.cco", "Reports\report.xslt", "Reports\style.css", "CADChecker_User_Guide.pdf", "Reports\Images\Logo.png", "Reports\Images\STDR_layer.png", "Reports\Images\STDR_FolderFile.png"}
            Assert.True(IO.File.Exists("C:\ProgramData\Telsatra\CadChecker\" & name), name)
        Next
        Assert.Equal(InstallFolder & ";C:\Support", files.SUPPORTPATH)
        ' TRUSTEDPATHS starts empty, yet the expected result still carries the separator: the
        ' install folder followed by a semicolon.
        Assert.Equal(InstallFolder & ";", Core.Application.GetSystemVariable("TRUSTEDPATHS"))
    End Sub

    <Fact>
    Public Sub LoadKeepsAnEditedOptionsFileAndAppendsToTrustedPaths()
        LoadAddIn()
        IO.File.WriteAllText("C:\ProgramData\Telsatra\CadChecker\options.cco", "edited")
        Core.Application.SetSystemVariable("TRUSTEDPATHS", "C:\Trusted")

        ' Two more Initialize calls over an existing list must leave options.cco as edited and
        ' append the install folder once, so C:\Trusted becomes C:\Trusted, a semicolon and the
        ' folder, with no second copy.
        Call New MyPlugin().Initialize()
        Call New MyPlugin().Initialize()

        Assert.Equal("edited", IO.File.ReadAllText("C:\ProgramData\Telsatra\CadChecker\options.cco"))
        Assert.Equal("C:\Trusted;" & InstallFolder, Core.Application.GetSystemVariable("TRUSTEDPATHS"))
    End Sub

    <Fact>
    Public Sub AboutShowsTheAddInsVersionAndCopyright()
        Dim version As String = Nothing, copyright As String = Nothing
        ' CCAbout shows AboutForm modally, so the labels are read and OK is clicked in this
        ' handler, which is set up before the call.
        WhenShown(Of AboutForm)(Sub(frm)
                                    version = frm.lblVersion.Text
                                    copyright = frm.lblCopyright.Text
                                    frm.cmdOK.PerformClick()
                                End Sub)
        CCManager.CCAbout()

        Dim addIn As Version = GetType(CCManager).Assembly.GetName.Version
        Assert.Equal("Version: " & addIn.Major & "." & addIn.Minor, version)
        Assert.Equal("Copyright © Telsatra 2024", copyright)
    End Sub

End Class

Imports System.Globalization
Imports W10MPCL

Public Class WinAppsTests
    Implements IDisposable

    ''' <summary>
    ''' Captured when the test instance is built, before Open changes the culture, so Dispose can
    ''' put it back.
    ''' </summary>
    Private ReadOnly language As CultureInfo = CultureInfo.CurrentUICulture
    Private screen As frmWinApps

    Public Sub New()
        ResetWindows()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closes the form and restores the culture, so later tests don't inherit the one this test
        ' set.
        screen.Dispose()
        CultureInfo.CurrentUICulture = language
    End Sub

    ''' <summary>
    ''' The culture is set before the form is built so its load uses that language; the form is kept
    ''' in the field for Dispose.
    ''' </summary>
    Private Function Open(ByVal culture As String) As frmWinApps
        CultureInfo.CurrentUICulture = New CultureInfo(culture)
        screen = New frmWinApps
        screen.Show()
        Return screen
    End Function

    <Fact>
    Public Sub TranslatesItsTextsOnLoad()
        Open("en-US")
        Assert.Equal("Fix Windows settings", screen.gbFixSettings.Text)
        Assert.Equal("Only the built-in apps", screen.cbOnlyBuiltInApps.Text)
        Assert.Equal("&Start", screen.btnxRegWinStore.Text)
    End Sub

    <Fact>
    Public Sub GermanKeepsTheDesignerTexts()
        Open("de-DE")
        ' These differ from the en-US texts, so German gets no translation on load and keeps the
        ' form's own texts.
        Assert.Equal("Fix settings in Windows", screen.gbFixSettings.Text)
        Assert.Equal("Only re-register Built-in Apps", screen.cbOnlyBuiltInApps.Text)
    End Sub

    <Fact>
    Public Sub FixSettingsRegistersTheAppInstallerInPowerShell()
        Click(Open("en-US").btnxFixSettings)
        ' The whole command line is matched, including the quoted manifest path.
        Assert.Contains("powershell.exe -NoProfile -ExecutionPolicy Bypass -Command get-AppXPackage -name Microsoft.DesktopAppInstaller | foreach {Add-AppxPackage -DisableDevelopmentMode -register ""$($_.InstallLocation)\AppxManifest.xml""}", StandinLog("powershell.exe"))
    End Sub

    <Fact>
    Public Sub ReRegisterStoreRegistersTheStoreInPowerShell()
        Click(Open("en-US").btnxRegWinStore)
        Assert.Contains("get-AppXPackage -name Microsoft.WindowsStore | foreach", StandinLog("powershell.exe"))
    End Sub

    <Fact>
    Public Sub ReRegisterAppsTakesEveryAppOrOnlyTheBuiltInOnes()
        Click(Open("en-US").btnXRegAllWinApps)
        Assert.Contains("get-AppXPackage | foreach", StandinLog("powershell.exe"))
        screen.cbOnlyBuiltInApps.Checked = True
        Click(screen.btnXRegAllWinApps)
        ' The match is exact, including the two spaces before where.
        Assert.Contains("get-AppXPackage -user $env:USERNAME |  where {$_.publisher -like ""*Microsoft*""}", StandinLog("-like"))
    End Sub

    <Fact>
    Public Sub StartTroubleshooterWritesTheTroubleshooterToTheTempFolder()
        Dim troubleshooter = KnownFolder.Folder_UserTemp & "\Windows8System-Check.exe"
        ' File.Delete does nothing when the file is missing; deleting first means the read below
        ' proves this click wrote it.
        IO.File.Delete(troubleshooter)
        Answer(Sub() Click(Open("en-US").btnXStartTroubleshooter))
        ' The written bytes must equal the startmenu resource.
        Assert.Equal(My.Resources.startmenu, IO.File.ReadAllBytes(troubleshooter))
    End Sub
End Class

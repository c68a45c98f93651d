' Offers repair actions for Windows apps: re-registering the Store, the App Installer package, and
' either all AppX packages or only those from Microsoft, plus launching a bundled troubleshooter.
' On load, the form first localizes its texts and then applies font size and icon colours. Each
' repair button builds a one-line PowerShell command list and passes it to
' ExcutePowershellScript.StartScript with this form and False. The troubleshooter button writes an
' embedded resource to a temporary executable and starts it.
Imports System.IO
Imports DevComponents.AdvTree
Imports Microsoft.Win32
Imports W10MPCL
Namespace RepairCenter
Public Class frmWinApps

    Private Sub frmWinApps_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MultiLanguage()
        SetControlProperty()
    End Sub

    Private Sub MultiLanguage()
        ' Texts are only replaced when the current language is not DE_DE, so in German every
        ' control keeps the text it already has.
        If W10MPCL.MultiLanguage.CurrentLanguage <> W10MPCL.MultiLanguage.LanguageType.DE_DE.ToString Then
            W10MPCL.MultiLanguage.ComponentUpdateLangText(Me.stiWinApps1, LanguageCode.STABMISC)
            W10MPCL.MultiLanguage.ComponentUpdateLangText(Me.gbRegStore, LanguageCode.REREGWINSTORE)
            W10MPCL.MultiLanguage.ComponentUpdateLangText(Me.lblRegWinStore, LanguageCode.REREGWINSTORELABEL)
            W10MPCL.MultiLanguage.ComponentUpdateLangText(Me.gbFixSettings, LanguageCode.GBFIXWINSETTINGS)
            W10MPCL.MultiLanguage.ComponentUpdateLangText(Me.lblFixSettings, LanguageCode.LBLFIXSETTINGS)
            W10MPCL.MultiLanguage.ComponentUpdateLangText(Me.gbRegWinApp, LanguageCode.GBRegWinApp)
            W10MPCL.MultiLanguage.ComponentUpdateLangText(Me.lblRegWinApps, LanguageCode.LBLREGWINAPPS)
            W10MPCL.MultiLanguage.ComponentUpdateLangText(Me.cbOnlyBuiltInApps, LanguageCode.CHECKBOXONLYBUILTINAPPS)
            W10MPCL.MultiLanguage.ComponentUpdateLangText(Me.gbStartTroubleshooter, LanguageCode.GBTROUBLESHOOTING)
            W10MPCL.MultiLanguage.ComponentUpdateLangText(Me.lblStartTroubleshooter, LanguageCode.LBLTROUBLESHOOT)

            ' Unlike the group boxes and labels above, these buttons are updated through the
            ' overload that takes no LanguageCode.
            W10MPCL.MultiLanguage.ComponentUpdateLangText(Me.btnxFixSettings)
            W10MPCL.MultiLanguage.ComponentUpdateLangText(Me.btnxRegWinStore)
            W10MPCL.MultiLanguage.ComponentUpdateLangText(Me.btnXRegAllWinApps)
            W10MPCL.MultiLanguage.ComponentUpdateLangText(Me.btnXStartTroubleshooter)
        End If
    End Sub

    Private Sub SetControlProperty()
        ' This runs after MultiLanguage in the Load handler, so the font size is applied to the
        ' already replaced texts.
        FormSetting.SetFormAllControlsFontSize(Me)
        SetDotNetBar.SetSymbolIconColor(Me)
    End Sub

    Private Sub btnxFixSettings_Click(sender As Object, e As EventArgs) Handles btnxFixSettings.Click
        Dim listScriptCmd As ArrayList = New ArrayList

        ' For each matching package, $_.InstallLocation gives the folder whose AppxManifest.xml
        ' Add-AppxPackage -register reads, so the app is re-registered from its existing files
        ' rather than downloaded again.
        listScriptCmd.Add("get-AppXPackage -name Microsoft.DesktopAppInstaller | foreach {Add-AppxPackage -DisableDevelopmentMode -register ""$($_.InstallLocation)\AppxManifest.xml""}")

        ExcutePowershellScript.StartScript(Me, listScriptCmd, False)
    End Sub

    Private Sub btnxRegWinStore_Click(sender As Object, e As EventArgs) Handles btnxRegWinStore.Click
        Dim listScriptCmd As ArrayList = New ArrayList

        listScriptCmd.Add("get-AppXPackage -name Microsoft.WindowsStore | foreach {Add-AppxPackage -DisableDevelopmentMode -register ""$($_.InstallLocation)\AppxManifest.xml""}")
        ExcutePowershellScript.StartScript(Me, listScriptCmd, False)
    End Sub

    Private Sub btnXRegAllWinApps_Click(sender As Object, e As EventArgs) Handles btnXRegAllWinApps.Click
        Dim listScriptCmd As ArrayList = New ArrayList
        ' Unchecked selects every package get-AppXPackage returns. Checked narrows the list to the
        ' current user's packages whose publisher contains Microsoft, because -like with wildcards
        ' on both sides matches that text anywhere and ignores case.
        If cbOnlyBuiltInApps.Checked = False Then
            listScriptCmd.Add("get-AppXPackage | foreach {Add-AppxPackage -DisableDevelopmentMode -register ""$($_.InstallLocation)\AppxManifest.xml""}")
        Else
            listScriptCmd.Add("get-AppXPackage -user $env:USERNAME |  where {$_.publisher -like ""*Microsoft*""} | foreach {Add-AppxPackage -register ""$($_.InstallLocation)\AppxManifest.xml"" -DisableDevelopmentMode}")
        End If

        ExcutePowershellScript.StartScript(Me, listScriptCmd, False)
    End Sub

    Private Sub btnXStartTroubleshooter_Click(sender As Object, e As EventArgs) Handles btnXStartTroubleshooter.Click
        Try
            ' Each click overwrites the same file in the user temp folder; any exception from
            ' writing or launching ends the handler with its message.
            Dim tempFile = KnownFolder.Folder_UserTemp & "\Windows8System-Check.exe"
            IO.File.WriteAllBytes(tempFile, My.Resources.startmenu)
            While Not IO.File.Exists(tempFile)
                System.Windows.Forms.Application.DoEvents()
            End While
            ' Start does not wait for the tool to exit, so the handler returns right away and the
            ' form stays responsive.
            Dim sp As New Process
            sp.StartInfo.FileName = tempFile
            sp.Start()
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
    End Sub
End Class
End Namespace

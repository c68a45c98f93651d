''' <summary>
''' Drives the misc repair screen: the constructor opens it from its menu item on the fresh main
''' window, and each test clicks one of its buttons through Host.Click. Answer closes every message
''' box the click raises and returns its caption and text, which the tests compare with the expected
''' messages. After that the tests check the files, registry keys, button state or status label the
''' repair should leave.
''' </summary>
Public Class MiscRepairTests
    Inherits MainWindowTest

    Private Const Done As String = "การทำงานเสร็จสิ้น."
    Private ReadOnly screen As frmMiscRepair

    Public Sub New()
        main.BIMiscRepair.RaiseClick()
        screen = Child(Of frmMiscRepair)(main)
    End Sub

    <Fact>
    Public Sub WordTemplateRepairDeletesTheGlobalTemplates()
        Dim templates = IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Microsoft\Templates\").FullName
        IO.File.WriteAllText(templates & "Normal.dot", "")
        IO.File.WriteAllText(templates & "Adddins.dot", "")
        Assert.Single(Answer(Sub() Click(screen.btnFixWord)))
        Assert.Empty(IO.Directory.GetFiles(templates))
    End Sub

    <Fact>
    Public Sub MediaPlayerLibraryRepairDeletesTheLibrary()
        Dim library = IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\Microsoft\Media Player").FullName
        IO.File.WriteAllText(IO.Path.Combine(library, "CurrentDatabase_372.wmdb"), "")
        Assert.Equal({("Repair Center", Done)}, Answer(Sub() Click(screen.btnFixWMPLibrary)))
        Assert.Empty(IO.Directory.GetFiles(library))
    End Sub

    <Fact>
    Public Sub WaveMapperRepairStopsWhereTheDriverIsMissing()
        Dim messages = Answer(Sub() Click(screen.btnFixWaveMapper))
        Assert.Contains("msacm32.drv", messages.Single().Text)
        ' The msacm key is still absent, so the repair stops before writing any registry value.
        Assert.Null(Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Hardware Profiles\Current\System\CurrentControlSet\Control\MediaResources\msacm"))
    End Sub

    <Fact>
    Public Sub AChosenFolderEnablesAttributeRepairButProgramFilesIsRefused()
        Dim folder = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
        ' Clicks the folder picker and answers it by setting the chosen path and OK, which closes
        ' it; returns the message boxes raised.
        Dim choose = Function(path As String) Answer(Sub() Click(screen.PBOpenFolder), Sub(dialog)
                                                                                            screen.FolderBrowserDialog1.SelectedPath = path
                                                                                            dialog.DialogResult = DialogResult.OK
                                                                                        End Sub)
        Assert.False(screen.btnFixFileAttribute.Enabled)
        Assert.Empty(choose(folder))
        ' The screen shows the chosen folder with a trailing backslash.
        Assert.Equal(folder & "\", screen.TBFixFolderFileAttribute.Text)
        Assert.True(screen.btnFixFileAttribute.Enabled)

        ' Pointed into the test folder so choosing it hits the refusal; reset in Finally so later
        ' tests see no override.
        Environment.SetEnvironmentVariable("programfiles", folder & "\Program Files")
        Try
            Assert.Equal({("Repair Center", "ไม่สามารถเลือก Program Files ได้.")}, choose(folder & "\Program Files"))
            ' A refused choice keeps the earlier folder.
            Assert.Equal(folder & "\", screen.TBFixFolderFileAttribute.Text)
        Finally
            Environment.SetEnvironmentVariable("programfiles", Nothing)
        End Try
        screen.TBFixFolderFileAttribute.Text = ""
        Assert.False(screen.btnFixFileAttribute.Enabled)
    End Sub

    <Fact>
    Public Sub AttributeRepairRunsAndSaysItIsDone()
        screen.TBFixFolderFileAttribute.Text = IO.Path.GetTempPath()
        Assert.Equal({("Repair Center", Done)}, Answer(Sub() Click(screen.btnFixFileAttribute)))
        Assert.Equal("จบกระบวน", main.LabelItem1.Text)
    End Sub
End Class

Imports System.Reflection
Imports System.Runtime.Serialization
Imports DevComponents.DotNetBar
Imports W7MPCL

''' <summary>
''' The Windows stand-in of stubs/windows and the program's windows, as the tests drive them.
''' </summary>
Friend Module Host
    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
    Private ReadOnly StandinLogPath As String = If(Environment.GetEnvironmentVariable("WINDOWS_STANDIN_LOG"), "/tmp/windows-standin.log")

    ''' <summary>
    ''' Seeds the registry as a Windows 7 machine has it and empties the stand-in log.
    ''' </summary>
    Friend Sub ResetWindows()
        SeedRegistry.Main()
        IO.File.Delete(StandinLogPath)
    End Sub

    ''' <summary>
    ''' The stand-in log once it holds line, or as it is after ten seconds.
    ''' </summary>
    Friend Function StandinLog(ByVal line As String) As String
        Dim log = ""
        For attempt = 1 To 100
            If IO.File.Exists(StandinLogPath) Then log = IO.File.ReadAllText(StandinLogPath)
            If log.Contains(line) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Return log
    End Function

    ''' <summary>
    ''' A process listed under name: a copy of sleep, as the process list names a program after its file.
    ''' </summary>
    Friend Function StartProcessNamed(ByVal name As String) As Process
        Dim file = IO.Path.Combine(IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName, name)
        IO.File.Copy("/bin/sleep", file)
        Dim started = Process.Start(file, "60")
        Threading.SpinWait.SpinUntil(Function() Process.GetProcessesByName(name).Any(Function(listed) listed.Id = started.Id), 5000)
        Return started
    End Function

    ''' <summary>
    ''' frmMain as the program builds it once the start checks have passed: its constructor would
    ''' run the registration check, which refuses here, so the form is made without it and then
    ''' given what InitializeMainForm does after the checks.
    ''' </summary>
    Friend Function OpenMainWindow() As frmMain
        Dim main = DirectCast(FormatterServices.GetUninitializedObject(GetType(frmMain)), frmMain)
        GetType(Form).GetConstructor(Type.EmptyTypes).Invoke(main, Nothing)
        CallHidden(main, "InitializeComponent")
        DotNetBarColorSchemeType.SetDotNetBarColorSchemeStyle(New StyleManager)
        FormSetting.SetMDIClientFlat(main)
        CallHidden(main, "SetItemPanelDPI")
        frmSystemRepair.ObjfrmMain = main
        frmMiscRepair.ObjfrmMain = main
        CallHidden(main, "BISystemRepair_Click", main.BISystemRepair, Nothing)
        main.BISystemRepair.Checked = True
        main.Show()
        Return main
    End Function

    Friend Function CallHidden(ByVal target As Object, ByVal method As String, ParamArray arguments As Object()) As Object
        Return target.GetType().GetMethod(method, Hidden).Invoke(target, arguments)
    End Function

    ''' <summary>
    ''' A mouse click on control.
    ''' </summary>
    Friend Sub Click(ByVal control As Control)
        GetType(Control).GetMethod("OnClick", Hidden).Invoke(control, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' The open MDI child of main of type T.
    ''' </summary>
    Friend Function Child(Of T As Form)(ByVal main As frmMain) As T
        Return main.MdiChildren.OfType(Of T)().Single()
    End Function

    ''' <summary>
    ''' Runs action and answers each modal window it opens: a message box is closed and its caption
    ''' and text kept; any other window goes to answerDialog, or is closed.
    ''' </summary>
    Friend Function Answer(ByVal action As Action, Optional ByVal answerDialog As Action(Of Form) = Nothing) As List(Of (Caption As String, Text As String))
        Dim messages As New List(Of (Caption As String, Text As String))
        Dim answered As New HashSet(Of Form)
        answerDialog = If(answerDialog, Sub(dialog) dialog.Close())
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       For Each dialog In Application.OpenForms.Cast(Of Form)().Where(Function(form) form.Modal AndAlso answered.Add(form)).ToList()
                                           Dim text = dialog.GetType().GetField("msgbox_text", Hidden)
                                           If text Is Nothing Then
                                               answerDialog(dialog)
                                           Else
                                               messages.Add((dialog.Text, CStr(text.GetValue(dialog))))
                                               dialog.Close()
                                           End If
                                       Next
                                   End Sub
            timer.Start()
            action()
        End Using
        Return messages
    End Function
End Module

''' <summary>
''' Tests that start from the main window, opened behind the start checks on a freshly seeded
''' Windows stand-in.
''' </summary>
Public MustInherit Class MainWindowTest
    Implements IDisposable

    Protected ReadOnly main As frmMain

    Protected Sub New()
        ResetWindows()
        main = OpenMainWindow()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        main.Dispose()
    End Sub
End Class

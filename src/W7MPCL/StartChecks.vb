Imports Microsoft.Win32

Namespace W7MPCL

    Public Module DetectWindowsVersion
        ''' <summary>
        ''' True on Windows 7 (NT 6.1) or later, as the machine's registry gives its version; else
        ''' the user is told, and False.
        ''' </summary>
        Public Function WindowsVersionOK() As Boolean
            Dim version As Version = Nothing
            Dim currentVersion = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion")
            If currentVersion IsNot Nothing AndAlso Version.TryParse(CStr(currentVersion.GetValue("CurrentVersion", "")), version) AndAlso version >= New Version(6, 1) Then Return True
            MessageBox.Show("This program needs Windows 7 or later.", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End Function
    End Module

    Public Module InstanceRunning
        ''' <summary>
        ''' True when another copy of this program is already running.
        ''' </summary>
        Public Function InstanceRunning() As Boolean
            Return Process.GetProcessesByName(Process.GetCurrentProcess().ProcessName).Length > 1
        End Function
    End Module

    Public Module RegisterPWDOK
        Private ReadOnly RegistrationKey As String = "Software\" & My.Application.Info.ProductName & "\Registration"

        ''' <summary>
        ''' The licence check: the stored registration (user name and registration code) must pass
        ''' the maker's licence service. Without one, the registration prompt is shown over owner,
        ''' and a registration that passes is stored; one that fails is refused. False unless a
        ''' registration passed.
        ''' </summary>
        Public Function RegisteredAndPasswordOK(ByVal owner As Form) As Boolean
            Dim stored = Registry.CurrentUser.OpenSubKey(RegistrationKey)
            If stored IsNot Nothing AndAlso LicenceService.Validate(CStr(stored.GetValue("UserName", "")), CStr(stored.GetValue("Code", ""))) Then Return True
            Using prompt As New RegistrationPrompt
                If prompt.ShowDialog(owner) <> DialogResult.OK Then Return False
                If LicenceService.Validate(prompt.UserName, prompt.Code) Then
                    Dim registration = Registry.CurrentUser.CreateSubKey(RegistrationKey)
                    registration.SetValue("UserName", prompt.UserName)
                    registration.SetValue("Code", prompt.Code)
                    Return True
                End If
            End Using
            MessageBox.Show("The registration code is not valid.", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End Function
    End Module

    ''' <summary>
    ''' Asks for the user name and the registration code.
    ''' </summary>
    Friend Class RegistrationPrompt
        Inherits Form

        Private ReadOnly txtUserName As New TextBox With {.Location = New Point(130, 15), .Width = 200}
        Private ReadOnly txtCode As New TextBox With {.Location = New Point(130, 45), .Width = 200}

        Public Sub New()
            Dim btnRegister As New Button With {.Text = "Register", .DialogResult = DialogResult.OK, .Location = New Point(174, 80)}
            Dim btnCancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel, .Location = New Point(255, 80)}
            Controls.AddRange({New Label With {.Text = "User name:", .Location = New Point(12, 18), .AutoSize = True}, txtUserName,
                               New Label With {.Text = "Registration code:", .Location = New Point(12, 48), .AutoSize = True}, txtCode,
                               btnRegister, btnCancel})
            AcceptButton = btnRegister
            CancelButton = btnCancel
            ClientSize = New Size(345, 115)
            FormBorderStyle = FormBorderStyle.FixedDialog
            MaximizeBox = False
            MinimizeBox = False
            StartPosition = FormStartPosition.CenterParent
            Text = "Register " & My.Application.Info.Title
        End Sub

        Public ReadOnly Property UserName As String
            Get
                Return txtUserName.Text.Trim()
            End Get
        End Property

        Public ReadOnly Property Code As String
            Get
                Return txtCode.Text.Trim()
            End Get
        End Property
    End Class

End Namespace

Imports System.Globalization

Namespace W10MPCL

    ''' <summary>
    ''' The texts the forms translate, each a key in the language tables.
    ''' </summary>
    Public Enum LanguageCode
        STABMISC
        REREGWINSTORE
        REREGWINSTORELABEL
        GBFIXWINSETTINGS
        LBLFIXSETTINGS
        GBRegWinApp
        LBLREGWINAPPS
        CHECKBOXONLYBUILTINAPPS
        GBTROUBLESHOOTING
        LBLTROUBLESHOOT
    End Enum

    ''' <summary>
    ''' Translates the forms' texts from the language tables that ship with the program
    ''' (Languages\&lt;language&gt;.txt, one "key=text" line a text).
    ''' </summary>
    Public Module MultiLanguage
        Public Enum LanguageType
            EN_US
            DE_DE
        End Enum

        ''' <summary>
        ''' The user's UI language as a LanguageType name, such as EN_US.
        ''' </summary>
        Public ReadOnly Property CurrentLanguage As String
            Get
                Return CultureInfo.CurrentUICulture.Name.Replace("-", "_").ToUpperInvariant()
            End Get
        End Property

        Public Sub ComponentUpdateLangText(ByVal component As Object, ByVal code As LanguageCode)
            UpdateText(component, code.ToString())
        End Sub

        ''' <summary>
        ''' Translates component by its name.
        ''' </summary>
        Public Sub ComponentUpdateLangText(ByVal component As Object)
            UpdateText(component, CStr(component.Name))
        End Sub

        ''' <summary>
        ''' Sets the component's text to the current language's text for key; without one, the text
        ''' stays.
        ''' </summary>
        Private Sub UpdateText(ByVal component As Object, ByVal key As String)
            Dim table = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(MultiLanguage).Assembly.Location), "Languages", CurrentLanguage & ".txt")
            If Not IO.File.Exists(table) Then Return
            For Each line In IO.File.ReadLines(table)
                If line.StartsWith(key & "=") Then
                    component.Text = line.Substring(key.Length + 1)
                    Return
                End If
            Next
        End Sub
    End Module

End Namespace

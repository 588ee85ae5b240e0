' Keeps help texts for UI controls in an XML file under the application's Help folder, with one
' file per help name and, when one exists, per UI language. GetHelp hands out one cached instance
' and rebuilds it when the requested name or the two-letter UI language changes. The constructor
' only resolves the file path; the XML is read lazily on the first topic call. Keys are normalised
' by CleanKeySuffix and upper-cased before every lookup or save, and texts are stored compressed.
' SaveTopic changes only the in-memory tree, so UpdateHelp must follow to write it back.
Imports System.Text.RegularExpressions
Imports System.Xml.Linq
Imports velvatix.Helper.spcExtensions
Imports spc.Localizator

Public Class HelpRepository
    ''' <summary>
    ''' Matches trailing control-type words (TextBox, CheckBox, ToolStrip and the rest, each with an
    ''' optional run of digits 1-9) and a trailing dot, all anchored at the end of the key and
    ''' matched case-insensitively.
    ''' </summary>
    Private Const _Suffix As String = "TextBox[1-9]*$|KryptonTextBox[1-9]*$|CheckBox[1-9]*$|KryptonCheckBox[1-9]*$|\.$|\.ToolStrip[1-9]*$|\.ActionBar[1-9]*$"
    ''' <summary>
    ''' Matches control-name prefixes that follow a dot; every occurrence anywhere in the key is
    ''' collapsed to a single dot.
    ''' </summary>
    Private Const _Prefix As String = "\.nav|\.lb|\.lab|\.CHK"
    Private _product As String = "Lanletec"
    Private Const _Subfolder As String = "Help"
    ''' <summary>
    ''' Holds the full help file path once the constructor has run; the initial value is replaced
    ''' there.
    ''' </summary>
    Private _FileName As Object = "velvatixHelp"
    Private Const _extension As String = "help"

    ''' <summary>
    ''' Root Help element, which stays Nothing until ReadHelp runs.
    ''' </summary>
    Private _help As XElement

    ''' <summary>
    ''' Strips suffixes first, then prefixes: "Main.lbTitleTextBox2" loses "TextBox2" and becomes
    ''' "Main.lbTitle", then ".lb" turns into ".", giving "Main.Title".
    ''' </summary>
    Public Shared Function CleanKeySuffix(ByVal pkey As String) As String
        Dim s = Regex.Replace(pkey, _Suffix, String.Empty, RegexOptions.IgnoreCase)
        Return Regex.Replace(s, _Prefix, ".", RegexOptions.IgnoreCase)
    End Function


#Region "Singleton"

    ''' <summary>
    ''' The shared instance plus the help name and UI language it was built for, which together act
    ''' as its cache key.
    ''' </summary>
    Private Shared _helpRepository As HelpRepository = Nothing
    Private Shared _lang As String = String.Empty
    Private Shared _helpFileShortName As String = String.Empty

    Public Shared Function GetHelp(ByVal HelpFileName As String) As HelpRepository
        If _helpRepository Is Nothing OrElse Not My.Application.UICulture.TwoLetterISOLanguageName.Equals(_lang, StringComparison.OrdinalIgnoreCase) OrElse Not _helpFileShortName.Equals(HelpFileName, StringComparison.OrdinalIgnoreCase) Then
            ' _lang must be set before New runs, because the constructor builds the
            ' language-specific file name from it.
            _helpFileShortName = HelpFileName
            _lang = My.Application.UICulture.TwoLetterISOLanguageName
            _helpRepository = New HelpRepository(HelpFileName)
        End If
        Return _helpRepository
    End Function


#End Region


    Public Function GetTopic(ByVal key As String) As String
        ' Declare local variables.
        Dim topicName = key
        ' Uses the same normalisation as SaveTopic, so the lookup matches the upper-cased keys
        ' that were stored.
        topicName = CleanKeySuffix(topicName).ToUpper.Trim

        If _help Is Nothing Then
            ReadHelp()
        End If

        Dim topicNode = From hi In _help.Descendants Where hi.@key.Equals(topicName)

        If topicNode.Count = 0 Then
            ' When there is no exact match, retries with the key's Family form.
            topicNode = From hi In _help.Descendants Where hi.@key.Equals(Family(topicName))
        End If

        If topicNode.Count > 0 Then
            ' Only the first match is used, and an empty string is returned when neither key is
            ' found.
            Return Compressor.Decompress(topicNode(0).Value)
        End If
        Return String.Empty
    End Function

    Public Function GetRelatedKeys(ByVal key As String) As List(Of String)
        ' Declare local variables.
        Dim topicName = key
        topicName = CleanKeySuffix(topicName).ToUpper.Trim

        ' Related keys share the family prefix when the key has one; otherwise the whole key is
        ' the prefix, so an empty key matches every stored key, including the blank placeholder
        ' from ReadHelp.
        If topicName.hasFamily Then
            topicName = topicName.Family
        End If

        If _help Is Nothing Then
            ReadHelp()
        End If

        Dim topicList = (From hi In _help.Descendants
                        Where hi.@key.StartsWith(topicName)).ToList

        Dim result As New List(Of String)

        For Each topic As XElement In topicList
            result.Add(CleanKeySuffix(topic.@key))
        Next

        Return result

    End Function


    Public Sub SaveTopic(ByVal pKey As String, ByVal value As String)
        If _help Is Nothing Then
            ReadHelp()
        End If

        pKey = CleanKeySuffix(pKey).ToUpper.Trim
        ' Changes only the in-memory tree; the file stays as it was until UpdateHelp runs.
        InsertUpdateTopic(_help, <hi key=<%= pKey %>><%= Compressor.Compress(value) %></hi>)
    End Sub

    Public Sub UpdateHelp()
        Try
            ' Overwrites the whole file from _help, so a topic read or save must already have
            ' loaded it; any failure is logged and rethrown.
            My.Computer.FileSystem.WriteAllText(_FileName, _help.ToString(), False, System.Text.Encoding.ASCII)

        Catch ex As Exception
            TextLogger.Log(ex)
            Throw
        End Try
    End Sub

    Private Sub ReadHelp()
        ' Skeleton with one empty-keyed topic, written to disk when no file exists yet.
        Dim help = <Help><hi key=""></hi></Help>

        Try
            With My.Computer.FileSystem
                If (Not .FileExists(_FileName)) Then
                    My.Computer.FileSystem.WriteAllText(_FileName, help.ToString(), False, System.Text.Encoding.ASCII)
                    _help = help
                Else
                    Dim helpStr = My.Computer.FileSystem.ReadAllText(_FileName)
                    _help = XElement.Parse(helpStr)
                End If
            End With
        Catch ex As Exception
            TextLogger.Log(ex)
            ' Read or parse failures are logged and then reported through BusinessRuleStop with a
            ' localised message.
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Can not read help file"))
        End Try
    End Sub

    ''' <summary>
    ''' Private, so instances come only from GetHelp; it creates the Help folder if needed but
    ''' leaves loading to ReadHelp.
    ''' </summary>
    Private Sub New(ByVal HelpFileName As String)
        Dim HelpFileDir As String
        Dim HelpFileNameWithLang As String
        Dim HelpFilePath As String

        With My.Computer.FileSystem
            HelpFileDir = FileRepository.GetAppFolder
            HelpFilePath = HelpFileDir

            HelpFilePath = .CombinePath(HelpFilePath, _Subfolder)

            If Not .DirectoryExists(HelpFilePath) Then .CreateDirectory(HelpFilePath)

            ' The language file is preferred, e.g. "velvatixHelp.fr.help". Otherwise "velvatixHelp.help" is
            ' used even if missing, and ReadHelp creates it.
            HelpFileNameWithLang = .CombinePath(HelpFilePath, MyHelpFileNameWithLanguage(HelpFileName))
            If Not .FileExists(HelpFileNameWithLang) Then
                HelpFilePath = .CombinePath(HelpFilePath, MyHelpFileName(HelpFileName))
            Else
                HelpFilePath = HelpFileNameWithLang
            End If

            _FileName = HelpFilePath
        End With
    End Sub

    Private Shared Function MyHelpFileNameWithLanguage(ByVal Name As String) As String
        ' Builds name.lang.help, so "velvatixHelp" and "fr" give "velvatixHelp.fr.help"; with an
        ' empty name, ".fr.help" loses its leading dot and becomes "fr.help".
        Dim noLang = String.Format("{1}.{0}.{2}", _lang, Name, _extension)
        Return Regex.Replace(noLang, "^\.", String.Empty)
    End Function

    Private Shared Function MyHelpFileName(ByVal Name As String) As String
        Return String.Format("{0}.{1}", Name, _extension)
    End Function


    Private Function InsertUpdateTopic(ByVal ParentNode As XElement, ByVal ChildNode As XElement) As XElement
        Dim matchFound = False
        ' Updates the first descendant with the same key in place and appends only when none
        ' matches, so saving one key twice never adds a second element.
        For Each childElement As XElement In ParentNode.Descendants
            If childElement.@key.Equals(ChildNode.@key) Then
                childElement.SetValue(ChildNode.Value)
                matchFound = True
                Exit For
            End If
        Next
        If Not matchFound Then
            ParentNode.Add(ChildNode)
        End If
        Return ParentNode
    End Function

End Class

Imports Microsoft.VisualBasic
Imports System.Xml
Imports System.Configuration
Imports System.IO


Public Class ActivationSettings
    ''' <summary>
    ''' Writes newValue into the value element of every setting under any applicationSettings
    ''' element whose first attribute equals MyAppScopedSetting. Matches in several sections are
    ''' all changed.
    ''' </summary>
    Public Shared Sub ChangeMyAppScopedSetting(ByVal MyAppScopedSetting As String, ByVal newValue As String)
        ' --- change the value for appscoped setting ---

        ' Get the current config
        Dim config As Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)

        ' we need to use XML because can only read settings from config, but can not write to them.
        Dim x As New XmlDocument
        ' A load failure is swallowed, so x stays empty and the loops below find nothing.
        Try
            ' attempt to load the config into an XML file
            x.PreserveWhitespace = True
            x.Load(config.FilePath.Trim)
        Catch ex As Exception
            ' could not load, so just ignore any action.
        End Try

        ' modify
        Try
            ' The levels are applicationSettings, then the settings section element, then
            ' setting, then value.
            For applicationSettings As Integer = 0 To x.GetElementsByTagName("applicationSettings").Count - 1
                For appsetting As Integer = 0 To x.GetElementsByTagName("applicationSettings").Item(applicationSettings).ChildNodes.Count - 1
                    For appsettingSetting As Integer = 0 To x.GetElementsByTagName("applicationSettings").Item(applicationSettings).ChildNodes.Item(appsetting).ChildNodes.Count - 1
                        ' check if setting is 
                        If x.GetElementsByTagName("applicationSettings").Item(applicationSettings).ChildNodes.Item(appsetting).ChildNodes.Item(appsettingSetting).Name = "setting" Then
                            ' Only the first attribute is compared. In generated settings
                            ' sections that attribute is name, so reordering the attributes
                            ' stops the match.
                            If x.GetElementsByTagName("applicationSettings").Item(applicationSettings).ChildNodes.Item(appsetting).ChildNodes.Item(appsettingSetting).Attributes.Item(0).Value = MyAppScopedSetting Then
                                ' found the Setting to modify, so look for its value and change it
                                For value As Integer = 0 To x.GetElementsByTagName("applicationSettings").Item(applicationSettings).ChildNodes.Item(appsetting).ChildNodes.Item(appsettingSetting).ChildNodes.Count - 1
                                    If x.GetElementsByTagName("applicationSettings").Item(applicationSettings).ChildNodes.Item(appsetting).ChildNodes.Item(appsettingSetting).ChildNodes.Item(value).Name = "value" Then
                                        ' we found the value, so modify it
                                        x.GetElementsByTagName("applicationSettings").Item(applicationSettings).ChildNodes.Item(appsetting).ChildNodes.Item(appsettingSetting).ChildNodes.Item(value).InnerText = newValue
                                    End If
                                Next
                            End If
                        End If
                    Next
                Next
            Next
            ' Save the document to a file.
            x.Save(config.FilePath.Trim)
        Catch ex As Exception
            ' Errors are shown to the user and not rethrown, so the caller cannot tell whether
            ' the save happened.
            MsgBox(ex.Message)
        End Try
    End Sub
End Class

Imports System.Text
Imports System.IO
Imports System.Xml

''' <summary>
''' Keeps key/value pairs as add elements under configuration/appSettings in Language.lang beside
''' the executable.
''' </summary>
Public Class XML_Write
    Private _configFileName As String           ' The file we are currently using
    Private _configFileType As Config ' The type of config file
    ''' <summary>
    ''' Shared, so it holds the path from the latest InitializeConfigFile call made by any instance.
    ''' </summary>
    Public Shared filePath As String

    Public Enum Config
        SharedFile
    End Enum

    Public Sub New(ByVal ConfigFileType As Config)
        _configFileType = ConfigFileType ' Create a new instance for the selected config file type.

    End Sub

    ''' <summary>
    ''' Runs before every Load and Save. An existing file is left as it is, and only a missing one
    ''' gets the empty skeleton.
    ''' </summary>
    Private Sub InitializeConfigFile()

        Dim filePathBuilder As New StringBuilder
        filePathBuilder.Append(Application.StartupPath)     ' Application.StartupPath is the application file location
        filePathBuilder.Append("\")

        If Not Directory.Exists(filePathBuilder.ToString) Then  ' Make sure the directory exists
            Directory.CreateDirectory(filePathBuilder.ToString)
        End If

        filePathBuilder.Append("Language.lang")

        _configFileName = filePathBuilder.ToString ' Save the path & file 
        filePath = _configFileName

        ' Does the file exist? If Not then create
        If Not File.Exists(_configFileName) Then
            Dim configFile As New StreamWriter(File.Open(_configFileName, FileMode.Create))

            configFile.WriteLine("<?xml version=""1.0"" encoding=""utf-8""?>")
            configFile.WriteLine("<configuration>")
            configFile.WriteLine("  <appSettings>")
            configFile.WriteLine("  </appSettings>")
            configFile.WriteLine("</configuration>")
            configFile.Close()
        End If
    End Sub

    ' Get a key value
    Public Function Load(ByVal key As String) As String

        InitializeConfigFile()
        Dim theKey As XmlNode

        ' Here we go through the XML to select the node (key) we want
        Dim xmlDoc As New XmlDocument()
        ' No DTD or other external resource is fetched while the file loads.
        xmlDoc.XmlResolver = Nothing
        xmlDoc.Load(_configFileName) ' Load the file so we can work with it
        ' The key sits inside a double-quoted XPath literal, so it must not contain a double
        ' quote. A missing key gives Nothing, not an empty string.
        theKey = xmlDoc.DocumentElement.SelectSingleNode("/configuration/appSettings/add[@key=""" + key + """]")

        If Not theKey Is Nothing Then
            ' Return the value if the key was existing
            Return theKey.Attributes.GetNamedItem("value").Value
        Else
            ' Return null if the key did not exist.
            Return Nothing
        End If

    End Function

    Public Sub Save(ByVal key As String, ByVal value As String)

        InitializeConfigFile()

        Dim xmlDoc As New XmlDocument()
        xmlDoc.XmlResolver = Nothing
        xmlDoc.Load(_configFileName)

        ' With duplicate keys, only the first matching add element is changed.
        Dim theKey As XmlElement = xmlDoc.DocumentElement.SelectSingleNode("/configuration/appSettings/add[@key=""" + key + """]")

        If Not (theKey Is Nothing) Then
            ' Replace the existing value
            theKey.Attributes.GetNamedItem("value").Value = value
        Else
            ' Add the new key with the new value
            theKey = xmlDoc.CreateElement("add")
            theKey.SetAttribute("key", key)
            theKey.SetAttribute("value", value)

            Dim configNode As XmlNode
            ' The skeleton always has appSettings, so this branch is for a file edited to drop it.
            configNode = xmlDoc.DocumentElement.SelectSingleNode("/configuration/appSettings")

            If configNode IsNot Nothing Then
                ' add to appSettings node
                configNode.AppendChild(theKey)
            Else
                ' There is no configuration/appSettings node. Create it.
                Try
                    configNode = xmlDoc.DocumentElement.SelectSingleNode("/configuration")
                    configNode.AppendChild(xmlDoc.CreateElement("appSettings"))

                    ' add the new value under appSettings node
                    configNode = xmlDoc.DocumentElement.SelectSingleNode("/configuration/appSettings")
                    configNode.AppendChild(theKey)
                Catch ex As Exception
                    ' Any failure here, such as a root other than configuration, comes out as one
                    ' exception with the cause inside.
                    Throw New Exception("Could not set value", ex)
                End Try
            End If

        End If

        ' The whole document is rewritten on every Save.
        xmlDoc.Save(_configFileName)

    End Sub

End Class

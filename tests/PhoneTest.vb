Imports System.Security.Cryptography
Imports ADB_Gui

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helper: a drive base and a phone folder of the test's own for the stand-ins of stubs/ (the
''' README's test command puts stubs/ first on PATH), the ADB location C:\AndroidSDK\Tools kept in the registry, and the program's own
''' default forms, as My.Application makes them.
''' </summary>
Public MustInherit Class PhoneTest
    Implements IDisposable

    Protected ReadOnly Base As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Protected ReadOnly Phone As String = Path.Combine(Base, "phone")

    Public Sub New()
        Dim stubs = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs"))
        Directory.CreateDirectory(Path.Combine(Base, "c", "AndroidSDK"))
        Directory.CreateDirectory(Path.Combine(Base, "c", "fw"))
        Shell("ln", "-s", Path.Combine(stubs, "platform-tools"), Path.Combine(Base, "c", "AndroidSDK", "Tools"))
        ' Mono reads C:\fw\name as the relative path C:/fw/name: from Base, that is drive C: of the stand-ins too.
        Shell("ln", "-s", "c", Path.Combine(Base, "C:"))
        Environment.CurrentDirectory = Base
        Environment.SetEnvironmentVariable("DRIVES_DIR", Base)
        Environment.SetEnvironmentVariable("PHONE_DIR", Phone)
        My.Computer.Registry.SetValue(Registry_Location, "ADB Location", "C:\AndroidSDK\Tools")
        bcm4329_Folder = "" : zImage_Folder = "" : radio_Folder = ""
        CMD_CMDS.Clear()
        Show_MSG = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ADB_Gui.My.MyProject.Forms.Flash_Radio = Nothing
        ADB_Gui.My.MyProject.Forms.Form1 = Nothing
        If XML_Write.filePath IsNot Nothing Then File.Delete(XML_Write.filePath)
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        Shell("rm", "-rf", Base)
    End Sub

    Private Shared Sub Shell(program As String, ParamArray args() As String)
        Dim info As New ProcessStartInfo(program, String.Join(" ", Array.ConvertAll(args, Function(a) """" & a & """")))
        info.UseShellExecute = False
        Process.Start(info).WaitForExit()
    End Sub

    ''' <summary>The main window, shown with its Load run.</summary>
    Protected Function Start() As Form1
        Dim main = ADB_Gui.My.MyProject.Forms.Form1
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    Protected Sub WaitFor(done As Func(Of Boolean))
        Dim limit = DateTime.Now.AddSeconds(30)
        Do Until done()
            Assert.True(DateTime.Now < limit, "timed out")
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>Clicks a button that queues commands, with GETCMD's box kept shut, and waits for GETCMD.</summary>
    Protected Sub Run(button As Button)
        Show_MSG = False
        button.PerformClick()
        WaitFor(Function() Show_MSG)
    End Sub

    ''' <summary>Opens the Advanced group with the >> button.</summary>
    Protected Sub OpenAdvanced(main As Form1)
        main.BTN_Advanced.PerformClick()
        WaitFor(Function() main.GroupBox3.Visible)
    End Sub

    ''' <summary>Makes a file under drive C: and gives its Windows path, C:\fw\name.</summary>
    Protected Function MakeFile(name As String, text As String) As String
        File.WriteAllText(Path.Combine(Base, "c", "fw", name), text)
        Return "C:\fw\" & name
    End Function

    Protected Function MD5Of(content As String) As String
        Using md5 As New MD5CryptoServiceProvider
            Return BitConverter.ToString(md5.ComputeHash(Text.Encoding.UTF8.GetBytes(content))).Replace("-", "")
        End Using
    End Function

    Protected Function OnPhone(phonePath As String) As String
        Return Path.Combine(Phone, "files", phonePath.TrimStart("/"c))
    End Function

    Protected Property Mode As String
        Get
            Return File.ReadAllText(Path.Combine(Phone, "mode")).Trim()
        End Get
        Set(value As String)
            Directory.CreateDirectory(Phone)
            File.WriteAllText(Path.Combine(Phone, "mode"), value)
        End Set
    End Property

    Protected Function Partition(name As String) As String
        Dim file = Path.Combine(Phone, "partitions", name)
        Return If(IO.File.Exists(file), IO.File.ReadAllText(file), Nothing)
    End Function
End Class

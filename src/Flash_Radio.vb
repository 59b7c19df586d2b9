' A form for flashing a radio image with fastboot. The user picks an image file, which fills the
' drive and forward-slash folder values; an optional MD5 check compares the file's hash with the
' typed hash. The click then queues shell commands in CMD_CMDS and starts Form1.GETCMD on a new
' thread. On load, the form flattens its controls through ControlsCollection, restores saved
' Label, Button and ComboBox text from the shared XML store, then writes the current text back.
Imports System
Imports System.Text
Imports System.Security.Cryptography
Imports System.IO

Public Class Flash_Radio
    Public XML As New XML_Write(XML_Write.Config.SharedFile)

    Public Sub New()
        InitializeComponent()
        AddHandler BTN_Flash_Radio.Click, AddressOf BTN_Flash_Radio_Click
    End Sub

    ''' <summary>
    ''' Streams the file through MD5 and returns the 16-byte digest as 32 lowercase hex characters;
    ''' opening a missing path throws.
    ''' </summary>
    Public Function MD5CalcFile(ByVal filepath As String) As String
        Using reader As New System.IO.FileStream(filepath, IO.FileMode.Open, IO.FileAccess.Read)
            Using md5 As New System.Security.Cryptography.MD5CryptoServiceProvider
                Dim hash() As Byte = md5.ComputeHash(reader)
                Return ByteArrayToString(hash) 'return hash
            End Using
        End Using
    End Function

    Private Function ByteArrayToString(ByVal arrInput() As Byte) As String
        Dim sb As New System.Text.StringBuilder(arrInput.Length * 2)
        For i As Integer = 0 To arrInput.Length - 1
            sb.Append(arrInput(i).ToString("X2"))
        Next
        ' Lowercase so the result compares directly with LCase of the typed hash; bytes AB 01 give
        ' "AB01", returned as "ab01".
        Return sb.ToString().ToLower
    End Function

    Private Sub BTN_Flash_Radio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If Not ADB_Folder = "" Then
            ' And, unlike AndAlso, evaluates both sides, so the file is hashed even when the
            ' checkbox is unchecked.
            If CB_MD5.Checked = True And Not MD5CalcFile(TB_radio_Location.Text) = LCase(TB_MD5.Text) Then
                MsgBox("The MD5 of the radio file does not match the MD5 given")
                Exit Sub
            End If
            ' Order matters: switch to the ADB drive, go to its root, enter the ADB folder, then
            ' flash. For D:\roms\radio.img the last command is fastboot flash radio
            ' "D:/roms/radio.img".
            CMD_CMDS.Add(ADB_Drive)
            CMD_CMDS.Add("cd/")
            CMD_CMDS.Add("cd/" & ADB_Folder)
            CMD_CMDS.Add("fastboot flash radio """ & radio_Drive & "/" & radio_Folder & """")
            ' GETCMD runs on its own thread, so this handler returns without waiting for the
            ' commands.
            Dim t As New System.Threading.Thread(AddressOf Form1.GETCMD)
            t.Start()

        Else
            MsgBox("Please specify your ADB Folder")
        End If

    End Sub

    Private Sub BTN_radio_Browse_Click(sender As System.Object, e As System.EventArgs) Handles BTN_radio_Browse.Click
        Dim BrowseRadio As New OpenFileDialog
        With BrowseRadio
            .InitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop)
            .Title = "Locate your radio file"
            .Multiselect = False
            .Filter = "Radio Img|*.img|All files|*.*"
            .ShowDialog()
        End With


        ' A cancelled dialog leaves FileName empty, which keeps the previous selection.
        If Not BrowseRadio.FileName = "" Then
            TB_radio_Location.Text = BrowseRadio.FileName
            ' For D:\roms\radio.img, Left gives "D:", and Mid from position 4 skips "D:\" to give
            ' "roms/radio.img".
            radio_Drive = Microsoft.VisualBasic.Left(TB_radio_Location.Text, 2)
            radio_Folder = Mid(TB_radio_Location.Text, 4).Replace("\", "/")
        End If
    End Sub
#Region "Saving TextBoxes"
    ''' <summary>
    ''' Assigned only in Flash_Radio_Load, so MyControls is Nothing before the form loads.
    ''' </summary>
    Private m_ControlsCollection As ControlsCollection
    Public ReadOnly Property MyControls() As Collection
        Get
            Return m_ControlsCollection.Controls
        End Get
    End Property
    Private Sub Flash_Radio_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' Restore before saving, so stored text replaces the designer text first. The save then
        ' writes a key for every matching control.
        m_ControlsCollection = New ADB_Gui.ControlsCollection(Me)
        LoadControlNames()
        SaveControlNames()
    End Sub

    ''' <summary>
    ''' Saves only the text of Label, Button and ComboBox controls, keyed by control Name. Any
    ''' exception ends the loop silently.
    ''' </summary>
    Public Sub SaveControlNames()
        Try
            For Each con As Control In MyControls
                If TypeOf con Is Label Then
                    XML.Save(con.Name, con.Text)
                End If
                If TypeOf con Is Button Then
                    XML.Save(con.Name, con.Text)

                End If
                If TypeOf con Is ComboBox Then
                    XML.Save(con.Name, con.Text)
                End If
            Next
        Catch
        End Try
    End Sub

    Public Sub LoadControlNames()
        Try
            For Each con As Control In MyControls
                ' An empty stored value counts as not saved, so the control keeps its designer
                ' text.
                If XML.Load(con.Name) <> "" Then
                    If TypeOf con Is Label Then
                        con.Text = XML.Load(con.Name)
                    End If
                    If TypeOf con Is Button Then
                        con.Text = XML.Load(con.Name)
                    End If
                    If TypeOf con Is ComboBox Then
                        con.Text = XML.Load(con.Name)
                    End If
                End If
            Next
        Catch

        End Try
    End Sub
#End Region


End Class

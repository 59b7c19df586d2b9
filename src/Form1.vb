''' <summary>
''' A Windows form that drives the adb and fastboot tools by sending batches of lines to a hidden
''' cmd shell. Each action handler checks that an adb folder is set, queues a drive switch, a change
''' to that folder and one or more tool commands into the shared CMD_CMDS list, then calls GETCMD on
''' a new thread or inline. GETCMD takes a snapshot of the queue, clears it, runs the lines, and
''' stores the shell output in CMD_Feedback for the status check and the folder sync to parse.
''' Browse handlers split each chosen path into a drive part and a forward-slash folder part, which
''' the command builders join back together. Timers switch buttons on and off from those paths and
''' widen or narrow the form.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Stores label and button texts, keyed by control name, for SaveControlNames and
    ''' LoadControlNames.
    ''' </summary>
    Public XML As New XML_Write(XML_Write.Config.SharedFile)

    Private m_ControlsCollection As ControlsCollection
    ''' <summary>
    ''' MyControls reads m_ControlsCollection, so Form1_Load must build that collection before any
    ''' settings call uses it.
    ''' </summary>
    Public ReadOnly Property MyControls() As Collection
        Get
            Return m_ControlsCollection.Controls
        End Get

    End Property
    'Form Load
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' A saved registry value takes priority over the default install folder. If neither
        ' exists, ADB_Folder stays as it was, and every action handler then shows its prompt
        ' instead of running.
        If Not My.Computer.Registry.GetValue(Registry_Location, "ADB Location", "") = "" Then
            TB_ADB_Location.Text = My.Computer.Registry.GetValue(Registry_Location, "ADB Location", "")
            ' For example, "C:\AndroidSDK\Tools" gives ADB_Drive "C:", and Mid from position 4
            ' skips "C:\", giving ADB_Folder "AndroidSDK/Tools".
            ADB_Drive = Strings.Left(TB_ADB_Location.Text, 2)
            ADB_Folder = Mid((TB_ADB_Location.Text), 4).Replace("\", "/")
        ElseIf My.Computer.FileSystem.DirectoryExists("C:\AndroidSDK\Tools") = True Then
            TB_ADB_Location.Text = "C:\AndroidSDK\Tools"
            ADB_Drive = Strings.Left(TB_ADB_Location.Text, 2)
            ADB_Folder = Mid((TB_ADB_Location.Text), 4).Replace("\", "/")
        End If
        Orig_Size = Me.Size
        Advan_Size.Height = Me.Height
        ' The expanded width is the original plus an even 320, so the 2-pixel steps in
        ' TMR_Advanced_Resize_Tick land exactly on either width.
        Advan_Size.Width = Me.Width + 320
        m_ControlsCollection = New ControlsCollection(Me)
        ' Loading first applies any stored texts. Saving straight after writes the current texts
        ' back, so controls that have no stored entry gain one.
        Call LoadControlNames()
        Call SaveControlNames()
        lbl_version.Text = Application.ProductVersion
    End Sub
    'Browse for ADB
    Private Sub BTN_ADB_Browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_ADB_Browse.Click
        Dim BrowseForFolder As New FolderBrowserDialog

        With BrowseForFolder
            .RootFolder = Environment.SpecialFolder.Desktop
            .Description = "Locate the folder where adb & fastboot are" + vbCrLf + vbCrLf + "Usually - C:\AndroidSDK\Tools"
            .ShowDialog()
        End With
        ' The dialog result is not checked; an empty SelectedPath, as after a cancel, leaves the
        ' previous location in place.
        If BrowseForFolder.SelectedPath <> "" Then
            TB_ADB_Location.Text = BrowseForFolder.SelectedPath
            ADB_Drive = Strings.Left(TB_ADB_Location.Text, 2)
            ADB_Folder = Mid((TB_ADB_Location.Text), 4).Replace("\", "/")
        End If
    End Sub
    'ADB Reboot Recovery
    Private Sub BTN_ADB_Reboot_Recovery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_ADB_Reboot_Recovery.Click
        If Not ADB_Folder = "" Then
            ' Every batch begins with the same three lines: switch to the drive, go to its root,
            ' then enter the adb folder, so that adb and fastboot are found in the shell's working
            ' folder.
            CMD_CMDS.Add(ADB_Drive)
            CMD_CMDS.Add("cd/")
            CMD_CMDS.Add("cd/" & ADB_Folder)
            CMD_CMDS.Add("adb wait-for-device reboot recovery")
            ' Stopping the server at the end of each batch means the next batch starts a new
            ' daemon, and Determine_ADB_Status looks for that start message.
            CMD_CMDS.Add("adb kill-server")
            Dim t As New System.Threading.Thread(AddressOf GETCMD)
            ' Running on a separate thread keeps the form responsive while the shell waits for the
            ' device.
            t.Start()
        Else
            MsgBox("Please specify your ADB Folder")
        End If
    End Sub
    'ADB push bcm4329
    Private Sub BTN_ADB_push_bcm4329_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_ADB_push_bcm4329.Click

        If Not ADB_Folder = "" Then
            CMD_CMDS.Add(ADB_Drive)
            CMD_CMDS.Add("cd/")
            CMD_CMDS.Add("cd/" & ADB_Folder)
            CMD_CMDS.Add("adb remount")
            ' The stored parts are joined with "/", so "D:\mods\bcm4329.ko" becomes
            ' "D:/mods/bcm4329.ko", quoted in case it contains spaces.
            CMD_CMDS.Add("adb push """ & bcm4329_Drive & "/" & bcm4329_Folder & """ /system/lib/modules")
            CMD_CMDS.Add("adb kill-server")
            Dim t As New System.Threading.Thread(AddressOf GETCMD)
            t.Start()
        Else
            MsgBox("Please specify your ADB Folder")
        End If

    End Sub
    'ADB Reboot
    Private Sub BTN_ADB_Reboot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_ADB_Reboot.Click
        If Not ADB_Folder = "" Then
            CMD_CMDS.Add(ADB_Drive)
            CMD_CMDS.Add("cd/")
            CMD_CMDS.Add("cd/" & ADB_Folder)
            CMD_CMDS.Add("adb reboot")
            CMD_CMDS.Add("adb kill-server")
            Dim t As New System.Threading.Thread(AddressOf GETCMD)
            t.Start()
        Else
            MsgBox("Please specify your ADB Folder")
        End If
    End Sub
    'Reboot Bootloader
    Private Sub BTN_ADB_Reboot_BL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_ADB_Reboot_BL.Click
        If Not ADB_Folder = "" Then
            CMD_CMDS.Add(ADB_Drive)
            CMD_CMDS.Add("cd/")
            CMD_CMDS.Add("cd/" & ADB_Folder)
            CMD_CMDS.Add("adb reboot bootloader")
            CMD_CMDS.Add("adb kill-server")
            Dim t As New System.Threading.Thread(AddressOf GETCMD)
            t.Start()
        Else
            MsgBox("Please specify your ADB Folder")
        End If


    End Sub
    'Flash Z Image
    Private Sub BTN_FB_Flash_zImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_FB_Flash_zImage.Click

        If Not ADB_Folder = "" Then
            CMD_CMDS.Add(ADB_Drive)
            CMD_CMDS.Add("cd/")
            CMD_CMDS.Add("cd/" & ADB_Folder)
            ' fastboot batches end without the adb kill-server line.
            CMD_CMDS.Add("fastboot flash zimage """ & zImage_Drive & "/" & zImage_Folder & """")
            Dim t As New System.Threading.Thread(AddressOf GETCMD)
            t.Start()

        Else
            MsgBox("Please specify your ADB Folder")
        End If

    End Sub
    'Fastboot Reboot
    Private Sub BTN_FB_Reboot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_FB_Reboot.Click

        If Not ADB_Folder = "" Then
            CMD_CMDS.Add(ADB_Drive)
            CMD_CMDS.Add("cd/")
            CMD_CMDS.Add("cd/" & ADB_Folder)
            CMD_CMDS.Add("fastboot reboot")
            Dim t As New System.Threading.Thread(AddressOf GETCMD)
            t.Start()
        Else
            MsgBox("Please specify your ADB Folder")
        End If

    End Sub
    'Browse bcm4329
    Private Sub BTN_bcm4329_Browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_bcm4329_Browse.Click
        Dim BrowseBcm4329 As New OpenFileDialog

        With BrowseBcm4329
            .InitialDirectory = 0
            .Title = "Locate your bcm4329.ko file"
            .Multiselect = False
            .Filter = "KO Files (*.ko)|*.ko|All files|*.*"

            .ShowDialog()
        End With
        ' FileName stays empty when the dialog is cancelled, so the stored parts only change when
        ' a file is picked.
        If BrowseBcm4329.FileName <> "" Then
            TB_bcm4329_Location.Text = BrowseBcm4329.FileName
            bcm4329_Drive = Strings.Left(TB_bcm4329_Location.Text, 2)
            bcm4329_Folder = Mid((TB_bcm4329_Location.Text), 4).Replace("\", "/")
        End If
    End Sub
    'Browse for zImage
    Private Sub BTN_zImage_Browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_zImage_Browse.Click
        Dim BrowsezImage As New OpenFileDialog

        With BrowsezImage
            .InitialDirectory = 0
            .Title = "Locate your zImage file"
            .Multiselect = False
            .Filter = "All files|*.*"

            .ShowDialog()
        End With
        If BrowsezImage.FileName <> "" Then
            TB_zImage_Location.Text = BrowsezImage.FileName
            zImage_Drive = Strings.Left(TB_zImage_Location.Text, 2)
            zImage_Folder = Mid((TB_zImage_Location.Text), 4).Replace("\", "/")
        End If
    End Sub
    'Process to run all commands
    Public Sub GETCMD()
        Dim proCMD As New Process
        Dim CMDS As ArrayList
        ' Copying and clearing under the queue's lock hands this run its own list and lets
        ' handlers queue the next batch while it runs.
        SyncLock CMD_CMDS.SyncRoot
            CMDS = CMD_CMDS.Clone
            CMD_CMDS.Clear()
        End SyncLock

        Dim sICMD As New ProcessStartInfo("cmd")

        ' Both streams are redirected, so the lines are fed in as if typed and all output is
        ' captured; UseShellExecute must be False for redirection.
        sICMD.RedirectStandardInput = True
        sICMD.RedirectStandardOutput = True
        sICMD.UseShellExecute = False
        proCMD.StartInfo = sICMD
        proCMD.Start()

        Dim sOUT As IO.StreamReader = proCMD.StandardOutput
        Dim sIN As IO.StreamWriter = proCMD.StandardInput

        For Each cmd As Object In CMDS
            sIN.WriteLine(cmd)


        Next
        ' The final exit ends the shell, which closes its output so that ReadToEnd returns;
        ' without it ReadToEnd would wait forever.
        sIN.WriteLine("exit")

        CMD_Feedback = sOUT.ReadToEnd
        ' A caller sets Show_MSG to False to hide the output of one run. It is set back to True at
        ' the end, so the suppression lasts only for that run.
        If Show_MSG = True Then
            MsgBox(CMD_Feedback)
        End If
        sIN.Close()
        sOUT.Close()
        proCMD.Close()
        Show_MSG = True
    End Sub

    Private Sub TMR_Enable_Conts_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TMR_Enable_Conts.Tick
        ' The timer polls the stored paths so that the push and flash buttons are enabled only
        ' once a file has been chosen.
        If bcm4329_Folder = "" Then
            BTN_ADB_push_bcm4329.Enabled = False
        Else
            BTN_ADB_push_bcm4329.Enabled = True
        End If
        If zImage_Folder = "" Then
            BTN_FB_Flash_zImage.Enabled = False
        Else
            BTN_FB_Flash_zImage.Enabled = True
        End If
        ' Both branches apply the same rule, so the radio button on Flash_Radio depends only on
        ' the MD5 fields: it is disabled when the MD5 box is ticked but its text is empty.
        If radio_Folder = "" Then
            If Flash_Radio.TB_MD5.Text = "" And Flash_Radio.CB_MD5.Checked = True Then
                Flash_Radio.BTN_Flash_Radio.Enabled = False
            Else
                Flash_Radio.BTN_Flash_Radio.Enabled = True
            End If
        Else
            If Flash_Radio.TB_MD5.Text = "" And Flash_Radio.CB_MD5.Checked = True Then
                Flash_Radio.BTN_Flash_Radio.Enabled = False
            Else
                Flash_Radio.BTN_Flash_Radio.Enabled = True
            End If
        End If

    End Sub

    Private Sub BTN_FB_Reboot_BL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_FB_Reboot_BL.Click
        If Not ADB_Folder = "" Then
            CMD_CMDS.Add(ADB_Drive)
            CMD_CMDS.Add("cd/")
            CMD_CMDS.Add("cd/" & ADB_Folder)
            CMD_CMDS.Add("fastboot reboot-bootloader")
            Dim t As New System.Threading.Thread(AddressOf GETCMD)
            t.Start()
        Else
            MsgBox("Please specify your ADB Folder")
        End If

    End Sub

    Private Sub BTN_Advanced_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_Advanced.Click
        ' The resize timer handles the toggle once and then switches itself off.
        TMR_Advanced_Resize.Enabled = True

    End Sub

    Private Sub TMR_Advanced_Resize_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TMR_Advanced_Resize.Tick

        ' If the user has resized the form to any other width, neither branch matches and nothing
        ' changes.
        If Me.Width = Orig_Size.Width Then

            LBL_Advanced.Visible = False

            ' The width moves in steps of 2 inside a single tick, and the exact target is reached
            ' because the gap is 320.
            Do Until Me.Width = (Advan_Size.Width)
                Me.Width = Me.Width + 2
            Loop
            GroupBox3.Visible = True
            BTN_Advanced.Text = "<<"
        ElseIf Me.Width = Advan_Size.Width Then
            Do Until Me.Width = Orig_Size.Width
                Me.Width = Me.Width - 2
            Loop
            GroupBox3.Visible = False
            BTN_Advanced.Text = ">>"
            LBL_Advanced.Visible = True
        Else

        End If
        TMR_Advanced_Resize.Enabled = False

    End Sub

    Private Sub BTN_ADB_Check_Status_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_ADB_Check_Status.Click
        If Not ADB_Folder = "" Then
            CMD_CMDS.Add(ADB_Drive)
            CMD_CMDS.Add("cd/")

            CMD_CMDS.Add("cd/" & ADB_Folder)
            CMD_CMDS.Add("adb get-state")
            CMD_CMDS.Add("adb kill-server")

            ' GETCMD is called inline here, not on a thread, so CMD_Feedback is already filled
            ' when Determine_ADB_Status reads it.
            GETCMD()
            Determine_ADB_Status()
        Else
            MsgBox("Please specify your ADB Folder")
        End If
    End Sub

    Public Sub Determine_ADB_Status()


        ' Ready is reported only when the daemon-start line is followed directly by "device", the
        ' get-state reply for a connected device.
        If CMD_Feedback.Contains("* daemon started successfully *" + vbCrLf + "device") Then
            Lbl_ADB_Status.Text = "ADB Ready"
            Lbl_ADB_Status.ForeColor = Color.Green
        Else
            Lbl_ADB_Status.ForeColor = Color.Red
            Lbl_ADB_Status.Text = "ADB Not Ready"

        End If

    End Sub

    Private Sub TB_ADB_Push_From_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_ADB_Push_To.TextChanged, TB_ADB_Push_From.TextChanged
        ' Pushing needs a source and a device target that starts with "/", an absolute device
        ' path.
        If TB_ADB_Push_From.Text = "" Or TB_ADB_Push_To.Text = "" Or Not Strings.Left(TB_ADB_Push_To.Text, 1) = "/" Then
            BTN_ADB_Push.Enabled = False
        Else
            BTN_ADB_Push.Enabled = True
        End If
    End Sub

    Private Sub BTN_ADB_push_Browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_ADB_push_Browse.Click
        Dim Browse_Push_from As New OpenFileDialog

        With Browse_Push_from
            .InitialDirectory = 0
            .Title = "Locate your file"
            .Multiselect = False
            .Filter = "All files|*.*|KO Files (*.ko)|*.ko"

            .ShowDialog()
        End With
        If Browse_Push_from.FileName <> "" Then
            TB_ADB_Push_From.Text = Browse_Push_from.FileName
            ADB_Push_Drive = Strings.Left(TB_ADB_Push_From.Text, 2)
            ADB_Push_Folder = Mid((TB_ADB_Push_From.Text), 4).Replace("\", "/")
        End If

    End Sub

    Private Sub BTN_ADB_Push_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_ADB_Push.Click
        If Not ADB_Folder = "" Then

            CMD_CMDS.Add(ADB_Drive)
            CMD_CMDS.Add("cd/")
            CMD_CMDS.Add("cd/" & ADB_Folder)
            CMD_CMDS.Add("adb remount")
            ' The source is rebuilt from its drive and folder parts, and the target is passed
            ' through as typed, both quoted.
            CMD_CMDS.Add("adb push """ & ADB_Push_Drive & "/" & ADB_Push_Folder & """ """ & TB_ADB_Push_To.Text & """")
            CMD_CMDS.Add("adb kill-server")
            Dim t As New System.Threading.Thread(AddressOf GETCMD)
            t.Start()
        Else
            MsgBox("Please specify your ADB Folder")
        End If
    End Sub

    Private Sub BTN_Sync_Browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_Sync_Browse.Click
        Dim BrowseForFolder As New FolderBrowserDialog

        With BrowseForFolder
            .RootFolder = Environment.SpecialFolder.Desktop
            .Description = "Locate the folder you wish to sync from"

            .ShowDialog()
        End With
        If BrowseForFolder.SelectedPath <> "" Then
            TB_Sync_PC.Text = BrowseForFolder.SelectedPath
            Sync_Drive = Strings.Left(TB_Sync_PC.Text, 2)
            Sync_Folder = Mid((TB_Sync_PC.Text), 4).Replace("\", "/")
        End If
    End Sub

    Private Sub BTN_Sync_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_Sync.Click
        If Not ADB_Folder = "" Then
            Make_Sync_list()
        Else
            MsgBox("Please specify your ADB Folder")
        End If

    End Sub


    Private Sub TB_Sync_Source_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_Sync_Android.TextChanged, TB_Sync_PC.TextChanged
        ' Sync needs a PC folder and an absolute device folder.
        If TB_Sync_Android.Text = "" Or TB_Sync_PC.Text = "" Or Not Strings.Left(TB_Sync_Android.Text, 1) = "/" Then
            BTN_Sync.Enabled = False
        Else
            BTN_Sync.Enabled = True
        End If

    End Sub
    Public Sub Make_Sync_list()
        Dim FilesInFolder As New ArrayList
        Dim SimpleFilenames As New ArrayList
        Dim adb_FilesInFolder As New ArrayList


        For Each foundFile As String In My.Computer.FileSystem.GetFiles _
            (TB_Sync_PC.Text, _
            Microsoft.VisualBasic.FileIO.SearchOption.SearchAllSubDirectories, "*.*")
            ' Names are made relative and use "/" to match the device listing, so for root
            ' "D:\Sync" the file "D:\Sync\a\b.txt" becomes "a/b.txt".
            Dim FilenameOnly As String = foundFile.Replace(TB_Sync_PC.Text & IO.Path.DirectorySeparatorChar, "").Replace("\", "/")
            FilesInFolder.Add(FilenameOnly)
            SimpleFilenames.Add(FilenameOnly)

        Next

        Show_MSG = False
        ' Placeholder text is written into TempFile and pushed into the device folder before that
        ' folder is listed.
        My.Computer.FileSystem.WriteAllText(TempFile, "Dummy", False)

        CMD_CMDS.Add(ADB_Drive)
        CMD_CMDS.Add("cd/")
        CMD_CMDS.Add("cd/" & ADB_Folder)
        CMD_CMDS.Add("adb push """ & TempFile & """ " & """" & TB_Sync_Android.Text & """")
        CMD_CMDS.Add("adb kill-server")
        ' These two batches run inline because the second one's output is parsed straight away.
        GETCMD()

        ' This is needed again because GETCMD has just reset Show_MSG to True.
        Show_MSG = False
        CMD_CMDS.Add(ADB_Drive)
        CMD_CMDS.Add("cd/")
        CMD_CMDS.Add("cd/" & ADB_Folder)
        CMD_CMDS.Add("adb shell find """ & TB_Sync_Android.Text & """ -type f")
        CMD_CMDS.Add("adb kill-server")
        GETCMD()
        ' Mid is 1-based, so LastIndexOf + 2 starts at the character after the last "*", which
        ' skips past the daemon-start message to the find output.
        Dim adb_FileList As String = Mid(CMD_Feedback, (CMD_Feedback.LastIndexOf("*") + 2)).TrimStart

        ' This cuts at the first colon, which is in the next shell prompt, and drops the two
        ' characters before it. If that prompt begins with "C:", the line feed and drive letter
        ' are removed, and TrimEnd then removes the carriage return.
        adb_FileList = Strings.Left(adb_FileList, (adb_FileList.IndexOf(":") - 2)).TrimEnd

        If TB_Sync_Android.Text.EndsWith("/") Then
            ' Removing the device base makes entries relative, so under "/sdcard/music" the entry
            ' "/sdcard/music/a/b.mp3" becomes "a/b.mp3", the same form as the PC names.
            adb_FileList = adb_FileList.Replace(TB_Sync_Android.Text, "")
        Else
            adb_FileList = adb_FileList.Replace(TB_Sync_Android.Text & "/", "")

        End If
        ' The listing is round-tripped through TempFile so it can be read line by line, with lines
        ' trimmed and blank ones skipped.
        My.Computer.FileSystem.WriteAllText(TempFile, adb_FileList, False)
        Dim objReader As New System.IO.StreamReader(TempFile)
        Dim line As String
        Try
            line = objReader.ReadLine()
            Do Until line Is Nothing
                line = line.Trim()
                If line.Length > 0 Then
                    adb_FilesInFolder.Add(line)
                End If
                line = objReader.ReadLine()
            Loop
            objReader.Close()
        Catch ex As Exception

        End Try

        ' Names found on both sides are dropped from both lists. Only device-only files are left
        ' to pull and only PC-only files to push; names are compared, not contents.
        For Each item In SimpleFilenames
            If adb_FilesInFolder.Contains(item) Then
                adb_FilesInFolder.Remove(item)
                FilesInFolder.Remove(item)
            End If
        Next
        For Each item In adb_FilesInFolder
            ' This name is kept out of the pull list, and the final batch deletes it from the
            ' device folder. Exit For stops the loop right after removing from the list being
            ' looped over.
            If item = "ADBGUI.txt" Then
                adb_FilesInFolder.Remove(item)
                Exit For
            End If
        Next
        ' Setting Show_MSG to False hides the output of the final, threaded batch.
        Show_MSG = False
        CMD_CMDS.Add(ADB_Drive)
        CMD_CMDS.Add("cd/")
        CMD_CMDS.Add("cd/" & ADB_Folder)
        CMD_CMDS.Add("adb shell rm -r """ & TB_Sync_Android.Text & "/ADBGUI.txt""")

        For Each item In adb_FilesInFolder
            item = item.replace("\", "/")
            ' Entries containing a double quote are skipped, since they would break the quoted
            ' arguments built below.
            If item.contains("""") Then
                Continue For
            End If
            If item.contains("/") Then
                ' For "a/b.txt", this creates "D:\Sync\a" and pulls the file into it.
                CMD_CMDS.Add("md """ & TB_Sync_PC.Text & "\" & Strings.Left(item, item.lastIndexOf("/")).replace("/", "\") & """")
                CMD_CMDS.Add("adb pull """ & TB_Sync_Android.Text & "/" & item & """" & " " & """" & TB_Sync_PC.Text & "\" & Strings.Left(item, item.lastIndexOf("/")).replace("/", "\") & """")
            Else
                CMD_CMDS.Add("adb pull """ & TB_Sync_Android.Text & "/" & item & """" & " " & """" & TB_Sync_PC.Text & """")
            End If
        Next
        For Each item In FilesInFolder
            item = item.replace("\", "/")
            Dim RestOfPath As String = item
            Dim PhoneSubfolder As String = ""
            ' Each pass creates one deeper device folder. For "x/y/z.txt", it makes base/x and
            ' then base/x/y, leaving PhoneSubfolder as "x/y" and RestOfPath as "z.txt". IndexOf is
            ' 0-based, so +2 in Mid starts just after the slash.
            Do While RestOfPath.Contains("/")
                If PhoneSubfolder = "" Then
                    CMD_CMDS.Add("adb shell mkdir """ & TB_Sync_Android.Text & "/" & Strings.Left(RestOfPath, RestOfPath.IndexOf("/")) & """")
                    PhoneSubfolder = Strings.Left(RestOfPath, RestOfPath.IndexOf("/"))
                    RestOfPath = Mid(RestOfPath, (RestOfPath.IndexOf("/") + 2))
                Else
                    CMD_CMDS.Add("adb shell mkdir """ & TB_Sync_Android.Text & "/" & PhoneSubfolder & "/" & Strings.Left(RestOfPath, RestOfPath.IndexOf("/")) & """")
                    PhoneSubfolder = PhoneSubfolder & "/" & Strings.Left(RestOfPath, RestOfPath.IndexOf("/"))
                    RestOfPath = Mid(RestOfPath, (RestOfPath.IndexOf("/") + 2))
                End If
            Loop

            ' A file with no subfolder is pushed straight into the device base folder.
            If Not PhoneSubfolder = "" Then
                CMD_CMDS.Add("adb push """ & TB_Sync_PC.Text & "/" & item & """" & " " & """" & TB_Sync_Android.Text & "/" & PhoneSubfolder & """")
            Else
                CMD_CMDS.Add("adb push """ & TB_Sync_PC.Text & "/" & item & """" & " " & """" & TB_Sync_Android.Text & """")
            End If

        Next
        CMD_CMDS.Add("adb kill-server")
        ' The final batch, with its pulls, folder creation and pushes, runs on a background
        ' thread.
        Dim t As New System.Threading.Thread(AddressOf GETCMD)
        t.Start()


    End Sub

    Private Sub TB_ADB_Location_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_ADB_Location.TextChanged

        ' This runs on every text change, including the ones made during load and browsing, so the
        ' last value is always written to the registry.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\ADB GUI", "ADB Location", TB_ADB_Location.Text)


    End Sub

    Private Sub BTN_FB_Flash_radio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_FB_Flash_radio.Click
        Flash_Radio.Show()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' The fixed address is handed to the shell, which opens it with the default handler.
        Process.Start("https://www.paypal.com/cgi-bin/webscr?cmd=_donations&business=donate%40developer-mail%2eexample&lc=AU&currency_code=USD&bn=PP%2dDonationsBF%3abtn_donateCC_LG%2egif%3aNonHostedGuest")
    End Sub

    'Settings - Save label and button texts
    Public Sub SaveControlNames()
        ' Only labels and buttons are saved, each under its control name. Any error ends the loop
        ' silently.
        Try
            For Each theControl As Control In MyControls
                If TypeOf theControl Is Label Then
                    XML.Save(theControl.Name, theControl.Text)
                End If
                If TypeOf theControl Is Button Then
                    XML.Save(theControl.Name, theControl.Text)
                End If

            Next theControl
        Catch ex As Exception
        End Try
    End Sub

    'Settings - Load label and button texts
    Public Sub LoadControlNames()
        Try
            For Each theControl As Control In MyControls
                ' A control's text is replaced only when a non-empty value is stored for it, so
                ' controls with no entry keep their designer text.
                If XML.Load(theControl.Name) <> "" Then

                    If TypeOf theControl Is Label Then
                        theControl.Text = XML.Load(theControl.Name)
                    End If

                    If TypeOf theControl Is Button Then
                        theControl.Text = XML.Load(theControl.Name)
                    End If

                End If
            Next theControl
        Catch ex As Exception
        End Try
    End Sub
End Class

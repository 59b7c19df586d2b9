Imports ADB_Gui

''' <summary>One test a job of the program, started from its main window.</summary>
Public Class JobTests
    Inherits PhoneTest

    <Fact>
    Public Sub Start_ShowsPlainVersionAndWritesLanguageFileBesideProgram()
        ' Start shows Form1 and pumps messages once, so Load has run before the asserts read the
        ' version label and the language file.
        Dim main = Start()
        ' The version must be digits joined by dots, with at least one dot: "1.2.3" passes, while
        ' "1" or "v1.2" fails.
        Assert.Matches("^\d+(\.\d+)+$", main.lbl_version.Text)
        Assert.Equal(Application.StartupPath & "\Language.lang", XML_Write.filePath)
        ' The language file already exists after the first Load and holds the key for the ADB
        ' location caption.
        Assert.Contains("key=""lbl_adb_location""", File.ReadAllText(XML_Write.filePath))
    End Sub

    <Fact>
    Public Sub AdbLocation_KeptInRegistry_ReadByNextLoad()
        Dim main = Start()
        main.TB_ADB_Location.Text = "D:\sdk\tools"
        ' Dropping the default instance makes the next Start build a new Form1, whose Load has to
        ' read the location back from the registry.
        ADB_Gui.My.MyProject.Forms.Form1 = Nothing
        ' The drive and folder are cleared so the asserts below prove that the new Load derived
        ' them again.
        ADB_Drive = "" : ADB_Folder = ""
        main = Start()
        Assert.Equal("D:\sdk\tools", main.TB_ADB_Location.Text)
        ' "D:\sdk\tools" splits into the first two characters, "D:", and the rest after the
        ' backslash, with backslashes turned to slashes: "sdk/tools".
        Assert.Equal("D:", ADB_Drive)
        Assert.Equal("sdk/tools", ADB_Folder)
    End Sub

    <Fact>
    Public Sub AdbReboot_BootsThePhone()
        ' Starting in recovery means the test only passes if the reboot really moves the phone to
        ' booted.
        Mode = "recovery"
        Run(Start().BTN_ADB_Reboot)
        Assert.Equal("booted", Mode)
    End Sub

    <Fact>
    Public Sub AdbRebootBootloader_EndsInBootloader()
        Run(Start().BTN_ADB_Reboot_BL)
        Assert.Equal("bootloader", Mode)
    End Sub

    <Fact>
    Public Sub AdbRebootRecovery_EndsInRecovery()
        Run(Start().BTN_ADB_Reboot_Recovery)
        Assert.Equal("recovery", Mode)
    End Sub

    <Fact>
    Public Sub AdbRebootRecovery_WaitingForDevice_LeavesNextButtonItsOwnCommands()
        ' The phone starts in bootloader, so the reboot to recovery has to wait for a device while
        ' the zImage flash runs.
        Mode = "bootloader"
        Dim main = Start()
        main.TB_zImage_Location.Text = MakeFile("zImage", "kernel")
        ' "C:" and "fw/zImage" are the drive and folder of C:\fw\zImage, the path MakeFile
        ' returned.
        zImage_Drive = "C:" : zImage_Folder = "fw/zImage"
        WaitFor(Function() main.BTN_FB_Flash_zImage.Enabled)
        Show_MSG = False
        ' Run is not used here because it would block until GETCMD finishes, and this job must
        ' stay waiting.
        main.BTN_ADB_Reboot_Recovery.PerformClick()
        ' The adb-server file appearing in the phone folder shows the reboot's commands are under
        ' way before the flash button is clicked.
        WaitFor(Function() File.Exists(Path.Combine(Phone, "adb-server")))
        Run(main.BTN_FB_Flash_zImage)
        Assert.Equal("kernel", Partition("zimage"))
        ' Show_MSG is reset so the wait below only ends when the earlier reboot job finishes.
        Show_MSG = False
        ' Once the mode is booted the waiting reboot can go on; it must still end in recovery
        ' after the flash.
        Mode = "booted"
        WaitFor(Function() Mode = "recovery" AndAlso Show_MSG)
    End Sub

    <Fact>
    Public Sub PushBcm4329_LandsInSystemLibModules()
        Dim main = Start()
        main.TB_bcm4329_Location.Text = MakeFile("bcm4329.ko", "module")
        ' The drive is the first two characters, "C:", and Mid from 4 skips "C:\", so
        ' "fw\bcm4329.ko" becomes "fw/bcm4329.ko".
        bcm4329_Drive = Strings.Left(main.TB_bcm4329_Location.Text, 2)
        bcm4329_Folder = Mid(main.TB_bcm4329_Location.Text, 4).Replace("\", "/")
        ' The button is enabled some time later, not on the text change, so the test polls.
        WaitFor(Function() main.BTN_ADB_push_bcm4329.Enabled)
        Run(main.BTN_ADB_push_bcm4329)
        ' OnPhone maps the phone path under the phone folder's files directory.
        Assert.Equal("module", File.ReadAllText(OnPhone("/system/lib/modules/bcm4329.ko")))
    End Sub

    <Fact>
    Public Sub FlashZImage_WritesZimagePartition()
        Mode = "bootloader"
        Dim main = Start()
        main.TB_zImage_Location.Text = MakeFile("zImage", "kernel")
        zImage_Drive = Strings.Left(main.TB_zImage_Location.Text, 2)
        zImage_Folder = Mid(main.TB_zImage_Location.Text, 4).Replace("\", "/")
        WaitFor(Function() main.BTN_FB_Flash_zImage.Enabled)
        Run(main.BTN_FB_Flash_zImage)
        ' Partition returns Nothing if the partition file was never written, so the assert also
        ' fails when nothing was flashed.
        Assert.Equal("kernel", Partition("zimage"))
    End Sub

    <Fact>
    Public Sub FastbootReboot_LeavesBootloader()
        Mode = "bootloader"
        Run(Start().BTN_FB_Reboot)
        Assert.Equal("booted", Mode)
    End Sub

    <Fact>
    Public Sub FastbootRebootBootloader_RestartsIntoBootloader()
        Mode = "bootloader"
        Run(Start().BTN_FB_Reboot_BL)
        Assert.Equal("bootloader", Mode)
        ' CMD_Feedback holds the command output, which must name the bootloader reboot.
        Assert.Contains("Rebooting into bootloader", CMD_Feedback)
    End Sub

    <Fact>
    Public Sub FlashRadio_WithMatchingMD5_WritesRadioPartition()
        Mode = "bootloader"
        Start().BTN_FB_Flash_radio.PerformClick()
        ' Clicking opens the program's default Flash_Radio instance, which the test then fills in.
        Dim radio = ADB_Gui.My.MyProject.Forms.Flash_Radio
        Assert.True(radio.Visible)
        radio.TB_radio_Location.Text = MakeFile("radio.img", "radio")
        radio_Drive = Strings.Left(radio.TB_radio_Location.Text, 2)
        radio_Folder = Mid(radio.TB_radio_Location.Text, 4).Replace("\", "/")
        ' MD5Of hashes the UTF-8 text "radio", the same content MakeFile wrote to radio.img.
        radio.TB_MD5.Text = MD5Of("radio")
        WaitFor(Function() radio.BTN_Flash_Radio.Enabled)
        Run(radio.BTN_Flash_Radio)
        Assert.Equal("radio", Partition("radio"))
    End Sub

    <Fact>
    Public Sub Advanced_WidensBy320AndBack()
        Dim main = Start()
        Dim width = main.Width
        OpenAdvanced(main)
        Assert.Equal(width + 320, main.Width)
        main.BTN_Advanced.PerformClick()
        ' The group hides after the click rather than at once, so the width is checked only after
        ' the wait.
        WaitFor(Function() Not main.GroupBox3.Visible)
        Assert.Equal(width, main.Width)
    End Sub

    <Fact>
    Public Sub CheckStatus_ReadyWhenPhoneAnswers()
        Dim main = Start()
        OpenAdvanced(main)
        ' The label is cleared so the assert shows the check itself wrote "ADB Ready".
        main.Lbl_ADB_Status.Text = ""
        Run(main.BTN_ADB_Check_Status)
        Assert.Equal("ADB Ready", main.Lbl_ADB_Status.Text)
        Assert.Equal(Color.Green, main.Lbl_ADB_Status.ForeColor)
    End Sub

    <Fact>
    Public Sub PushAnyFile_LandsAtDestination()
        Dim main = Start()
        OpenAdvanced(main)
        main.TB_ADB_Push_From.Text = MakeFile("notes.txt", "notes")
        ADB_Push_Drive = Strings.Left(main.TB_ADB_Push_From.Text, 2)
        ADB_Push_Folder = Mid(main.TB_ADB_Push_From.Text, 4).Replace("\", "/")
        ' Only a folder is given as the destination, so the pushed file keeps its name, notes.txt.
        main.TB_ADB_Push_To.Text = "/sdcard"
        Run(main.BTN_ADB_Push)
        Assert.Equal("notes", File.ReadAllText(OnPhone("/sdcard/notes.txt")))
    End Sub

    <Fact>
    Public Sub SyncFolder_BothSidesHoldTheUnion()
        ' The computer side gets a.txt and sub/b.txt and the phone side gets c.txt and d/e.txt.
        ' Each file's text is its name without extension, so the loop can check content on both
        ' sides.
        Dim computer = Path.Combine(Base, "music")
        Directory.CreateDirectory(Path.Combine(computer, "sub"))
        File.WriteAllText(Path.Combine(computer, "a.txt"), "a")
        File.WriteAllText(Path.Combine(computer, "sub", "b.txt"), "b")
        Directory.CreateDirectory(OnPhone("/sdcard/music/d"))
        File.WriteAllText(OnPhone("/sdcard/music/c.txt"), "c")
        File.WriteAllText(OnPhone("/sdcard/music/d/e.txt"), "e")
        Dim main = Start()
        OpenAdvanced(main)
        main.TabControl1.SelectedTab = main.TabPage2
        main.TB_Sync_PC.Text = computer
        main.TB_Sync_Android.Text = "/sdcard/music"
        Run(main.BTN_Sync)
        For Each name In {"a.txt", "sub/b.txt", "c.txt", "d/e.txt"}
            Assert.Equal(Path.GetFileNameWithoutExtension(name), File.ReadAllText(OnPhone("/sdcard/music/" & name)))
            Assert.Equal(Path.GetFileNameWithoutExtension(name), File.ReadAllText(Path.Combine(computer, name)))
        Next
        ' No ADBGUI.txt file may be left on the phone after the sync.
        Assert.False(File.Exists(OnPhone("/sdcard/music/ADBGUI.txt")))
    End Sub

    <Fact>
    Public Sub Captions_ReadFromLanguageFile_MissingOnesWritten()
        Start()
        ADB_Gui.My.MyProject.Forms.Form1 = Nothing
        ' The ADB Location caption is renamed and the Browse entry removed, so the next Load must
        ' both read and restore captions.
        Dim language = File.ReadAllText(XML_Write.filePath).Replace("value=""ADB Location""", "value=""ADB Folder""")
        language = Text.RegularExpressions.Regex.Replace(language, "<add key=""BTN_ADB_Browse""[^>]*>", "")
        File.WriteAllText(XML_Write.filePath, language)
        Dim main = Start()
        Assert.Equal("ADB Folder", main.lbl_adb_location.Text)
        ' The missing key is written back with its default caption.
        Assert.Contains("<add key=""BTN_ADB_Browse"" value=""Browse"" />", File.ReadAllText(XML_Write.filePath))
        main.BTN_FB_Flash_radio.PerformClick()
        ' The radio window's captions reach the file only once that window opens.
        Assert.Contains("key=""lbl_radio_md5""", File.ReadAllText(XML_Write.filePath))
    End Sub
End Class

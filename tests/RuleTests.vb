Imports ADB_Gui

''' <summary>The rules that the jobs rest on: enabling, refusals and the parts beneath them.</summary>
Public Class RuleTests
    Inherits PhoneTest

    <Fact>
    Public Sub PushAndSyncButtons_EnabledOnlyWithBothFieldsAndLeadingSlash()
        ' Push and Sync set Enabled on each text change, so no WaitFor is needed.
        Dim main = Start()
        main.TB_ADB_Push_To.Text = "/sdcard"
        ' A destination alone is not enough; the source must be set too.
        Assert.False(main.BTN_ADB_Push.Enabled)
        main.TB_ADB_Push_From.Text = "C:\fw\a.txt"
        Assert.True(main.BTN_ADB_Push.Enabled)
        ' A destination without a leading slash disables Push again.
        main.TB_ADB_Push_To.Text = "sdcard"
        Assert.False(main.BTN_ADB_Push.Enabled)

        main.TB_Sync_PC.Text = "C:\music"
        Assert.True(main.BTN_Sync.Enabled)
        main.TB_Sync_Android.Text = "sdcard/music"
        Assert.False(main.BTN_Sync.Enabled)
        main.TB_Sync_Android.Text = "/sdcard/music"
        main.TB_Sync_PC.Text = ""
        ' An empty computer folder disables Sync even with a valid phone path.
        Assert.False(main.BTN_Sync.Enabled)
    End Sub

    <Fact>
    Public Sub Timer_EnablesFlashButtonsOnceChosen()
        Dim main = Start()
        ' Right after Start both buttons are off, since the test base cleared the folder
        ' variables.
        WaitFor(Function() Not main.BTN_ADB_push_bcm4329.Enabled AndAlso Not main.BTN_FB_Flash_zImage.Enabled)
        ' Setting only the folder variable, with no text box, is enough for the timer to enable
        ' the button.
        bcm4329_Folder = "fw/bcm4329.ko"
        WaitFor(Function() main.BTN_ADB_push_bcm4329.Enabled)
        zImage_Folder = "fw/zImage"
        WaitFor(Function() main.BTN_FB_Flash_zImage.Enabled)

        main.BTN_FB_Flash_radio.PerformClick()
        Dim radio = ADB_Gui.My.MyProject.Forms.Flash_Radio
        ' While the MD5 box is ticked and no MD5 is typed, flashing stays off.
        WaitFor(Function() Not radio.BTN_Flash_Radio.Enabled)
        radio.CB_MD5.Checked = False
        WaitFor(Function() radio.BTN_Flash_Radio.Enabled)
        radio.CB_MD5.Checked = True
        WaitFor(Function() Not radio.BTN_Flash_Radio.Enabled)
        ' Any text, even "0", enables the button; the test below shows the hash is compared only
        ' on click.
        radio.TB_MD5.Text = "0"
        WaitFor(Function() radio.BTN_Flash_Radio.Enabled)
    End Sub

    <Fact>
    Public Sub CheckStatus_NotReadyWithPhoneInBootloader()
        ' In bootloader mode adb gets no answer, so the label turns red with "ADB Not Ready".
        Mode = "bootloader"
        Dim main = Start()
        OpenAdvanced(main)
        main.Lbl_ADB_Status.Text = ""
        Run(main.BTN_ADB_Check_Status)
        Assert.Equal("ADB Not Ready", main.Lbl_ADB_Status.Text)
        Assert.Equal(Color.Red, main.Lbl_ADB_Status.ForeColor)
    End Sub

    <Fact>
    Public Sub FlashRadio_WrongMD5_RefusedWithMessage()
        Mode = "bootloader"
        Start().BTN_FB_Flash_radio.PerformClick()
        Dim radio = ADB_Gui.My.MyProject.Forms.Flash_Radio
        radio.TB_radio_Location.Text = MakeFile("radio.img", "radio")
        radio_Drive = "C:" : radio_Folder = "fw/radio.img"
        radio.TB_MD5.Text = MD5Of("other")
        Dim boxes = 0
        ' PerformClick blocks while a modal box is open, so a timer on the same thread counts and
        ' closes each modal form; exactly one must appear.
        Using closer As New Timer With {.Interval = 100, .Enabled = True}
            AddHandler closer.Tick, Sub()
                                        For Each box In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList()
                                            boxes += 1
                                            box.Close()
                                        Next
                                    End Sub
            radio.BTN_Flash_Radio.PerformClick()
        End Using
        Assert.Equal(1, boxes)
        ' After the refusal no command is queued and the radio partition is never written.
        Assert.Equal(0, CMD_CMDS.Count)
        Assert.Null(Partition("radio"))
    End Sub

    <Fact>
    Public Sub XmlWrite_MissingKeyIsNothing_SaveAddsAppSettings()
        Dim xml As New XML_Write(XML_Write.Config.SharedFile)
        Assert.Null(xml.Load("no such key"))
        ' The file is cut down to a bare configuration root, so Save has to create the appSettings
        ' section itself.
        File.WriteAllText(XML_Write.filePath, "<configuration />")
        xml.Save("caption", "text")
        Assert.Equal("text", xml.Load("caption"))
        Assert.Contains("<appSettings>", File.ReadAllText(XML_Write.filePath))
    End Sub

    <Fact>
    Public Sub MD5CalcFile_GivesLowerCaseHex()
        File.WriteAllText(Path.Combine(Base, "abc"), "abc")
        ' MD5CalcFile gives lower-case hex, while MD5Of in the test base gives upper-case hex from
        ' BitConverter.
        Assert.Equal("900150983cd24fb0d6963f7d28e17f72", ADB_Gui.My.MyProject.Forms.Flash_Radio.MD5CalcFile(Path.Combine(Base, "abc")))
    End Sub
End Class

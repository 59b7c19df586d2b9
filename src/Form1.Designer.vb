<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.TB_ADB_Location = New System.Windows.Forms.TextBox()
        Me.lbl_adb_location = New System.Windows.Forms.Label()
        Me.BTN_ADB_Browse = New System.Windows.Forms.Button()
        Me.BTN_ADB_Reboot_Recovery = New System.Windows.Forms.Button()
        Me.BTN_ADB_push_bcm4329 = New System.Windows.Forms.Button()
        Me.BTN_ADB_Reboot = New System.Windows.Forms.Button()
        Me.BTN_FB_Flash_zImage = New System.Windows.Forms.Button()
        Me.BTN_ADB_Reboot_BL = New System.Windows.Forms.Button()
        Me.BTN_FB_Reboot = New System.Windows.Forms.Button()
        Me.TB_bcm4329_Location = New System.Windows.Forms.TextBox()
        Me.lbl_bcm4329_location = New System.Windows.Forms.Label()
        Me.BTN_bcm4329_Browse = New System.Windows.Forms.Button()
        Me.TB_zImage_Location = New System.Windows.Forms.TextBox()
        Me.lbl_zimage_location = New System.Windows.Forms.Label()
        Me.BTN_zImage_Browse = New System.Windows.Forms.Button()
        Me.TMR_Enable_Conts = New System.Windows.Forms.Timer(Me.components)
        Me.GB_ADB = New System.Windows.Forms.GroupBox()
        Me.GB_Fastboot = New System.Windows.Forms.GroupBox()
        Me.BTN_FB_Flash_radio = New System.Windows.Forms.Button()
        Me.BTN_FB_Reboot_BL = New System.Windows.Forms.Button()
        Me.BTN_Advanced = New System.Windows.Forms.Button()
        Me.TMR_Advanced_Resize = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.lbl_adb_push_where = New System.Windows.Forms.Label()
        Me.lbl_adb_push_what = New System.Windows.Forms.Label()
        Me.TB_ADB_Push_To = New System.Windows.Forms.TextBox()
        Me.TB_ADB_Push_From = New System.Windows.Forms.TextBox()
        Me.BTN_ADB_push_Browse = New System.Windows.Forms.Button()
        Me.lbl_adb_push = New System.Windows.Forms.Label()
        Me.BTN_ADB_Push = New System.Windows.Forms.Button()
        Me.Lbl_ADB_Status = New System.Windows.Forms.Label()
        Me.BTN_ADB_Check_Status = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TB_Sync_Android = New System.Windows.Forms.TextBox()
        Me.TB_Sync_PC = New System.Windows.Forms.TextBox()
        Me.BTN_Sync = New System.Windows.Forms.Button()
        Me.BTN_Sync_Browse = New System.Windows.Forms.Button()
        Me.lbl_sync_destination = New System.Windows.Forms.Label()
        Me.lbl_sync_folder = New System.Windows.Forms.Label()
        Me.lbl_sync_l2 = New System.Windows.Forms.Label()
        Me.lbl_sync_l1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LBL_Advanced = New System.Windows.Forms.Label()
        Me.lbl_version = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.GB_ADB.SuspendLayout()
        Me.GB_Fastboot.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TB_ADB_Location
        '
        Me.TB_ADB_Location.Enabled = False
        Me.TB_ADB_Location.Location = New System.Drawing.Point(12, 25)
        Me.TB_ADB_Location.Name = "TB_ADB_Location"
        Me.TB_ADB_Location.Size = New System.Drawing.Size(210, 20)
        Me.TB_ADB_Location.TabIndex = 0
        '
        'lbl_adb_location
        '
        Me.lbl_adb_location.AutoSize = True
        Me.lbl_adb_location.Location = New System.Drawing.Point(12, 9)
        Me.lbl_adb_location.Name = "lbl_adb_location"
        Me.lbl_adb_location.Size = New System.Drawing.Size(73, 13)
        Me.lbl_adb_location.TabIndex = 1
        Me.lbl_adb_location.Text = "ADB Location"
        '
        'BTN_ADB_Browse
        '
        Me.BTN_ADB_Browse.Location = New System.Drawing.Point(228, 23)
        Me.BTN_ADB_Browse.Name = "BTN_ADB_Browse"
        Me.BTN_ADB_Browse.Size = New System.Drawing.Size(75, 23)
        Me.BTN_ADB_Browse.TabIndex = 0
        Me.BTN_ADB_Browse.Text = "Browse"
        Me.BTN_ADB_Browse.UseVisualStyleBackColor = True
        '
        'BTN_ADB_Reboot_Recovery
        '
        Me.BTN_ADB_Reboot_Recovery.Location = New System.Drawing.Point(6, 106)
        Me.BTN_ADB_Reboot_Recovery.Name = "BTN_ADB_Reboot_Recovery"
        Me.BTN_ADB_Reboot_Recovery.Size = New System.Drawing.Size(117, 23)
        Me.BTN_ADB_Reboot_Recovery.TabIndex = 3
        Me.BTN_ADB_Reboot_Recovery.Text = "Reboot Recovery"
        Me.BTN_ADB_Reboot_Recovery.UseVisualStyleBackColor = True
        '
        'BTN_ADB_push_bcm4329
        '
        Me.BTN_ADB_push_bcm4329.Location = New System.Drawing.Point(6, 19)
        Me.BTN_ADB_push_bcm4329.Name = "BTN_ADB_push_bcm4329"
        Me.BTN_ADB_push_bcm4329.Size = New System.Drawing.Size(117, 23)
        Me.BTN_ADB_push_bcm4329.TabIndex = 0
        Me.BTN_ADB_push_bcm4329.Text = "Push bcm4329"
        Me.BTN_ADB_push_bcm4329.UseVisualStyleBackColor = True
        '
        'BTN_ADB_Reboot
        '
        Me.BTN_ADB_Reboot.Location = New System.Drawing.Point(6, 48)
        Me.BTN_ADB_Reboot.Name = "BTN_ADB_Reboot"
        Me.BTN_ADB_Reboot.Size = New System.Drawing.Size(117, 23)
        Me.BTN_ADB_Reboot.TabIndex = 1
        Me.BTN_ADB_Reboot.Text = "Reboot"
        Me.BTN_ADB_Reboot.UseVisualStyleBackColor = True
        '
        'BTN_FB_Flash_zImage
        '
        Me.BTN_FB_Flash_zImage.Location = New System.Drawing.Point(6, 19)
        Me.BTN_FB_Flash_zImage.Name = "BTN_FB_Flash_zImage"
        Me.BTN_FB_Flash_zImage.Size = New System.Drawing.Size(117, 23)
        Me.BTN_FB_Flash_zImage.TabIndex = 0
        Me.BTN_FB_Flash_zImage.Text = "Flash zImage"
        Me.BTN_FB_Flash_zImage.UseVisualStyleBackColor = True
        '
        'BTN_ADB_Reboot_BL
        '
        Me.BTN_ADB_Reboot_BL.Location = New System.Drawing.Point(6, 77)
        Me.BTN_ADB_Reboot_BL.Name = "BTN_ADB_Reboot_BL"
        Me.BTN_ADB_Reboot_BL.Size = New System.Drawing.Size(117, 23)
        Me.BTN_ADB_Reboot_BL.TabIndex = 2
        Me.BTN_ADB_Reboot_BL.Text = "Reboot Bootloader"
        Me.BTN_ADB_Reboot_BL.UseVisualStyleBackColor = True
        '
        'BTN_FB_Reboot
        '
        Me.BTN_FB_Reboot.Location = New System.Drawing.Point(6, 77)
        Me.BTN_FB_Reboot.Name = "BTN_FB_Reboot"
        Me.BTN_FB_Reboot.Size = New System.Drawing.Size(117, 23)
        Me.BTN_FB_Reboot.TabIndex = 2
        Me.BTN_FB_Reboot.Text = "Reboot"
        Me.BTN_FB_Reboot.UseVisualStyleBackColor = True
        '
        'TB_bcm4329_Location
        '
        Me.TB_bcm4329_Location.Enabled = False
        Me.TB_bcm4329_Location.Location = New System.Drawing.Point(12, 64)
        Me.TB_bcm4329_Location.Name = "TB_bcm4329_Location"
        Me.TB_bcm4329_Location.Size = New System.Drawing.Size(210, 20)
        Me.TB_bcm4329_Location.TabIndex = 0
        '
        'lbl_bcm4329_location
        '
        Me.lbl_bcm4329_location.AutoSize = True
        Me.lbl_bcm4329_location.Location = New System.Drawing.Point(12, 48)
        Me.lbl_bcm4329_location.Name = "lbl_bcm4329_location"
        Me.lbl_bcm4329_location.Size = New System.Drawing.Size(110, 13)
        Me.lbl_bcm4329_location.TabIndex = 1
        Me.lbl_bcm4329_location.Text = "bcm4329.ko Location"
        '
        'BTN_bcm4329_Browse
        '
        Me.BTN_bcm4329_Browse.Location = New System.Drawing.Point(228, 62)
        Me.BTN_bcm4329_Browse.Name = "BTN_bcm4329_Browse"
        Me.BTN_bcm4329_Browse.Size = New System.Drawing.Size(75, 23)
        Me.BTN_bcm4329_Browse.TabIndex = 1
        Me.BTN_bcm4329_Browse.Text = "Browse"
        Me.BTN_bcm4329_Browse.UseVisualStyleBackColor = True
        '
        'TB_zImage_Location
        '
        Me.TB_zImage_Location.Enabled = False
        Me.TB_zImage_Location.Location = New System.Drawing.Point(12, 103)
        Me.TB_zImage_Location.Name = "TB_zImage_Location"
        Me.TB_zImage_Location.Size = New System.Drawing.Size(210, 20)
        Me.TB_zImage_Location.TabIndex = 0
        '
        'lbl_zimage_location
        '
        Me.lbl_zimage_location.AutoSize = True
        Me.lbl_zimage_location.Location = New System.Drawing.Point(12, 87)
        Me.lbl_zimage_location.Name = "lbl_zimage_location"
        Me.lbl_zimage_location.Size = New System.Drawing.Size(85, 13)
        Me.lbl_zimage_location.TabIndex = 1
        Me.lbl_zimage_location.Text = "zImage Location"
        '
        'BTN_zImage_Browse
        '
        Me.BTN_zImage_Browse.Location = New System.Drawing.Point(228, 101)
        Me.BTN_zImage_Browse.Name = "BTN_zImage_Browse"
        Me.BTN_zImage_Browse.Size = New System.Drawing.Size(75, 23)
        Me.BTN_zImage_Browse.TabIndex = 2
        Me.BTN_zImage_Browse.Text = "Browse"
        Me.BTN_zImage_Browse.UseVisualStyleBackColor = True
        '
        'TMR_Enable_Conts
        '
        Me.TMR_Enable_Conts.Enabled = True
        '
        'GB_ADB
        '
        Me.GB_ADB.Controls.Add(Me.BTN_ADB_push_bcm4329)
        Me.GB_ADB.Controls.Add(Me.BTN_ADB_Reboot_Recovery)
        Me.GB_ADB.Controls.Add(Me.BTN_ADB_Reboot)
        Me.GB_ADB.Controls.Add(Me.BTN_ADB_Reboot_BL)
        Me.GB_ADB.Location = New System.Drawing.Point(12, 129)
        Me.GB_ADB.Name = "GB_ADB"
        Me.GB_ADB.Size = New System.Drawing.Size(135, 145)
        Me.GB_ADB.TabIndex = 3
        Me.GB_ADB.TabStop = False
        Me.GB_ADB.Text = "ADB Controls"
        '
        'GB_Fastboot
        '
        Me.GB_Fastboot.Controls.Add(Me.BTN_FB_Flash_radio)
        Me.GB_Fastboot.Controls.Add(Me.BTN_FB_Flash_zImage)
        Me.GB_Fastboot.Controls.Add(Me.BTN_FB_Reboot_BL)
        Me.GB_Fastboot.Controls.Add(Me.BTN_FB_Reboot)
        Me.GB_Fastboot.Location = New System.Drawing.Point(173, 129)
        Me.GB_Fastboot.Name = "GB_Fastboot"
        Me.GB_Fastboot.Size = New System.Drawing.Size(129, 145)
        Me.GB_Fastboot.TabIndex = 4
        Me.GB_Fastboot.TabStop = False
        Me.GB_Fastboot.Text = "Fastboot Controls"
        '
        'BTN_FB_Flash_radio
        '
        Me.BTN_FB_Flash_radio.Location = New System.Drawing.Point(6, 48)
        Me.BTN_FB_Flash_radio.Name = "BTN_FB_Flash_radio"
        Me.BTN_FB_Flash_radio.Size = New System.Drawing.Size(117, 23)
        Me.BTN_FB_Flash_radio.TabIndex = 1
        Me.BTN_FB_Flash_radio.Text = "Flash radio"
        Me.BTN_FB_Flash_radio.UseVisualStyleBackColor = True
        '
        'BTN_FB_Reboot_BL
        '
        Me.BTN_FB_Reboot_BL.Location = New System.Drawing.Point(6, 106)
        Me.BTN_FB_Reboot_BL.Name = "BTN_FB_Reboot_BL"
        Me.BTN_FB_Reboot_BL.Size = New System.Drawing.Size(117, 23)
        Me.BTN_FB_Reboot_BL.TabIndex = 3
        Me.BTN_FB_Reboot_BL.Text = "Reboot Bootloader"
        Me.BTN_FB_Reboot_BL.UseVisualStyleBackColor = True
        '
        'BTN_Advanced
        '
        Me.BTN_Advanced.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Advanced.Location = New System.Drawing.Point(274, 289)
        Me.BTN_Advanced.Name = "BTN_Advanced"
        Me.BTN_Advanced.Size = New System.Drawing.Size(29, 23)
        Me.BTN_Advanced.TabIndex = 6
        Me.BTN_Advanced.Text = ">>"
        Me.BTN_Advanced.UseVisualStyleBackColor = True
        '
        'TMR_Advanced_Resize
        '
        Me.TMR_Advanced_Resize.Interval = 1
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TabControl1)
        Me.GroupBox3.Location = New System.Drawing.Point(341, 9)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(280, 265)
        Me.GroupBox3.TabIndex = 10
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Advanced"
        Me.GroupBox3.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(6, 19)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(268, 246)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TabPage1.Controls.Add(Me.lbl_adb_push_where)
        Me.TabPage1.Controls.Add(Me.lbl_adb_push_what)
        Me.TabPage1.Controls.Add(Me.TB_ADB_Push_To)
        Me.TabPage1.Controls.Add(Me.TB_ADB_Push_From)
        Me.TabPage1.Controls.Add(Me.BTN_ADB_push_Browse)
        Me.TabPage1.Controls.Add(Me.lbl_adb_push)
        Me.TabPage1.Controls.Add(Me.BTN_ADB_Push)
        Me.TabPage1.Controls.Add(Me.Lbl_ADB_Status)
        Me.TabPage1.Controls.Add(Me.BTN_ADB_Check_Status)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(260, 220)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "ADB"
        '
        'lbl_adb_push_where
        '
        Me.lbl_adb_push_where.AutoSize = True
        Me.lbl_adb_push_where.Location = New System.Drawing.Point(6, 61)
        Me.lbl_adb_push_where.Name = "lbl_adb_push_where"
        Me.lbl_adb_push_where.Size = New System.Drawing.Size(80, 13)
        Me.lbl_adb_push_where.TabIndex = 7
        Me.lbl_adb_push_where.Text = "push to where?"
        '
        'lbl_adb_push_what
        '
        Me.lbl_adb_push_what.AutoSize = True
        Me.lbl_adb_push_what.Location = New System.Drawing.Point(6, 22)
        Me.lbl_adb_push_what.Name = "lbl_adb_push_what"
        Me.lbl_adb_push_what.Size = New System.Drawing.Size(142, 13)
        Me.lbl_adb_push_what.TabIndex = 7
        Me.lbl_adb_push_what.Text = "Please select the file to push"
        '
        'TB_ADB_Push_To
        '
        Me.TB_ADB_Push_To.Location = New System.Drawing.Point(9, 77)
        Me.TB_ADB_Push_To.Name = "TB_ADB_Push_To"
        Me.TB_ADB_Push_To.Size = New System.Drawing.Size(166, 20)
        Me.TB_ADB_Push_To.TabIndex = 6
        '
        'TB_ADB_Push_From
        '
        Me.TB_ADB_Push_From.Location = New System.Drawing.Point(9, 38)
        Me.TB_ADB_Push_From.Name = "TB_ADB_Push_From"
        Me.TB_ADB_Push_From.Size = New System.Drawing.Size(166, 20)
        Me.TB_ADB_Push_From.TabIndex = 4
        '
        'BTN_ADB_push_Browse
        '
        Me.BTN_ADB_push_Browse.Location = New System.Drawing.Point(181, 35)
        Me.BTN_ADB_push_Browse.Name = "BTN_ADB_push_Browse"
        Me.BTN_ADB_push_Browse.Size = New System.Drawing.Size(69, 23)
        Me.BTN_ADB_push_Browse.TabIndex = 5
        Me.BTN_ADB_push_Browse.Text = "Browse"
        Me.BTN_ADB_push_Browse.UseVisualStyleBackColor = True
        '
        'lbl_adb_push
        '
        Me.lbl_adb_push.AutoSize = True
        Me.lbl_adb_push.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_adb_push.Location = New System.Drawing.Point(6, 3)
        Me.lbl_adb_push.Name = "lbl_adb_push"
        Me.lbl_adb_push.Size = New System.Drawing.Size(161, 13)
        Me.lbl_adb_push.TabIndex = 3
        Me.lbl_adb_push.Text = "Push - any file to anywhere"
        '
        'BTN_ADB_Push
        '
        Me.BTN_ADB_Push.Enabled = False
        Me.BTN_ADB_Push.Location = New System.Drawing.Point(181, 75)
        Me.BTN_ADB_Push.Name = "BTN_ADB_Push"
        Me.BTN_ADB_Push.Size = New System.Drawing.Size(69, 23)
        Me.BTN_ADB_Push.TabIndex = 2
        Me.BTN_ADB_Push.Text = "Push"
        Me.BTN_ADB_Push.UseVisualStyleBackColor = True
        '
        'Lbl_ADB_Status
        '
        Me.Lbl_ADB_Status.AutoSize = True
        Me.Lbl_ADB_Status.ForeColor = System.Drawing.Color.Red
        Me.Lbl_ADB_Status.Location = New System.Drawing.Point(95, 190)
        Me.Lbl_ADB_Status.Name = "Lbl_ADB_Status"
        Me.Lbl_ADB_Status.Size = New System.Drawing.Size(83, 13)
        Me.Lbl_ADB_Status.TabIndex = 1
        Me.Lbl_ADB_Status.Text = "ADB Not Ready"
        '
        'BTN_ADB_Check_Status
        '
        Me.BTN_ADB_Check_Status.Location = New System.Drawing.Point(9, 185)
        Me.BTN_ADB_Check_Status.Name = "BTN_ADB_Check_Status"
        Me.BTN_ADB_Check_Status.Size = New System.Drawing.Size(80, 23)
        Me.BTN_ADB_Check_Status.TabIndex = 0
        Me.BTN_ADB_Check_Status.Text = "Check Status"
        Me.BTN_ADB_Check_Status.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.TB_Sync_Android)
        Me.TabPage2.Controls.Add(Me.TB_Sync_PC)
        Me.TabPage2.Controls.Add(Me.BTN_Sync)
        Me.TabPage2.Controls.Add(Me.BTN_Sync_Browse)
        Me.TabPage2.Controls.Add(Me.lbl_sync_destination)
        Me.TabPage2.Controls.Add(Me.lbl_sync_folder)
        Me.TabPage2.Controls.Add(Me.lbl_sync_l2)
        Me.TabPage2.Controls.Add(Me.lbl_sync_l1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(260, 220)
        Me.TabPage2.TabIndex = 2
        Me.TabPage2.Text = "Sync Folder"
        '
        'TB_Sync_Android
        '
        Me.TB_Sync_Android.Location = New System.Drawing.Point(6, 129)
        Me.TB_Sync_Android.Name = "TB_Sync_Android"
        Me.TB_Sync_Android.Size = New System.Drawing.Size(248, 20)
        Me.TB_Sync_Android.TabIndex = 3
        Me.TB_Sync_Android.Text = "/sdcard/music"
        '
        'TB_Sync_PC
        '
        Me.TB_Sync_PC.Location = New System.Drawing.Point(9, 72)
        Me.TB_Sync_PC.Name = "TB_Sync_PC"
        Me.TB_Sync_PC.Size = New System.Drawing.Size(170, 20)
        Me.TB_Sync_PC.TabIndex = 1
        '
        'BTN_Sync
        '
        Me.BTN_Sync.Location = New System.Drawing.Point(100, 191)
        Me.BTN_Sync.Name = "BTN_Sync"
        Me.BTN_Sync.Size = New System.Drawing.Size(69, 23)
        Me.BTN_Sync.TabIndex = 2
        Me.BTN_Sync.Text = "Sync"
        Me.BTN_Sync.UseVisualStyleBackColor = True
        '
        'BTN_Sync_Browse
        '
        Me.BTN_Sync_Browse.Location = New System.Drawing.Point(185, 70)
        Me.BTN_Sync_Browse.Name = "BTN_Sync_Browse"
        Me.BTN_Sync_Browse.Size = New System.Drawing.Size(69, 23)
        Me.BTN_Sync_Browse.TabIndex = 2
        Me.BTN_Sync_Browse.Text = "Browse"
        Me.BTN_Sync_Browse.UseVisualStyleBackColor = True
        '
        'lbl_sync_destination
        '
        Me.lbl_sync_destination.AutoSize = True
        Me.lbl_sync_destination.Location = New System.Drawing.Point(6, 112)
        Me.lbl_sync_destination.Name = "lbl_sync_destination"
        Me.lbl_sync_destination.Size = New System.Drawing.Size(92, 13)
        Me.lbl_sync_destination.TabIndex = 0
        Me.lbl_sync_destination.Text = "Destination Folder"
        '
        'lbl_sync_folder
        '
        Me.lbl_sync_folder.AutoSize = True
        Me.lbl_sync_folder.Location = New System.Drawing.Point(6, 56)
        Me.lbl_sync_folder.Name = "lbl_sync_folder"
        Me.lbl_sync_folder.Size = New System.Drawing.Size(73, 13)
        Me.lbl_sync_folder.TabIndex = 0
        Me.lbl_sync_folder.Text = "Source Folder"
        '
        'lbl_sync_l2
        '
        Me.lbl_sync_l2.AutoSize = True
        Me.lbl_sync_l2.Location = New System.Drawing.Point(6, 26)
        Me.lbl_sync_l2.Name = "lbl_sync_l2"
        Me.lbl_sync_l2.Size = New System.Drawing.Size(163, 13)
        Me.lbl_sync_l2.TabIndex = 0
        Me.lbl_sync_l2.Text = "on your phone. i.e. Music Library "
        '
        'lbl_sync_l1
        '
        Me.lbl_sync_l1.AutoSize = True
        Me.lbl_sync_l1.Location = New System.Drawing.Point(6, 12)
        Me.lbl_sync_l1.Name = "lbl_sync_l1"
        Me.lbl_sync_l1.Size = New System.Drawing.Size(232, 13)
        Me.lbl_sync_l1.TabIndex = 0
        Me.lbl_sync_l1.Text = "Will sync a folder on your computer with a folder"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(18, 284)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 13)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Size   320, 350"
        Me.Label7.Visible = False
        '
        'LBL_Advanced
        '
        Me.LBL_Advanced.AutoSize = True
        Me.LBL_Advanced.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.LBL_Advanced.Location = New System.Drawing.Point(212, 294)
        Me.LBL_Advanced.Name = "LBL_Advanced"
        Me.LBL_Advanced.Size = New System.Drawing.Size(56, 13)
        Me.LBL_Advanced.TabIndex = 7
        Me.LBL_Advanced.Text = "Advanced"
        '
        'lbl_version
        '
        Me.lbl_version.AutoSize = True
        Me.lbl_version.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.lbl_version.Location = New System.Drawing.Point(12, 294)
        Me.lbl_version.Name = "lbl_version"
        Me.lbl_version.Size = New System.Drawing.Size(45, 13)
        Me.lbl_version.TabIndex = 12
        Me.lbl_version.Text = "Label12"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(136, 294)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(42, 13)
        Me.LinkLabel1.TabIndex = 5
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Donate"
        '
        'WebBrowser1
        '
        Me.WebBrowser1.AllowNavigation = False
        Me.WebBrowser1.AllowWebBrowserDrop = False
        Me.WebBrowser1.IsWebBrowserContextMenuEnabled = False
        Me.WebBrowser1.Location = New System.Drawing.Point(-1566, 478)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(1, 1)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.ScriptErrorsSuppressed = True
        Me.WebBrowser1.ScrollBarsEnabled = False
        Me.WebBrowser1.Size = New System.Drawing.Size(1, 1)
        Me.WebBrowser1.TabIndex = 14
        Me.WebBrowser1.TabStop = False
        Me.WebBrowser1.Url = New System.Uri("http://developer-site.example", System.UriKind.Absolute)
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(314, 322)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.BTN_Advanced)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.lbl_version)
        Me.Controls.Add(Me.LBL_Advanced)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GB_Fastboot)
        Me.Controls.Add(Me.GB_ADB)
        Me.Controls.Add(Me.BTN_zImage_Browse)
        Me.Controls.Add(Me.BTN_bcm4329_Browse)
        Me.Controls.Add(Me.BTN_ADB_Browse)
        Me.Controls.Add(Me.lbl_zimage_location)
        Me.Controls.Add(Me.TB_zImage_Location)
        Me.Controls.Add(Me.lbl_bcm4329_location)
        Me.Controls.Add(Me.TB_bcm4329_Location)
        Me.Controls.Add(Me.lbl_adb_location)
        Me.Controls.Add(Me.TB_ADB_Location)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "ADB Gui"
        Me.GB_ADB.ResumeLayout(False)
        Me.GB_Fastboot.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TB_ADB_Location As System.Windows.Forms.TextBox
    Friend WithEvents lbl_adb_location As System.Windows.Forms.Label
    Friend WithEvents BTN_ADB_Browse As System.Windows.Forms.Button
    Friend WithEvents BTN_ADB_Reboot_Recovery As System.Windows.Forms.Button
    Friend WithEvents BTN_ADB_push_bcm4329 As System.Windows.Forms.Button
    Friend WithEvents BTN_ADB_Reboot As System.Windows.Forms.Button
    Friend WithEvents BTN_FB_Flash_zImage As System.Windows.Forms.Button
    Friend WithEvents BTN_ADB_Reboot_BL As System.Windows.Forms.Button
    Friend WithEvents BTN_FB_Reboot As System.Windows.Forms.Button
    Friend WithEvents TB_bcm4329_Location As System.Windows.Forms.TextBox
    Friend WithEvents lbl_bcm4329_location As System.Windows.Forms.Label
    Friend WithEvents BTN_bcm4329_Browse As System.Windows.Forms.Button
    Friend WithEvents TB_zImage_Location As System.Windows.Forms.TextBox
    Friend WithEvents lbl_zimage_location As System.Windows.Forms.Label
    Friend WithEvents BTN_zImage_Browse As System.Windows.Forms.Button
    Friend WithEvents TMR_Enable_Conts As System.Windows.Forms.Timer
    Friend WithEvents GB_ADB As System.Windows.Forms.GroupBox
    Friend WithEvents GB_Fastboot As System.Windows.Forms.GroupBox
    Friend WithEvents BTN_FB_Reboot_BL As System.Windows.Forms.Button
    Friend WithEvents BTN_Advanced As System.Windows.Forms.Button
    Friend WithEvents TMR_Advanced_Resize As System.Windows.Forms.Timer
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents lbl_adb_push_where As System.Windows.Forms.Label
    Friend WithEvents lbl_adb_push_what As System.Windows.Forms.Label
    Friend WithEvents TB_ADB_Push_To As System.Windows.Forms.TextBox
    Friend WithEvents TB_ADB_Push_From As System.Windows.Forms.TextBox
    Friend WithEvents BTN_ADB_push_Browse As System.Windows.Forms.Button
    Friend WithEvents lbl_adb_push As System.Windows.Forms.Label
    Friend WithEvents BTN_ADB_Push As System.Windows.Forms.Button
    Friend WithEvents Lbl_ADB_Status As System.Windows.Forms.Label
    Friend WithEvents BTN_ADB_Check_Status As System.Windows.Forms.Button
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TB_Sync_Android As System.Windows.Forms.TextBox
    Friend WithEvents TB_Sync_PC As System.Windows.Forms.TextBox
    Friend WithEvents BTN_Sync As System.Windows.Forms.Button
    Friend WithEvents BTN_Sync_Browse As System.Windows.Forms.Button
    Friend WithEvents lbl_sync_destination As System.Windows.Forms.Label
    Friend WithEvents lbl_sync_folder As System.Windows.Forms.Label
    Friend WithEvents lbl_sync_l2 As System.Windows.Forms.Label
    Friend WithEvents lbl_sync_l1 As System.Windows.Forms.Label
    Friend WithEvents LBL_Advanced As System.Windows.Forms.Label
    Friend WithEvents lbl_version As System.Windows.Forms.Label
    Friend WithEvents BTN_FB_Flash_radio As System.Windows.Forms.Button
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser

End Class

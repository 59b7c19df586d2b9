''' <summary>
''' Holds shared state as public module fields: drive and folder string pairs, a synchronized
''' command list with feedback text, a message flag, two form sizes, a temp file path and a registry
''' key path.
''' </summary>
Module Module1

    Public ADB_Drive As String
    Public ADB_Folder As String

    Public bcm4329_Drive As String
    Public bcm4329_Folder As String

    Public zImage_Drive As String
    Public zImage_Folder As String

    Public radio_Drive As String
    Public radio_Folder As String


    ''' <summary>
    ''' Synchronized makes single calls thread-safe, but enumerating the list still needs a SyncLock
    ''' on its SyncRoot.
    ''' </summary>
    Public CMD_CMDS As ArrayList = ArrayList.Synchronized(New ArrayList)
    Public CMD_Feedback As String


    Public ADB_Push_Drive As String
    Public ADB_Push_Folder As String

    Public Sync_Drive As String
    Public Sync_Folder As String

    Public Show_MSG As Boolean = True

    Public Orig_Size As New System.Drawing.Size
    Public Advan_Size As New System.Drawing.Size

    ''' <summary>
    ''' Built once, when the module is first used.
    ''' </summary>
    Public TempFile As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\ADBGUI.txt"

    Public Registry_Location As String = "HKEY_CURRENT_USER\Software\ADB GUI"

End Module

''' <summary>
''' Application preferences kept with GetSetting and SaveSetting under this product's name in the
''' section "Settings". The constructor reads them at once.
''' </summary>
Public Class cOptions
    '--------------------------------------------------------------------------------------
    Public MinimizeToSystemTray As Boolean              ' Show taskbar icon when minimized
    Public SaveWindowsSizeAndPositionOnExit As Boolean  ' Record the Height,Width, and Location for next runtime.
    Public ConfirmDeleteSecret As Boolean               ' Ask before deleting a secret
    Public ConfirmProgramExit As Boolean                ' Ask before exiting a secret
    Public DoubleClickAction As Integer                 ' 0= Show the secret
    '                                                   ' 1= Copy Password to clipboard
    '                                                   ' 2= Copy Username to clipboard
    '                                                   ' 3= Open the URL
    '                                                   ' 4= Do the AutoComplete
    Public EscapeKeypressAction As Integer              ' 0= Do nothing
    '                                                   ' 1= Minimize the application
    '                                                   ' 2= Exit the application
    Public AlwaysOnTop As Boolean                       ' Show the app on top of all other windows
    Public AutoSaveWhenExit As Boolean                  ' Automaticly save file when closing
    Public LoadOnStartup As Boolean                     ' Run this at startup
    Public OnCloseMinimize As Boolean                   ' Minimize to system tray when clising the window
    Public ClearClipboardOnExit As Boolean              ' Remove any sensitive information from clipboard
    Public ClearClipboardAfterSec As Boolean            ' Does the clipboard need to be cleared after a certain time
    Public ClearClipboardSeconds As Integer             ' How ofter do we clear the clipboard
    Public MinimizeOnLock As Boolean                    ' Minimize to the system tray (after readin a secure file)
    Public MinimizeOnOpenURL As Boolean                 ' Minimize when an URL is opened
    Public MinimizeOnActionComplete As Boolean          ' Minimize when an action(open,paste,autocomplete) was completed.
    Public LockWhenMinimized As Boolean                 ' Will lock the workspace when it has been minimized.
    ' The setting is only valid if MinimizeOnLock = True.
    Public PasswordExpireWarningDays As Integer         ' The minimum number of days before warning about expired passwords
    '--------------------------------------------------------------------------------------
    Public ShowToolbar As Boolean                       ' Show the toolbar
    Public ShowStatusbar As Boolean                     ' show the status bar
    Public ShowSensitiveInformation As Boolean          ' Show sensitive info without having to press <ok>
    Public Color_ExpiredPassword As Color               ' What is the color of expired passwords?
    Public Color_WarningExpiredPassword As Color        ' Color when the expiration date is reaching
    '--------------------------------------------------------------------------------------
    Public Column_SecretName As Boolean                 ' Show or hide the column
    Public Column_UserName As Boolean                   ' Show or hide the column
    Public Column_Password As Boolean                   ' Show or hide the column
    Public Column_URL As Boolean                        ' Show or hide the column
    Public Column_ValidDays As Boolean                  ' Show or hide the column
    Public Column_Created As Boolean                    ' Show or hide the column
    Public Column_LastModified As Boolean               ' Show or hide the column
    '--------------------------------------------------------------------------------------
    Public Default_UserName As String                   ' If a default username when creating a new secret
    Public Default_Password As String                   ' If a default password when creating a new secret
    Public Default_NeverExpire As Boolean               ' If a default expire date when creating a new secret
    Public Default_DaysToLive As Integer                ' If a default expire time when creating a new secret
    Public Default_GeneratePassword As Boolean
    '--------------------------------------------------------------------------------------
    Public Startup_DoNotLoadFile As Boolean             ' True=Do not bother to open any file at startup
    Public Startup_ReloadLastUsedFile As Boolean        ' According to the MRU the last opened file will be .item(0). Load this file at startup
    Public Startup_LastUsedFile As String               ' Hold the value of the most recent db file
    Public Startup_AlwaysLoadThisFile As Boolean        ' This file will always be loaded at startup
    Public Startup_AlwaysLoadFile As String             ' The file that should be loaded
    '--------------------------------------------------------------------------------------
    Private AppName As String = Application.ProductName
    '--------------------------------------------------------------------------------------
    Public Sub New()

        '-------------------------------------------------------------------------
        ' Load the options
        LoadOptions()

    End Sub

    ''' <summary>
    ''' Each read falls back to the listed default when the value is absent, so a first run gets
    ''' these defaults. A value that is present but not numeric makes CBool or CInt throw.
    ''' </summary>
    Public Sub LoadOptions()

        ' This Sub should only load the values of pre-selected variables
        ' All unspecified variables will be set to a default value.

        MinimizeToSystemTray = CBool(GetSetting(AppName, "Settings", "MinimizeToSystemTray", "0"))
        ' Flags are stored as the strings "-1" and "0", which CBool reads as True and False.
        MinimizeOnLock = CBool(GetSetting(AppName, "Settings", "MinimizeOnLock", "-1"))
        LockWhenMinimized = CBool(GetSetting(AppName, "Settings", "LockWhenMinimized", "-1"))
        ConfirmDeleteSecret = CBool(GetSetting(AppName, "Settings", "ConfirmDeleteSecret", "-1"))
        ConfirmProgramExit = CBool(GetSetting(AppName, "Settings", "ConfirmProgramExit", "-1"))
        ' Positions as listed at the field declarations. The value is not range-checked here.
        DoubleClickAction = CInt(GetSetting(AppName, "Settings", "DoubleClickAction", "0"))
        EscapeKeypressAction = CInt(GetSetting(AppName, "Settings", "EscapeKeypressAction", "0"))
        AlwaysOnTop = CBool(GetSetting(AppName, "Settings", "AlwaysOnTop", "0"))
        AutoSaveWhenExit = CBool(GetSetting(AppName, "Settings", "AutoSaveWhenExit", "-1"))
        OnCloseMinimize = CBool(GetSetting(AppName, "Settings", "OnCloseMinimize", "0"))
        ClearClipboardOnExit = CBool(GetSetting(AppName, "Settings", "ClearClipboardOnExit", "-1"))
        ClearClipboardAfterSec = CBool(GetSetting(AppName, "Settings", "ClearClipboardAfterSec", "0"))
        ' Defaults to 120. A fractional stored value is rounded by CInt.
        ClearClipboardSeconds = CInt(GetSetting(AppName, "Settings", "ClearClipboardSeconds", "120"))
        SaveWindowsSizeAndPositionOnExit = CBool(GetSetting(AppName, "Settings", "SaveWindowsSizeAndPositionOnExit", "-1"))
        PasswordExpireWarningDays = CInt(GetSetting(AppName, "Settings", "PasswordExpireWarningDays", "15"))
        MinimizeOnOpenURL = CBool(GetSetting(AppName, "Settings", "MinimizeOnOpenURL", "0"))
        MinimizeOnActionComplete = CBool(GetSetting(AppName, "Settings", "MinimizeOnActionComplete", "0"))
        ShowToolbar = CBool(GetSetting(AppName, "Settings", "ShowToolbar", "-1"))
        ShowStatusbar = CBool(GetSetting(AppName, "Settings", "ShowStatusbar", "-1"))
        ShowSensitiveInformation = CBool(GetSetting(AppName, "Settings", "ShowSensitiveInformation", "0"))

        ' Colors are stored as the signed 32-bit ARGB integer, so red is stored as -65536. The
        ' rebuilt Color carries no known-color name, so it does not compare equal to Color.Red
        ' even when the channels match.
        Color_ExpiredPassword = Color.FromArgb(CInt(GetSetting(AppName, "Settings", "Color_ExpiredPassword", Color.Red.ToArgb.ToString)))
        Color_WarningExpiredPassword = Color.FromArgb(CInt(GetSetting(AppName, "Settings", "Color_WarningExpiredPassword", Color.Orange.ToArgb.ToString)))

        Column_SecretName = CBool(GetSetting(AppName, "Settings", "Column_SecretName", "-1"))
        Column_UserName = CBool(GetSetting(AppName, "Settings", "Column_UserName", "-1"))
        Column_Password = CBool(GetSetting(AppName, "Settings", "Column_Password", "-1"))
        Column_URL = CBool(GetSetting(AppName, "Settings", "Column_URL", "-1"))
        Column_ValidDays = CBool(GetSetting(AppName, "Settings", "Column_ValidDays", "-1"))
        Column_Created = CBool(GetSetting(AppName, "Settings", "Column_Created", "-1"))
        Column_LastModified = CBool(GetSetting(AppName, "Settings", "Column_LastModified", "-1"))

        ' Text settings default to empty and are stored exactly as typed, except the password,
        ' which SaveOptions stores protected; one stored in plain text before is read as it is.
        Default_UserName = GetSetting(AppName, "Settings", "Default_UserName", "")
        Default_Password = GetSetting(AppName, "Settings", "Default_Password", "")
        Try
            Default_Password = UnprotectString(Default_Password)
        Catch
        End Try
        Default_NeverExpire = CBool(GetSetting(AppName, "Settings", "Default_NeverExpire", "-1"))
        Default_DaysToLive = CInt(GetSetting(AppName, "Settings", "Default_DaysToLive", "30"))
        ' Registry value names ignore case, so this reads the value that SaveOptions writes as
        ' "Default_GeneratePassword".
        Default_GeneratePassword = CBool(GetSetting(AppName, "Settings", "Default_Generatepassword", "0"))

        Startup_DoNotLoadFile = CBool(GetSetting(AppName, "Settings", "Startup_DoNotLoadFile", "0"))
        Startup_ReloadLastUsedFile = CBool(GetSetting(AppName, "Settings", "Startup_ReloadLastUsedFile", "-1"))
        ' Written by SetLastUsedFileName, not by SaveOptions.
        Startup_LastUsedFile = GetSetting(AppName, "Settings", "Startup_LastUsedFile", "")
        Startup_AlwaysLoadThisFile = CBool(GetSetting(AppName, "Settings", "Startup_AlwaysLoadThisFile", "0"))
        Startup_AlwaysLoadFile = GetSetting(AppName, "Settings", "Startup_AlwaysLoadFile", "")

        Dim regtool As Microsoft.Win32.RegistryKey
        ' Start with Windows is not kept in the Settings section. It is derived from the per-user
        ' Run key, opened read-only here.
        regtool = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", False)
        ' A missing value yields the "" default, so LoadOnStartup is False.
        LoadOnStartup = Not regtool.GetValue("SecretCaretaker.exe", "").ToString = ""
        regtool.Close()
        regtool = Nothing

    End Sub

    ''' <summary>
    ''' Writes every field back, except Startup_LastUsedFile, in the same "-1" and "0" form that
    ''' LoadOptions expects. It then adds or removes the Run entry.
    ''' </summary>
    Public Sub SaveOptions()

        ' This sub will save all options
        SaveSetting(AppName, "Settings", "MinimizeToSystemTray", IIf(MinimizeToSystemTray = True, "-1", "0").ToString)
        SaveSetting(AppName, "Settings", "MinimizeOnLock", IIf(MinimizeOnLock = True, "-1", "0").ToString)
        SaveSetting(AppName, "Settings", "LockWhenMinimized", IIf(LockWhenMinimized = True, "-1", "0").ToString)
        SaveSetting(AppName, "Settings", "ConfirmDeleteSecret", IIf(ConfirmDeleteSecret = True, "-1", "0").ToString)
        SaveSetting(AppName, "Settings", "ConfirmProgramExit", IIf(ConfirmProgramExit = True, "-1", "0").ToString)
        ' Numeric options are saved as decimal text and read back with CInt.
        SaveSetting(AppName, "Settings", "DoubleClickAction", DoubleClickAction.ToString)
        SaveSetting(AppName, "Settings", "EscapeKeypressAction", EscapeKeypressAction.ToString)
        SaveSetting(AppName, "Settings", "AlwaysOnTop", IIf(AlwaysOnTop = True, "-1", "0").ToString)
        SaveSetting(AppName, "Settings", "AutoSaveWhenExit", IIf(AutoSaveWhenExit = True, "-1", "0").ToString)
        SaveSetting(AppName, "Settings", "OnCloseMinimize", IIf(OnCloseMinimize = True, "-1", "0").ToString)
        SaveSetting(AppName, "Settings", "ClearClipboardOnExit", IIf(ClearClipboardOnExit = True, "-1", "0").ToString)
        SaveSetting(AppName, "Settings", "ClearClipboardAfterSec", IIf(ClearClipboardAfterSec = True, "-1", "0").ToString)
        SaveSetting(AppName, "Settings", "ClearClipboardSeconds", ClearClipboardSeconds.ToString)
        SaveSetting(AppName, "Settings", "SaveWindowsSizeAndPositionOnExit", IIf(SaveWindowsSizeAndPositionOnExit = True, "-1", "0").ToString)
        SaveSetting(AppName, "Settings", "PasswordExpireWarningDays", PasswordExpireWarningDays.ToString)
        SaveSetting(AppName, "Settings", "MinimizeOnOpenURL", IIf(MinimizeOnOpenURL = True, "-1", "0").ToString)
        SaveSetting(AppName, "Settings", "MinimizeOnActionComplete", IIf(MinimizeOnActionComplete = True, "-1", "0").ToString)
        SaveSetting(AppName, "Settings", "ShowToolbar", IIf(ShowToolbar = True, "-1", "0").ToString)
        SaveSetting(AppName, "Settings", "ShowStatusbar", IIf(ShowStatusbar = True, "-1", "0").ToString)
        SaveSetting(AppName, "Settings", "ShowSensitiveInformation", IIf(ShowSensitiveInformation = True, "-1", "0").ToString)

        ' ToArgb keeps the alpha channel, so translucent colors round-trip too.
        SaveSetting(AppName, "Settings", "Color_ExpiredPassword", Color_ExpiredPassword.ToArgb.ToString)
        SaveSetting(AppName, "Settings", "Color_WarningExpiredPassword", Color_WarningExpiredPassword.ToArgb.ToString)

        SaveSetting(AppName, "Settings", "Column_SecretName", IIf(Column_SecretName = True, "-1", "0").ToString)
        SaveSetting(AppName, "Settings", "Column_UserName", IIf(Column_UserName = True, "-1", "0").ToString)
        SaveSetting(AppName, "Settings", "Column_Password", IIf(Column_Password = True, "-1", "0").ToString)
        SaveSetting(AppName, "Settings", "Column_URL", IIf(Column_URL = True, "-1", "0").ToString)
        SaveSetting(AppName, "Settings", "Column_ValidDays", IIf(Column_ValidDays = True, "-1", "0").ToString)
        SaveSetting(AppName, "Settings", "Column_Created", IIf(Column_Created = True, "-1", "0").ToString)
        SaveSetting(AppName, "Settings", "Column_LastModified", IIf(Column_LastModified = True, "-1", "0").ToString)

        SaveSetting(AppName, "Settings", "Default_UserName", Default_UserName)
        SaveSetting(AppName, "Settings", "Default_Password", ProtectString(Default_Password))
        SaveSetting(AppName, "Settings", "Default_NeverExpire", IIf(Default_NeverExpire = True, "-1", "0").ToString)
        SaveSetting(AppName, "Settings", "Default_DaysToLive", Default_DaysToLive.ToString)
        SaveSetting(AppName, "Settings", "Default_GeneratePassword", IIf(Default_GeneratePassword = True, "-1", "0").ToString)

        SaveSetting(AppName, "Settings", "Startup_DoNotLoadFile", IIf(Startup_DoNotLoadFile = True, "-1", "0").ToString)
        SaveSetting(AppName, "Settings", "Startup_ReloadLastUsedFile", IIf(Startup_ReloadLastUsedFile = True, "-1", "0").ToString)
        SaveSetting(AppName, "Settings", "Startup_AlwaysLoadThisFile", IIf(Startup_AlwaysLoadThisFile = True, "-1", "0").ToString)
        SaveSetting(AppName, "Settings", "Startup_AlwaysLoadFile", Startup_AlwaysLoadFile)

        Dim regtool As Microsoft.Win32.RegistryKey
        ' Opened writable. DeleteValue with False as the second argument does nothing when the
        ' entry is already absent.
        regtool = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
        If Not LoadOnStartup Then
            regtool.DeleteValue("SecretCaretaker.exe", False)
        Else
            ' Registers the current executable path followed by the "-boot" argument, so saving
            ' the options again updates the entry after the program has moved.
            regtool.SetValue("SecretCaretaker.exe", Application.ExecutablePath & " -boot")
        End If
        regtool.Close()
        regtool = Nothing

    End Sub

    ''' <summary>
    ''' Writes straight to the registry without touching the Startup_LastUsedFile field, which keeps
    ''' its loaded value until LoadOptions runs again.
    ''' </summary>
    Public Sub SetLastUsedFileName(ByVal sFileName As String)
        SaveSetting(AppName, "Settings", "Startup_LastUsedFile", sFileName)
    End Sub
    '--------------------------------------------------------------------------------------
    Public ReadOnly Property IsRegistered() As Boolean
        ' Validate the serial number against the user name.
        Get
            ' Both values come from GetSetting with an empty default, so Trim never sees Nothing.
            Dim sSN As String = RegistrationSerialNumber
            Dim sUser As String = RegistratioName

            ' A blank name or serial number counts as unregistered without calling
            ' ValidateSerialNumber.
            If sSN.Trim = "" Or sUser.Trim = "" Then Return False

            ' Check if the user name and serial number matches.
            Return ValidateSerialNumber(sUser, sSN)

        End Get
    End Property

    Public ReadOnly Property RegistratioName() As String
        Get
            ' Reads the value "RegistrationName", which RegisterApplication writes.
            Return GetSetting(AppName, "Settings", "RegistrationName", "")
        End Get
    End Property

    Public ReadOnly Property RegistrationSerialNumber() As String
        Get
            Return GetSetting(AppName, "Settings", "RegistrationKey", "")
        End Get
    End Property

    ''' <summary>
    ''' An invalid pair is dropped silently: nothing is written and no error is raised. Callers need
    ''' IsRegistered to learn the outcome.
    ''' </summary>
    Public Sub RegisterApplication(ByVal sName As String, ByVal sSerialNumber As String)
        ' The user clicked the ok-button on the registration form

        ' Can the kwy be validated?
        If ValidateSerialNumber(sName, sSerialNumber) Then
            ' YES! The serial number could be varidated. Save the key and name
            SaveSetting(AppName, "Settings", "RegistrationKey", sSerialNumber)
            SaveSetting(AppName, "Settings", "RegistrationName", sName)
        End If

    End Sub
End Class

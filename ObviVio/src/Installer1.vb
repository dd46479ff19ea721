' Stores an installer-supplied license key and adds ObviVio command entries to another
' application's registry menu settings, then removes both on uninstall. Install writes the
' LICENSEKEY parameter and calls InstallReg, which uses UpdateRegEnd to append a comma-led entry
' to each menu key's Commands list. Uninstall calls UninstallReg, which strips the same entries
' with RemoveFromReg and deletes the product key with DeleteRegKey. Both list helpers fall back
' from a \8.0\ path to a \Client\ path when the first gives no value, and they write only when a
' list already exists.
Imports System.ComponentModel
Imports System.Collections
Imports System.Configuration.Install
Imports Microsoft.Win32

''' <summary>
''' RunInstaller(True) lets InstallUtil or a setup project's custom actions discover and run this
''' class.
''' </summary>
<System.ComponentModel.RunInstaller(True)> Public Class Installer1
    Inherits System.Configuration.Install.Installer

    'Installer overrides dispose to clean up the component list.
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

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' LICENSEKEY comes from the parameters passed to the installer and is Nothing if it was not
    ''' supplied. Nothing here catches errors, so a failed write leaves Install before InstallReg
    ''' runs.
    ''' </summary>
    Public Overrides Sub Install(ByVal stateSaver As System.Collections.IDictionary)
        MyBase.Install(stateSaver)
        Dim key As String
        key = Me.Context.Parameters.Item("LICENSEKEY")
        My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\TorneFen\ObviVio\", "LicenseKey", key)
        InstallReg()
    End Sub
    Public Overrides Sub Commit(ByVal savedState As System.Collections.IDictionary)
        MyBase.Commit(savedState)
    End Sub
    Public Overrides Sub Rollback(ByVal savedState As System.Collections.IDictionary)
        MyBase.Rollback(savedState)
    End Sub
    ''' <summary>
    ''' The base uninstall runs first; UninstallReg never throws because each helper it calls
    ''' swallows its own errors.
    ''' </summary>
    Public Overrides Sub Uninstall(ByVal savedState As System.Collections.IDictionary)
        MyBase.Uninstall(savedState)
        UninstallReg()
    End Sub

    ''' <summary>
    ''' Each entry starts with a comma so that appending it to an existing list keeps the items
    ''' separated; the first six calls and the last six target the two parallel Commands branches.
    ''' </summary>
    Public Sub InstallReg()
        UpdateRegEnd("HKEY_LOCAL_MACHINE\Software\Interwoven\Worksite\8.0\FileSite\Commands\MyMatters", "Commands", ",ObviVio.ExportFolderCmd@Export My Matters")
        UpdateRegEnd("HKEY_LOCAL_MACHINE\Software\Interwoven\Worksite\8.0\FileSite\Commands\Folder", "Commands", ",ObviVio.ExportFolderCmd@Export Folder")
        UpdateRegEnd("HKEY_LOCAL_MACHINE\Software\Interwoven\Worksite\8.0\FileSite\Commands\Workspace", "Commands", ",ObviVio.ExportFolderCmd@Export Workspace")
        UpdateRegEnd("HKEY_LOCAL_MACHINE\Software\Interwoven\Worksite\8.0\FileSite\Commands\Tab", "Commands", ",ObviVio.ExportFolderCmd@Export Tab")
        UpdateRegEnd("HKEY_LOCAL_MACHINE\Software\Interwoven\Worksite\8.0\FileSite\Commands\SearchFolder", "Commands", ",ObviVio.ExportFolderCmd@Export Search Folder")
        UpdateRegEnd("HKEY_LOCAL_MACHINE\Software\Interwoven\Worksite\8.0\FileSite\Commands\iManageMenu\File", "Commands", ",ObviVio.ExportFromCSVCmd")

        UpdateRegEnd("HKEY_LOCAL_MACHINE\Software\Interwoven\Worksite\8.0\DeskSite\Commands\Popup Menus\SubscriptionFolder", "Commands", ",ObviVio.ExportFolderCmd@Export My Matters")
        UpdateRegEnd("HKEY_LOCAL_MACHINE\Software\Interwoven\Worksite\8.0\DeskSite\Commands\Popup Menus\Folder", "Commands", ",ObviVio.ExportFolderCmd@Export Folder")
        UpdateRegEnd("HKEY_LOCAL_MACHINE\Software\Interwoven\Worksite\8.0\DeskSite\Commands\Popup Menus\Workspace", "Commands", ",ObviVio.ExportFolderCmd@Export Workspace")
        UpdateRegEnd("HKEY_LOCAL_MACHINE\Software\Interwoven\Worksite\8.0\DeskSite\Commands\Popup Menus\Tab", "Commands", ",ObviVio.ExportFolderCmd@Export Tab")
        UpdateRegEnd("HKEY_LOCAL_MACHINE\Software\Interwoven\Worksite\8.0\DeskSite\Commands\Popup Menus\SearchFolder", "Commands", ",ObviVio.ExportFolderCmd@Export Search Folder")
        UpdateRegEnd("HKEY_LOCAL_MACHINE\Software\Interwoven\Worksite\8.0\DeskSite\Commands\Menus\Tools", "Commands", ",ObviVio.ExportFromCSVCmd")

    End Sub
    ''' <summary>
    ''' Removes exactly the strings InstallReg adds, in a different order that has no effect, then
    ''' deletes the ObviVio subkey together with the stored LicenseKey value.
    ''' </summary>
    Public Sub UninstallReg()
        RemoveFromReg("HKEY_LOCAL_MACHINE\Software\Interwoven\Worksite\8.0\FileSite\Commands\MyMatters", "Commands", ",ObviVio.ExportFolderCmd@Export My Matters")
        RemoveFromReg("HKEY_LOCAL_MACHINE\Software\Interwoven\Worksite\8.0\FileSite\Commands\Workspace", "Commands", ",ObviVio.ExportFolderCmd@Export Workspace")
        RemoveFromReg("HKEY_LOCAL_MACHINE\Software\Interwoven\Worksite\8.0\FileSite\Commands\Tab", "Commands", ",ObviVio.ExportFolderCmd@Export Tab")
        RemoveFromReg("HKEY_LOCAL_MACHINE\Software\Interwoven\Worksite\8.0\FileSite\Commands\Folder", "Commands", ",ObviVio.ExportFolderCmd@Export Folder")
        RemoveFromReg("HKEY_LOCAL_MACHINE\Software\Interwoven\Worksite\8.0\FileSite\Commands\SearchFolder", "Commands", ",ObviVio.ExportFolderCmd@Export Search Folder")
        RemoveFromReg("HKEY_LOCAL_MACHINE\Software\Interwoven\Worksite\8.0\FileSite\Commands\iManageMenu\File", "Commands", ",ObviVio.ExportFromCSVCmd")

        RemoveFromReg("HKEY_LOCAL_MACHINE\Software\Interwoven\Worksite\8.0\DeskSite\Commands\Popup Menus\SubscriptionFolder", "Commands", ",ObviVio.ExportFolderCmd@Export My Matters")
        RemoveFromReg("HKEY_LOCAL_MACHINE\Software\Interwoven\Worksite\8.0\DeskSite\Commands\Popup Menus\Workspace", "Commands", ",ObviVio.ExportFolderCmd@Export Workspace")
        RemoveFromReg("HKEY_LOCAL_MACHINE\Software\Interwoven\Worksite\8.0\DeskSite\Commands\Popup Menus\Tab", "Commands", ",ObviVio.ExportFolderCmd@Export Tab")
        RemoveFromReg("HKEY_LOCAL_MACHINE\Software\Interwoven\Worksite\8.0\DeskSite\Commands\Popup Menus\Folder", "Commands", ",ObviVio.ExportFolderCmd@Export Folder")
        RemoveFromReg("HKEY_LOCAL_MACHINE\Software\Interwoven\Worksite\8.0\DeskSite\Commands\Popup Menus\SearchFolder", "Commands", ",ObviVio.ExportFolderCmd@Export Search Folder")
        RemoveFromReg("HKEY_LOCAL_MACHINE\Software\Interwoven\Worksite\8.0\DeskSite\Commands\Menus\Tools", "Commands", ",ObviVio.ExportFromCSVCmd")
        DeleteRegKey("Software\TorneFen", "ObviVio")
    End Sub

    ''' <summary>
    ''' Moves strCmdString to the end of the list, adding it if absent: with "A,X,B" and ",X", the
    ''' first case-insensitive match is removed giving "A,B", then the entry is appended giving
    ''' "A,B,X", so reinstalling never duplicates it. Errors are swallowed so one failing key does
    ''' not stop the other calls.
    ''' </summary>
    Public Sub UpdateRegEnd(ByVal strKey As String, ByVal strValueName As String, ByVal strCmdString As String)
        Dim strCmds As String = ""
        Try
            'does the command already exist in the string?
            strCmds = My.Computer.Registry.GetValue(strKey, strValueName, "")
            ' GetValue gives Nothing for a missing key and "" for a missing value; VB treats
            ' Nothing as equal to "", so either case retries with the first \8.0\ replaced by
            ' \Client\, and that rewritten key is the one written back.
            If strCmds = "" Then 'try 7.5 version
                strKey = Replace(strKey, "\8.0\", "\Client\", 1, 1, CompareMethod.Text)
                strCmds = My.Computer.Registry.GetValue(strKey, strValueName, "")
            End If
            ' With no non-empty list on either path nothing is written, so a list is never created
            ' here.
            If strCmds <> "" Then
                strCmds = Replace(strCmds, strCmdString, "", 1, 1, CompareMethod.Text)
                strCmds = strCmds & strCmdString
                ' Collapses a doubled comma, e.g. a stored "A," plus ",X" gives "A,,X" and then
                ' "A,X".
                strCmds = Replace(strCmds, ",,", ",")
                My.Computer.Registry.SetValue(strKey, strValueName, strCmds)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Removes only the first case-insensitive occurrence, e.g. "A,X,B" minus ",X" gives "A,B"; a
    ''' second copy would stay. The lookup fallback and error handling match UpdateRegEnd.
    ''' </summary>
    Public Sub RemoveFromReg(ByVal strKey As String, ByVal strValueName As String, ByVal strString As String)
        Dim strCmds As String = ""
        Try
            'does the command already exist in the string?
            strCmds = My.Computer.Registry.GetValue(strKey, strValueName, "")
            If strCmds = "" Then 'try 7.5 version
                strKey = Replace(strKey, "\8.0\", "\Client\", 1, 1, CompareMethod.Text)
                strCmds = My.Computer.Registry.GetValue(strKey, strValueName, "")
            End If
            If strCmds <> "" Then
                strCmds = Replace(strCmds, strString, "", 1, 1, CompareMethod.Text)
                strCmds = Replace(strCmds, ",,", ",")
                My.Computer.Registry.SetValue(strKey, strValueName, strCmds)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Opens strKey writable under HKEY_LOCAL_MACHINE; a missing key makes OpenSubKey return
    ''' Nothing so DeleteSubKey throws, as it also does for a missing subkey or one that has
    ''' subkeys, and every such error is swallowed.
    ''' </summary>
    Public Sub DeleteRegKey(ByVal strKey As String, ByVal strSubKey As String)
        Dim regkey As RegistryKey
        Try
            regkey = Registry.LocalMachine.OpenSubKey(strKey, True)
            regkey.DeleteSubKey(strSubKey)
            regkey.Close()
            regkey = Nothing
        Catch ex As Exception
            If regkey IsNot Nothing Then regkey.Close()

        End Try
    End Sub

End Class

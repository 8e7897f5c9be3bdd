Imports System
Imports System.IO
Imports System.Drawing
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Diagnostics
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.FileIO
Imports System.Security.AccessControl
Imports System.Security.Principal
Imports System.Threading
Imports System.Reflection
Imports System.Drawing.Printing

''' <summary>
''' A Windows setup form that checks the environment, then changes access rights and runs helper
''' programs so that a print server application and its virtual printers can work. Load stops the
''' program if the application's own processes are running, records whether this process is 64-bit,
''' reads the install folder from the registry into show_Path and fills ComboBox1 with printers
''' whose port matches a fixed name. Buttons 1, 3 and 4 each disable themselves, start a
''' BackgroundWorker and then block on frm2.ShowDialog. Each worker extracts an embedded program to
''' the Temp folder, runs it, waits for it to end and closes frm2 through close_Form. Buttons 5 to 8
''' only open other forms.
''' </summary>
Public Class Form1

#Region "FORM1 - Fields"

    ''' <summary>
    ''' Install folder read from the registry in Form1_Load with its trailing sub-path removed;
    ''' Button1 and BackgroundWorker3 both grant rights on it.
    ''' </summary>
    Private show_Path As String
    ''' <summary>
    ''' True when IntPtr.Size is 8, meaning this process runs as 64-bit; it picks the registry view
    ''' in Load and the extra SysWOW64 step in BackgroundWorker1.
    ''' </summary>
    Private architecture As Boolean
    ''' <summary>
    ''' One shared dialog instance, shown modally by Buttons 1, 3 and 4 and closed from worker
    ''' threads through close_Form.
    ''' </summary>
    Private frm2 As New Form2
    ''' <summary>
    ''' Declared As Object, so the member access in Form1_Load is resolved late, at run time.
    ''' </summary>
    Private PrintDoc As Object

#End Region

#Region "FORM1 - Button1"

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' MsgBox returns a MsgBoxResult, which is stored as an Integer here and compared with
        ' MsgBoxResult.Ok; Cancel leaves every setting unchanged.
        Dim result As Integer = MsgBox("This will grant administrative privileges for PosterJet virtual Printer.", MsgBoxStyle.OkCancel, "PPD Activate")
        If result = MsgBoxResult.Ok Then
            Try
                If ComboBox1.Text = "" Then
                    MsgBox("Please, select first virtual Printer (printer with connection to PosterJet)." & vbCrLf & vbCrLf & "NOTE: If the Drop Down Menu is empty or you want to grant administrative privileges to another Printer. Please, install new virtual Printer by clickin on 'ADD PRINTER' Button.", MsgBoxStyle.Critical, "PPD Activate")
                    ' Without a selected printer there is no registry key name to build, so the
                    ' method stops before any change is made.
                    Exit Sub
                End If

                'Desable Button1
                Button1.Enabled = False
                ' Set registry key and value.
                Dim RegistryPath As String = "SYSTEM\CurrentControlSet\Control\Print\Printers\" & ComboBox1.Text
                ' The key is opened writable under HKLM, which needs elevation; if no key has this
                ' printer's name, OpenSubKey returns Nothing, the next call throws, and the Catch
                ' below reports it.
                Dim regKey As RegistryKey = Registry.LocalMachine.OpenSubKey(RegistryPath, True)
                ' Get a RegistrySecurity object that represents the
                ' current security settings.
                Dim regSecurity As RegistrySecurity = regKey.GetAccessControl()
                ' Add the FullControl rule for the NetworkService account 
                ' to the registry.
                Dim networkService As New SecurityIdentifier(WellKnownSidType.NetworkServiceSid, Nothing)
                ' The rule is inherited by subkeys and their values, so NetworkService gets full
                ' control of the whole printer key tree, not just the top key.
                Dim regACE As New RegistryAccessRule(networkService, RegistryRights.FullControl, InheritanceFlags.ContainerInherit Or InheritanceFlags.ObjectInherit, PropagationFlags.None, AccessControlType.Allow)
                regSecurity.AddAccessRule(regACE)

                ' Set the new access settings.
                regKey.SetAccessControl(regSecurity)
                ' Close the key.
                regKey.Close()

                ' Get a DirectoryInfo object.
                Dim dInfo1 As New DirectoryInfo(show_Path)

                ' Get a DirectorySecurity object that represents the 
                ' current security settings.
                Dim dSecurity1 As DirectorySecurity = dInfo1.GetAccessControl()
                ' Add the FileSystemAccessRule to the security settings. 
                dSecurity1.AddAccessRule(New FileSystemAccessRule("NT AUTHORITY\NetworkService", FileSystemRights.FullControl, InheritanceFlags.ContainerInherit Or InheritanceFlags.ObjectInherit, PropagationFlags.None, AccessControlType.Allow))

                ' Set the new access settings.
                dInfo1.SetAccessControl(dSecurity1)

                'Give read and execute permissions to USERS
                '1. Get Explicit Rules
                Dim acl As System.Security.AccessControl.DirectorySecurity = Directory.GetAccessControl(System.IO.Path.GetDirectoryName(show_Path), AccessControlSections.Access)

                '2. Add New Rule
                Dim users As System.Security.Principal.SecurityIdentifier
                ' BUILTIN\Users
                users = New SecurityIdentifier(WellKnownSidType.BuiltinUsersSid, Nothing)
                ' The rule list is read from the parent returned by GetDirectoryName, but it is
                ' written to show_Path. Because show_Path ends in a backslash after the Replace in
                ' Load, "D:\App\" gives the parent "D:\App", so both calls name the same folder.
                Dim accessRule As New FileSystemAccessRule(users, FileSystemRights.ReadAndExecute, _
                    InheritanceFlags.ObjectInherit Or _
                    InheritanceFlags.ContainerInherit, _
                    PropagationFlags.None, AccessControlType.Allow)
                ' AddAccessRule merges with an existing Allow rule for the same account and flags
                ' instead of adding a duplicate entry, so running this twice does not stack
                ' entries.
                acl.AddAccessRule(accessRule)

                '4. Save Changes
                Directory.SetAccessControl(show_Path, acl)

                '5. Grant "Full Control" access to NetworkService on a Directory

                Dim show_Path2 As String = Environment.GetFolderPath(Environment.SpecialFolder.Windows) & "\System32\spool\PRINTERS"
                ' Get a DirectoryInfo object.
                Dim dInfo As New DirectoryInfo(show_Path2)

                ' Get a DirectorySecurity object that represents the 
                ' current security settings.
                Dim dSecurity As DirectorySecurity = dInfo.GetAccessControl()
                ' Add the FileSystemAccessRule to the security settings. 
                dSecurity.AddAccessRule(New FileSystemAccessRule("NT AUTHORITY\NetworkService", FileSystemRights.FullControl, InheritanceFlags.ContainerInherit Or InheritanceFlags.ObjectInherit, PropagationFlags.None, AccessControlType.Allow))

                ' Set the new access settings.
                dInfo.SetAccessControl(dSecurity)

                ' The worker is started before ShowDialog because ShowDialog blocks this thread
                ' until close_Form closes frm2.
                BackgroundWorker1.RunWorkerAsync()

                frm2.ShowDialog()
            Catch ex As Exception
                ' Any failure in the steps above lands here, including a missing printer key or
                ' install folder. Rules already saved before the failure stay in place, and the
                ' button is enabled again so the user can retry.
                Button1.Enabled = True
                MsgBox("You need administrative privileges." & vbCrLf & "Please use 'Run as administrator' to execute the PosterJet Tool." & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            End Try
        End If

    End Sub
#End Region

#Region "FORM1 - Button2"
    ''' <summary>
    ''' Closing the main form ends the application.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
#End Region

#Region "FORM1 - Load"
    Public Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        'check if PosterJet is runned
        If Process.GetProcessesByName("PosterJetAdmin").Length >= 1 Or Process.GetProcessesByName("PosterJetClient").Length >= 1 Then
            ' processname is running
            MsgBox("PosterJet Application(s) still running on the system!" & vbCrLf & "Please close all running PosterJet services and then rerun PosterJet Tool.", MsgBoxStyle.Critical, "PosterJet Tool ERROR")
            ' Environment.Exit ends the process at once, so none of the checks below run while
            ' those processes are alive.
            Environment.Exit(0)
        End If

        ' IntPtr.Size gives the bitness of this process, not of Windows, so a 32-bit build on
        ' 64-bit Windows takes the 4-byte branch.
        If IntPtr.Size = 8 Then
            architecture = True
            TextBox1.Text = "64 Bit"
        ElseIf IntPtr.Size = 4 Then
            architecture = False
            TextBox1.Text = "32 Bit"
        End If

        'win 64 bit Show PosterJet Path
        Dim read32BitPath As Boolean = True
        ' A 64-bit process reads the Wow6432Node view, where a 32-bit installer writes its keys.
        ' If that read throws, the Catch sets read32BitPath so the plain path is tried next.
        If architecture = True Then
            read32BitPath = False
            Try
                Dim win_7_64 As String = "WINDOWS 7 / WINDOWS 2008 Server R2"
                Dim win_8_64 As String = "WINDOWS 8 / WINDOWS 2012 Server"
                Dim win_XP_64 As String = "WINDOWS XP"
                ' Both branches read the same value, so the version check has no effect on the
                ' path that is read.
                If String.Equals(GetOSVersion(), win_7_64) Or String.Equals(GetOSVersion(), win_8_64) Then
                    ' Registry.GetValue returns Nothing when the key does not exist, and the
                    ' default text only when the key exists but has no InstallPath value.
                    show_Path = Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Eisfeld Datentechnik\PosterJet V8\Server", "InstallPath", "Not installed")
                Else
                    show_Path = Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Eisfeld Datentechnik\PosterJet V8\Server", "InstallPath", "Not installed")
                End If
                ' In Visual Basic, comparing a String with Nothing using = is also true for an
                ' empty string, so a missing key and an empty value both disable the
                ' install-dependent controls.
                If show_Path = Nothing Then
                    TextBox3.Text = "Some functions are disabled, because PosterJet is not installed."
                    Button1.Enabled = False
                    Button4.Enabled = False
                    Button8.Enabled = False
                    ComboBox1.Enabled = False

                    ' Exit Try leaves the Try block and skips the Replace, which would fail on
                    ' Nothing.
                    Exit Try
                End If
                ' This strips the web sub-folder to get the install root; for example, "D:\App\"
                ' followed by that sub-path becomes "D:\App\".
                show_Path = show_Path.Replace("PosterJet V8 Admin Tool\wwwroot\PJServer80", "")

                If My.Computer.FileSystem.DirectoryExists(show_Path) = True Then
                    TextBox3.Text = show_Path
                Else
                    TextBox3.Text = "Some functions are disabled, because PosterJet is not installed."
                    Button1.Enabled = False
                    Button4.Enabled = False
                    ComboBox1.Enabled = False
                End If
            Catch ex As Exception
                ' A Critical MsgBox shows only an OK button, so result is always Ok and Close is
                ' requested. Load still continues to the lines below, and the 32-bit path is then
                ' tried.
                Dim result As Integer = MsgBox("You need administrative privileges." & vbCrLf & "Please use 'Run as administrator' to execute the PosterJet Tool.", MsgBoxStyle.Critical)
                If result = MsgBoxResult.Ok Then
                    Me.Close()
                End If
                read32BitPath = True
            End Try
        End If

        'win 32 bit Show PosterJet Path
        If read32BitPath = True Then
            ' Same lookup as above, but without Wow6432Node, for 32-bit processes or when the
            ' 64-bit read failed.
            Try
                'HKEY_LOCAL_MACHINE\SOFTWARE\Eisfeld Datentechnik\PosterJet V8\Server
                show_Path = Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Eisfeld Datentechnik\PosterJet V8\Server", "InstallPath", "Not installed")
                ' Unlike the 64-bit branch, Button8 is left enabled when the key is missing.
                If show_Path = Nothing Then
                    TextBox3.Text = "Some functions are disabled, because PosterJet is not installed."
                    Button1.Enabled = False
                    Button4.Enabled = False
                    ComboBox1.Enabled = False

                    Exit Try
                End If
                ' The same sub-path removal as the 64-bit branch, so both branches store show_Path
                ' in the same form.
                show_Path = show_Path.Replace("PosterJet V8 Admin Tool\wwwroot\PJServer80", "")

                If My.Computer.FileSystem.DirectoryExists(show_Path) = True Then
                    TextBox3.Text = show_Path
                Else
                    TextBox3.Text = "Some functions are disabled, because PosterJet is not installed."
                    Button1.Enabled = False
                    Button4.Enabled = False
                    ComboBox1.Enabled = False
                End If
            Catch ex As Exception
                ' As in the 64-bit branch, OK is the only answer, so Close is always requested.
                Dim result As Integer = MsgBox("You need administrative privileges." & vbCrLf & "Please use 'Run as administrator' to execute the PosterJet Tool.", MsgBoxStyle.Critical)
                If result = MsgBoxResult.Ok Then
                    Me.Close()
                End If
            End Try
        End If

        'Show Windows Version
        TextBox2.Text = GetOSVersion()

        'CHECK FOR WINDOWS 7 & WINDOWS 8 & ENABLE BUTTTON3
        Dim win_7 As String = "WINDOWS 7 / WINDOWS 2008 Server R2"
        ' These strings must match the text returned by GetOSVersion exactly, because
        ' String.Equals compares them ordinally and is case-sensitive.
        Dim win_8 As String = "WINDOWS 8 / WINDOWS 2012 Server"
        Dim win_XP As String = "WINDOWS XP"
        ' Button3 is enabled only for Windows version 6.1 or 6.2. Windows 8.1 and later also
        ' report 6.2 to programs without a compatibility manifest, so they are enabled too.
        If String.Equals(GetOSVersion(), win_7) Or String.Equals(GetOSVersion(), win_8) Then

            Button3.Enabled = True
        Else
            Button3.Enabled = False
        End If

        'GET ALL PRINTERS INSTALLED ON THIS COMPUTER AND IDENTIFY ALL OF THOSE WITH PosterJetV8 PORT
        Dim i As Integer
        ' InstalledPrinters lists names from the print spooler. Each name is used as a registry
        ' subkey under the spooler's Printers key to read that printer's Port value.
        For i = 0 To PrinterSettings.InstalledPrinters.Count - 1
            Dim printer As String
            Dim type_port As String
            Dim type_port1 As String

            'Get All Printers Installed on this computer
            printer = PrinterSettings.InstalledPrinters(i)
            'check if printer have port PosterJetV8
            type_port = Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Print\Printers\" & printer, "Port", "")
            ' The port value is stored with a trailing colon, so the colon is appended before the
            ' exact comparison. Printers with no key or no Port get the "" default and never
            ' match.
            type_port1 = "PosterJetV8" & ":"
            If String.Equals(type_port, type_port1) Then
                'Add All Printers with Port PosterJetV8 on ComboBox1
                ComboBox1.Items.Add(printer)
            End If
        Next

        ' Adding items does not select one, so SelectedIndex stays -1 here unless an item was
        ' already selected before Load.
        If ComboBox1.SelectedIndex <> -1 Then
            PrintDoc.PrinterSettings.PrinterName = ComboBox1.Text
        End If
    End Sub
#End Region

#Region "FORM1 - function: Show Windows Version"
    ''' <summary>
    ''' Maps Environment.OSVersion major and minor numbers to display strings; for example, 6.1
    ''' returns "WINDOWS 7 / WINDOWS 2008 Server R2". A non-NT platform, or a major version of 5 or
    ''' 6 with an unlisted minor number, reaches the end of the function and returns Nothing. A
    ''' major version outside 3 to 6 returns "Unknown OS".
    ''' </summary>
    Public Function GetOSVersion() As String
        ' Get the OS version.
        Select Case Environment.OSVersion.Platform
            ' NT-based OS
            Case PlatformID.Win32NT
                ' The major number alone decides NT 3.51 and NT 4.0, so minor numbers are checked
                ' only for versions 5 and 6.
                Select Case Environment.OSVersion.Version.Major
                    ' Windows NT 3.51
                    Case 3
                        Return "WINDOWS NT 3.51"
                    ' Windows NT 4.0
                    Case 4
                        Return "WINDOWS NT 4.0"
                    Case 5
                        Select Case Environment.OSVersion.Version.Minor
                            ' Windows 2000
                            Case 0
                                Return "WINDOWS 2000"
                            ' Windows XP
                            Case 1
                                Return "WINDOWS XP"
                            ' Windows XP 64-Bit Edition
                            Case 2
                                ' Minor version 2 under major version 5 covers both XP 64-bit and
                                ' Server 2003, so one shared string is returned.
                                Return "WINDOWS XP / 2003"
                        End Select
                    Case 6
                        Select Case Environment.OSVersion.Version.Minor
                            ' Windows Vista
                            Case 0
                                Return "WINDOWS Vista / WINDOWS 2008 Server"
                            ' Windows 7 (Please check MSDN blog for Windows 8 and Windows Server 2012 
                            '            compatibility with GetVersion APIs.)
                            Case 1
                                Return "WINDOWS 7 / WINDOWS 2008 Server R2"
                            ' Windows 8 (Windows 8 and Windows Server 2012 no longer reports their 
                            '            true version using GetVersion APIs introduced prior to 
                            '            Windows 8.1 and Windows Server 2012 R2.)
                            Case 2
                                Return "WINDOWS 8 / WINDOWS 2012 Server"
                        End Select
                    ' This includes major version 10 and later, so current Windows releases show
                    ' "Unknown OS" and leave Button3 disabled.
                    Case Else
                        Return "Unknown OS"
                End Select
        End Select
    End Function
#End Region

#Region "FORM1 - Button4"

    ''' <summary>
    ''' Unlike Button1, the rights change here runs inside BackgroundWorker3, so a failure there is
    ''' not caught by this handler.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim result As Integer = MsgBox("This will grant administrative privileges for PosterJet with IIS hosting.", MsgBoxStyle.OkCancel, "PosterJet with IIS hosting")
        If result = MsgBoxResult.Ok Then
            'Desable Button4
            Button4.Enabled = False

            ' The worker is started first because the ShowDialog call after it blocks until the
            ' worker closes frm2.
            BackgroundWorker3.RunWorkerAsync()

            frm2.ShowDialog()
        End If


    End Sub

#End Region

#Region "FORM1 - Button3"
    ''' <summary>
    ''' Button3 is enabled only on the Windows versions accepted in Form1_Load.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim result As Integer = MsgBox("This will activate IIS Services on" & vbCrLf & "Windows 7 / Windows 8 / Windows 8.1 Blue / Windows Server 2012." & vbCrLf & vbCrLf & "NOTE: Internet connection is required!", MsgBoxStyle.OkCancel, "IIS Activate")
        If result = MsgBoxResult.Ok Then
            'Desable Button3
            Button3.Enabled = False

            ' BackgroundWorker2 extracts and runs the IIS activator program, then closes frm2 when
            ' the user confirms.
            BackgroundWorker2.RunWorkerAsync()

            frm2.ShowDialog()
        End If


    End Sub
#End Region

#Region "copy files from this program to Temp folder"
    ''' <summary>
    ''' Writes an embedded manifest resource to disk. The name must be the full resource name, root
    ''' namespace first, as the callers pass it. FileMode.Create overwrites an existing file of the
    ''' same name.
    ''' </summary>
    Public Function copyToDisk(ByVal ResourceName As String, ByVal FileTocopyTo As String) As Boolean
        ' Create a Stream for the file in the resource
        Dim stream As System.IO.Stream = Assembly.GetExecutingAssembly.GetManifestResourceStream(ResourceName)

        ' Make a fileStream to write the file to disk
        Dim fileStream As New FileStream(FileTocopyTo, FileMode.Create)
        ' The Finally block closes both streams, even when the read or write throws.
        Try
            ' Copy the content of the stream to the file
            Dim ByteStream(stream.Length) As Byte
            ' The array has an upper bound of stream.Length, so it holds Length + 1 bytes; for a
            ' 1000-byte resource it has 1001 elements, and the write below writes 1000 bytes.
            stream.Read(ByteStream, 0, stream.Length)
            fileStream.Write(ByteStream, 0, ByteStream.Length - 1)


            ' Make sure that everything is correct and not locked
            fileStream.Flush()
        Finally
            fileStream.Close()
            stream.Close()
        End Try
        fileStream = Nothing
    End Function

#End Region

#Region "PosterJet with PPD PosterJet Activator Backgroundworker"
    ''' <summary>
    ''' Runs on a thread-pool thread, so the MsgBox here is shown from that thread and frm2 must be
    ''' closed through close_Form.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork


        ' Only a 64-bit process also grants NetworkService full control of the SysWOW64 spool
        ' folder before running the helper.
        If architecture = True Then


            Dim show_Path2 As String = Environment.GetFolderPath(Environment.SpecialFolder.Windows) & "\SysWOW64\spool"
            ' Get a DirectoryInfo object.
            Dim dInfo As New DirectoryInfo(show_Path2)

            ' Get a DirectorySecurity object that represents the 
            ' current security settings.
            Dim dSecurity As DirectorySecurity = dInfo.GetAccessControl()
            ' Add the FileSystemAccessRule to the security settings. 
            dSecurity.AddAccessRule(New FileSystemAccessRule("NT AUTHORITY\NetworkService", FileSystemRights.FullControl, InheritanceFlags.ContainerInherit Or InheritanceFlags.ObjectInherit, PropagationFlags.None, AccessControlType.Allow))

            ' Set the new access settings.
            dInfo.SetAccessControl(dSecurity)

            'call funtion copyToDisk
            copyToDisk("PosterJet_Tool.PJ_with_PPD.exe", My.Computer.FileSystem.SpecialDirectories.Temp & "\PJ_with_PPD.exe")

            ' the current directory changes to the Temp folder
            My.Computer.FileSystem.CurrentDirectory = My.Computer.FileSystem.SpecialDirectories.Temp
            ' FileName is relative, so it is resolved against the current directory that was just
            ' set to Temp.
            Dim objFileExec As New System.Diagnostics.Process
            objFileExec.StartInfo.FileName = "PJ_with_PPD.exe"
            objFileExec.Start()
            ' WaitForExit blocks this worker thread until the helper ends, so the messages below
            ' come only after it is finished.
            objFileExec.WaitForExit()

        End If

        ' The 32-bit path skips the SysWOW64 rights step and only extracts and runs the same
        ' helper.
        If architecture = False Then

            'win 32 bit

            'call funtion copyToDisk
            copyToDisk("PosterJet_Tool.PJ_with_PPD.exe", My.Computer.FileSystem.SpecialDirectories.Temp & "\PJ_with_PPD.exe")

            ' the current directory changes to the Temp folder
            My.Computer.FileSystem.CurrentDirectory = My.Computer.FileSystem.SpecialDirectories.Temp
            Dim objFileExec As New System.Diagnostics.Process
            objFileExec.StartInfo.FileName = "PJ_with_PPD.exe"
            objFileExec.Start()
            objFileExec.WaitForExit()

        End If

        ' Waits a fixed five seconds after the helper exits before reporting completion.
        System.Threading.Thread.Sleep(5000)

        Dim result As MsgBoxResult = MsgBox("ALL DONE. You must reboot your computer for the changes to take effect.", MsgBoxStyle.OkOnly, "PosterJet Tool - ALL DONE")

        ' An OkOnly box can only return Ok, so frm2 is always closed and the files always deleted.
        If result = MsgBoxResult.Ok Then
            close_Form()

            ' File.Delete does not throw when the file is absent, so deleting the other worker's
            ' helper is harmless if it was never extracted.
            System.IO.File.Delete(My.Computer.FileSystem.SpecialDirectories.Temp & "\PJ_with_PPD.exe")
            System.IO.File.Delete(My.Computer.FileSystem.SpecialDirectories.Temp & "\PJ_with_IIS_all_OS.exe")
        End If

    End Sub

#End Region

#Region "close Form2"

    ''' <summary>
    ''' The delegate lets close_Form call itself again on the thread that owns frm2.
    ''' </summary>
    Private Delegate Sub closeFormDelegate()
    ''' <summary>
    ''' Called from the worker threads. frm2 was created on the UI thread, so the close must run
    ''' there, or Windows Forms raises a cross-thread error.
    ''' </summary>
    Sub close_Form()

        ' When called from a worker thread, Invoke runs close_Form again on the UI thread and
        ' waits until frm2 has closed.
        If frm2.InvokeRequired Then
            frm2.Invoke(New closeFormDelegate(AddressOf close_Form))
        Else
            frm2.Close()
        End If

    End Sub

#End Region

#Region "Activate IIS for win 7 / win 8 Backgroundworker"

    ''' <summary>
    ''' Nothing here checks the result of the extraction or the helper's exit code, so this worker
    ''' reports completion once the helper process ends.
    ''' </summary>
    Private Sub BackgroundWorker2_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork

        'call funtion copyToDisk
        copyToDisk("PosterJet_Tool.IIS_ACTIVATOR_WIN7_WIN8_32_64_BIT.exe", My.Computer.FileSystem.SpecialDirectories.Temp & "\IIS_ACTIVATOR_WIN7_WIN8_32_64_BIT.exe")

        ' the current directory changes to the Temp folder
        My.Computer.FileSystem.CurrentDirectory = My.Computer.FileSystem.SpecialDirectories.Temp
        ' This relies on the Temp current directory set just above, because the file name has no
        ' path.
        Dim objFileExec As New System.Diagnostics.Process
        objFileExec.StartInfo.FileName = "IIS_ACTIVATOR_WIN7_WIN8_32_64_BIT.exe"
        objFileExec.Start()
        objFileExec.WaitForExit()

        Dim result As MsgBoxResult = MsgBox("ALL DONE. You must reboot your computer for the changes to take effect.", MsgBoxStyle.OkOnly, "PosterJet Tool - ALL DONE")

        If result = MsgBoxResult.Ok Then
            close_Form()
            System.IO.File.Delete(My.Computer.FileSystem.SpecialDirectories.Temp & "\IIS_ACTIVATOR_WIN7_WIN8_32_64_BIT.exe")
        End If

    End Sub
#End Region

#Region "PosterJet with PosterJet runs in IIS Backgroundworker"

    ''' <summary>
    ''' Uses show_Path as set in Form1_Load. Button4 is disabled there when no install folder is
    ''' found, so show_Path is expected to name an existing folder here.
    ''' </summary>
    Private Sub BackgroundWorker3_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker3.DoWork

        ' Get a DirectoryInfo object.
        Dim dInfo1 As New DirectoryInfo(show_Path)

        ' Get a DirectorySecurity object that represents the 
        ' current security settings.
        Dim dSecurity1 As DirectorySecurity = dInfo1.GetAccessControl()
        ' Add the FileSystemAccessRule to the security settings. 
        dSecurity1.AddAccessRule(New FileSystemAccessRule("NT AUTHORITY\NetworkService", FileSystemRights.FullControl, InheritanceFlags.ContainerInherit Or InheritanceFlags.ObjectInherit, PropagationFlags.None, AccessControlType.Allow))

        ' Set the new access settings.
        dInfo1.SetAccessControl(dSecurity1)

        'call funtion copyToDisk
        copyToDisk("PosterJet_Tool.PJ_with_IIS_all_OS.exe", My.Computer.FileSystem.SpecialDirectories.Temp & "\PJ_with_IIS_all_OS.exe")

        ' the current directory changes to the Temp folder
        My.Computer.FileSystem.CurrentDirectory = My.Computer.FileSystem.SpecialDirectories.Temp
        ' UseShellExecute False with CreateNoWindow runs a console helper with no visible window.
        ' The relative FileName is still looked up in the current directory, which is Temp.
        Dim p As New Process
        p.StartInfo.UseShellExecute = False
        p.StartInfo.FileName = "PJ_with_IIS_all_OS.exe"
        p.StartInfo.CreateNoWindow = True

        ' Start new process
        p.Start()

        p.WaitForExit()

        ' Waits a fixed five seconds after the helper exits, as BackgroundWorker1 does.
        System.Threading.Thread.Sleep(5000)

        Dim result As MsgBoxResult = MsgBox("ALL DONE. You must reboot your computer for the changes to take effect.", MsgBoxStyle.OkOnly, "PosterJet Tool - ALL DONE")

        If result = MsgBoxResult.Ok Then
            close_Form()
            ' Only this worker's own extracted helper is deleted here.
            System.IO.File.Delete(My.Computer.FileSystem.SpecialDirectories.Temp & "\PJ_with_IIS_all_OS.exe")
        End If

    End Sub
#End Region

#Region "FORM1 - ComboBox1"
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
    End Sub
#End Region

#Region "FORM1 - TextBox2"
    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged

    End Sub
#End Region

#Region "FORM1 - Button5"
    ''' <summary>
    ''' Created with Form1, so each click shows the same Form3 instance again.
    ''' </summary>
    Private frm3 As New Form3
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        frm3.ShowDialog()
    End Sub
#End Region

#Region "FORM1 - Button6"
    ''' <summary>
    ''' Like frm3, a single Form4 instance reused for every click.
    ''' </summary>
    Private frm4 As New Form4
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        frm4.ShowDialog()
    End Sub
#End Region

#Region "FORM1 - Button7"
    ''' <summary>
    ''' One Form8 instance for the life of Form1.
    ''' </summary>
    Private frm8 As New Form8
    Private Sub Button7_Click(sender As System.Object, e As System.EventArgs) Handles Button7.Click
        frm8.ShowDialog()
    End Sub
#End Region

#Region "FORM1 - Button8"
    ''' <summary>
    ''' Button8 is disabled in Load when the 64-bit registry read finds no key, so in that case this
    ''' form cannot be opened.
    ''' </summary>
    Private frm9 As New Form9
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        frm9.ShowDialog()
    End Sub
#End Region

End Class

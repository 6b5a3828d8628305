' Runs a single form that changes the device's cursors by replacing the file
' \Windows\gwes.exe.<code>.mui. On load it reads the system locale from the registry, turns MUI
' on, fills in SysLang when it is zero and stores the locale as four hex digits in vLangCode. Each
' numbered button passes its own entry name to InstallCursor. InstallCursor moves any current file
' to \Windows\_temp.bak, calls Unzip on ctcursors.dll for that entry and renames the result into
' place; B1 only moves the current file aside. main_Load must run first, since every file path
' depends on vLangCode.
Imports OpenNETCF.Threading
Imports System.IO

Public Class main

    ''' <summary>
    ''' Locale code as upper-case hex, padded to four digits in main_Load; it forms the middle of
    ''' the gwes.exe.&lt;code&gt;.mui name that InstallCursor and B1_Click move and create.
    ''' </summary>
    Public vLangCode As String

    ''' <summary>
    ''' Application.Run shows a new main form and blocks until the form closes or Application.Exit
    ''' is called.
    ''' </summary>
    Public Shared Sub Main()
        Application.Run(New main)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Application.Exit()
    End Sub

    Private Sub main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' InStr returns the 1-based position of the text, or 0 if it is absent, so any nonzero
        ' result means OSType contains one of the two markers and the form quits before touching
        ' the registry.
        If InStr(OSType, "03SE") <> 0 Or InStr(OSType, "2000") <> 0 Then
            MsgBox("Sorry, this programs is only for Pocket PC 2002, and 2003.")
            Application.Exit()
            ' Application.Exit does not end this handler by itself, so Exit Sub keeps the registry
            ' and file work below from running.
            Exit Sub
        End If

        ' CreateSubKey opens the key, creating it if absent; LCID is read as an unsigned 32-bit
        ' value and used below for both SysLang and the file name.
        Dim registryKey As OpenNETCF.Win32.RegistryKey = OpenNETCF.Win32.Registry.LocalMachine.CreateSubKey("Software\Microsoft\International")
        Dim OSLangCode As UInt32 = registryKey.GetValue("LCID")
        registryKey.Close()

        'get system layout ---

        registryKey = OpenNETCF.Win32.Registry.LocalMachine.CreateSubKey("MUI")
        ' Enable is set to 1 on every load, which undoes the 0 written by MenuItem5_Click.
        registryKey.SetValue("Enable", 1)

        Dim vCurrentLangCode As UInt32 = registryKey.GetValue("SysLang")
        ' SysLang is written only when it reads as zero and the locale is known, so an existing
        ' nonzero SysLang is kept.
        If vCurrentLangCode = 0 And OSLangCode <> 0 Then
            registryKey.SetValue("SysLang", OSLangCode)
        End If
        registryKey.Close()

        ' Hex drops leading zeros: LCID 0x409 gives 409, padded below to 0409, and 0x1A gives 1A,
        ' padded to 001A.
        vLangCode = Hex(OSLangCode)

        If Len(Trim(vLangCode)) = 3 Then vLangCode = "0" + vLangCode
        If Len(Trim(vLangCode)) = 2 Then vLangCode = "00" + vLangCode

    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click


        ' The wait cursor shows while the UI thread sleeps for 10000 ms, and the form takes no
        ' input during that time.
        Cursor.Current = Cursors.WaitCursor
        ThreadEx.Sleep(10000)
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub B2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B2.Click
        InstallCursor("b2")
    End Sub

    ''' <summary>
    ''' Every numbered button calls this, and bname is both the entry taken from ctcursors.dll and
    ''' the file name under \Windows before the rename.
    ''' </summary>
    Private Sub InstallCursor(ByVal bname As String)
        Cursor.Current = Cursors.WaitCursor
        ' File.Move throws if its target exists, so the old backup is deleted first, and only the
        ' most recent earlier file is kept.
        If File.Exists("\Windows\_temp.bak") = True Then DeleteFile("\Windows\_temp.bak")
        If File.Exists("\Windows\gwes.exe." + vLangCode + ".mui") Then File.Move("\Windows\gwes.exe." + vLangCode + ".mui", "\Windows\_temp.bak")
        ' CleanW.exe is requested from the same archive only when it is not already in the startup
        ' path.
        If File.Exists(StartUpPath() + "CleanW.exe") = False Then
            Unzip(AppPath() & "\ctcursors.dll", StartUpPath, "CleanW.exe")
        End If
        Unzip(AppPath() & "\ctcursors.dll", "\Windows", bname)
        ' The rename relies on the move above having freed the target name; if an MUI file were
        ' still there, File.Move would throw.
        File.Move("\Windows\" + bname, "\Windows\gwes.exe." + vLangCode + ".mui")
        Cursor.Current = Cursors.Default
        MsgBox("Cursor Installed")
        ' ResetPocketPC is called only after the user dismisses the message box.
        Call ResetPocketPC()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        Dim registryKey As OpenNETCF.Win32.RegistryKey = OpenNETCF.Win32.Registry.LocalMachine.CreateSubKey("MUI")
        ' Enable stays 0 only until the next main_Load, which sets it back to 1.
        registryKey.SetValue("Enable", 0)
        registryKey.Close()
        MsgBox("MUI disabled")
        Call SoftReset()
    End Sub

    Private Sub B3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B3.Click
        InstallCursor("b3")
    End Sub

    Private Sub B4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B4.Click
        InstallCursor("b4")
    End Sub
    Private Sub B5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B5.Click
        InstallCursor("b5")
    End Sub

    Private Sub B6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B6.Click
        InstallCursor("b6")
    End Sub

    Private Sub B7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B7.Click
        InstallCursor("b7")
    End Sub

    Private Sub B8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B8.Click
        InstallCursor("b8")
    End Sub

    Private Sub B9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B9.Click
        InstallCursor("b9")
    End Sub

    Private Sub B10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B10.Click
        InstallCursor("b10")
    End Sub

    Private Sub B11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B11.Click
        InstallCursor("b11")
    End Sub

    Private Sub B12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B12.Click
        InstallCursor("b12")
    End Sub
    Private Sub B17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B17.Click
        InstallCursor("b17")
    End Sub

    Private Sub B18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B18.Click
        InstallCursor("b18")
    End Sub

    Private Sub B19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B19.Click
        InstallCursor("b19")
    End Sub

    Private Sub B20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B20.Click
        InstallCursor("b20")
    End Sub

    Private Sub B21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B21.Click
        InstallCursor("b21")
    End Sub

    Private Sub B14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B14.Click
        InstallCursor("b14")
    End Sub

    Private Sub B15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B15.Click
        InstallCursor("b15")
    End Sub

    Private Sub B16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B16.Click
        InstallCursor("b16")
    End Sub

    Private Sub B13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B13.Click
        InstallCursor("b13")
    End Sub

    Private Sub B22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B22.Click
        InstallCursor("b22")
    End Sub

    Private Sub B23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B23.Click
        InstallCursor("b23")
    End Sub

    Private Sub B24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B24.Click
        InstallCursor("b24")
    End Sub

    ''' <summary>
    ''' Uninstalls by moving the current MUI file to _temp.bak, replacing any earlier backup;
    ''' nothing is taken from ctcursors.dll except CleanW.exe.
    ''' </summary>
    Private Sub B1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B1.Click

        If File.Exists("\Windows\_temp.bak") = True Then DeleteFile("\Windows\_temp.bak")

        If File.Exists("\Windows\gwes.exe." + vLangCode + ".mui") Then
            File.Move("\Windows\gwes.exe." + vLangCode + ".mui", "\Windows\_temp.bak")
        Else
            ' With no MUI file present, the handler stops before touching CleanW.exe or calling
            ' ResetPocketPC.
            MsgBox("You don't have any cursor installed")
            Exit Sub
        End If

        If File.Exists(StartUpPath() + "CleanW.exe") = False Then
            Unzip(AppPath() & "\ctcursors.dll", StartUpPath, "CleanW.exe")
        End If

        MsgBox("Cursor UnInstalled")

        Call ResetPocketPC()


    End Sub

    ''' <summary>
    ''' Each link label passes its web address to Shell and does nothing else with the click.
    ''' </summary>
    Private Sub LinkLabel4_LinkClicked(ByVal sender As Object, ByVal e As OpenNETCF.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        OpenNETCF.VisualBasic.Interaction.Shell("http://www.vendor.example/keybskin.htm")
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As OpenNETCF.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        OpenNETCF.VisualBasic.Interaction.Shell("http://www.vendor.example/mobile.htm")
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As Object, ByVal e As OpenNETCF.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        OpenNETCF.VisualBasic.Interaction.Shell("http://www.vendor.example/downloads.htm")
    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As Object, ByVal e As OpenNETCF.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        OpenNETCF.VisualBasic.Interaction.Shell("http://www.vendor.example/ctdvddata.htm")
    End Sub
End Class

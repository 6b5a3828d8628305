' The jobs of ../shared/JOBS.md, each through the form as the program joins it, under Mono with
' MONO_IOMAP=all (the device's \Windows is /Windows) and a registry of the test run's own.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test builds the main form the program shows, presses its buttons or menu items, and then
''' checks the registry, the files under /Windows and the texts of the message boxes. The tests
''' share those files and that registry, which is why the assembly turns off parallel test runs.
''' </summary>
Public Class JobsTests
    Implements IDisposable

    Private Const Mui As String = "/Windows/gwes.exe.0409.mui"
    Private Const Backup As String = "/Windows/_temp.bak"

    ''' <summary>
    ''' Holds each file's bytes from before the test, or Nothing when the file was absent, so
    ''' Dispose deletes it then and writes nothing back.
    ''' </summary>
    Private ReadOnly saved As New Dictionary(Of String, Byte())
    ''' <summary>
    ''' Holds message box texts in the order the boxes opened, filled by Answer's timer.
    ''' </summary>
    Private ReadOnly messages As New List(Of String)
    Private form As CTCursors.main
    Private ReadOnly timer As New Timer With {.Interval = 100}

    ''' <summary>
    ''' Removes both files and the MUI key so every test starts with no cursor installed and no
    ''' backup; the False argument keeps DeleteSubKeyTree from throwing when the key is absent.
    ''' </summary>
    Public Sub New()
        For Each path In {Mui, Backup}
            saved(path) = If(File.Exists(path), File.ReadAllBytes(path), Nothing)
            If File.Exists(path) Then File.Delete(path)
        Next
        Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree("MUI", False)
        SetLcid(1033)
    End Sub

    ' Leaves the /Windows files as the test found them.
    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
        If form IsNot Nothing Then form.Dispose()
        For Each entry In saved
            If File.Exists(entry.Key) Then File.Delete(entry.Key)
            If entry.Value IsNot Nothing Then File.WriteAllBytes(entry.Key, entry.Value)
        Next
    End Sub

    Private Shared Sub SetLcid(ByVal lcid As Integer)
        Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\Microsoft\International").SetValue("LCID", lcid)
    End Sub

    ''' <summary>
    ''' CreateSubKey opens the key and makes it if it is missing, so a value that was never written
    ''' reads as Nothing instead of failing.
    ''' </summary>
    Private Shared Function MuiValue(ByVal name As String) As Object
        Return Microsoft.Win32.Registry.LocalMachine.CreateSubKey("MUI").GetValue(name)
    End Function

    Private Sub Open()
        form = New CTCursors.main()
        form.Show()
        ' Processes the pending window messages so the form's load work is done before the test
        ' reads its state.
        Application.DoEvents()
    End Sub

    ' Answers the message boxes that open next, in turn, with the buttons of these texts, and records
    ' what each of them said (Mono's message box keeps its text in msgbox_text).
    Private Sub Answer(ByVal ParamArray buttons() As String)
        ' A message box is modal, so the click that opens it returns only after it is answered;
        ' its modal loop keeps pumping messages, so this timer's ticks still fire.
        Dim pending As New Queue(Of String)(buttons)
        AddHandler timer.Tick,
            Sub()
                For Each box As Form In Application.OpenForms
                    ' Skips the main form, hidden forms and boxes already tagged, so each box is
                    ' recorded and answered once; Exit For limits each tick to one box.
                    If box Is form OrElse Not box.Visible OrElse box.Tag IsNot Nothing Then Continue For
                    box.Tag = "answered"
                    messages.Add(CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)))
                    Dim text As String = pending.Dequeue()
                    For Each control As Control In box.Controls
                        ' Mnemonic markers are removed before comparing, so a button captioned
                        ' "&OK" matches "OK".
                        If control.Text.Replace("&", "") = text Then CType(control, Button).PerformClick()
                    Next
                    If pending.Count = 0 Then timer.Stop()
                    Exit For
                Next
            End Sub
        timer.Start()
    End Sub

    Private Shared Function Content(ByVal path As String) As String
        Return File.ReadAllText(path).Trim()
    End Function

    <Fact>
    Public Sub StartSetsMuiAndLanguageCode()
        Open()
        Assert.Equal("CTCursors", form.Text)
        Assert.Equal({"Page 1", "Page 2"}, {form.TabPage1.Text, form.TabPage2.Text})
        Assert.Equal(1, MuiValue("Enable"))
        Assert.Equal(1033, CInt(MuiValue("SysLang")))
        Assert.Equal("0409", form.vLangCode)
        form.Dispose()

        ' An existing SysLang is kept; a two-digit code is padded to four.
        Microsoft.Win32.Registry.LocalMachine.CreateSubKey("MUI").SetValue("SysLang", 3082)
        SetLcid(127)
        Open()
        Assert.Equal(3082, CInt(MuiValue("SysLang")))
        Assert.Equal("007F", form.vLangCode)
    End Sub

    <Fact>
    Public Sub InstallMovesTheOldCursorAsideAndResets()
        Open()
        Answer("OK", "OK")
        form.B2.PerformClick()
        form.B3.PerformClick()
        Assert.Equal({"Cursor Installed", "Cursor Installed"}, messages)
        ' The second install moves the first cursor file to the backup, so the live file holds
        ' B3's content and the backup holds B2's.
        Assert.Equal("placeholder for b3", Content(Mui))
        Assert.Equal("placeholder for b2", Content(Backup))
        Assert.True(File.Exists(CTCursors.StartUpPath() + "CleanW.exe"))
    End Sub

    <Fact>
    Public Sub UninstallMovesTheCursorAsideOnlyWhenOneIsInstalled()
        Open()
        ' The third OK answers the box that the second uninstall shows when no cursor file is
        ' left.
        Answer("OK", "OK", "OK")
        form.B3.PerformClick()
        form.B1.PerformClick()
        Assert.False(File.Exists(Mui))
        Assert.Equal("placeholder for b3", Content(Backup))

        form.B1.PerformClick()
        Assert.Equal({"Cursor Installed", "Cursor UnInstalled", "You don't have any cursor installed"}, messages)
        Assert.False(File.Exists(Mui))
    End Sub

    <Fact>
    Public Sub ShowCursorWaitsTenSeconds()
        Open()
        Dim watch = Diagnostics.Stopwatch.StartNew()
        form.MenuItem2.PerformClick()
        ' The range allows up to five seconds of slack over the ten-second wait.
        Assert.InRange(watch.ElapsedMilliseconds, 10000, 15000)
        Assert.Equal(Cursors.Default, Cursor.Current)
    End Sub

    <Fact>
    Public Sub DisableMuiAsksBeforeTheSoftReset()
        Open()
        ' "No" declines the soft reset, so the run ends after two boxes.
        Answer("OK", "No")
        form.MenuItem5.PerformClick()
        Assert.Equal(0, MuiValue("Enable"))
        Assert.Equal("MUI disabled", messages(0))
        Assert.Equal(2, messages.Count)
    End Sub

    <Fact>
    Public Sub LinksOpenTheirVendorPages()
        Dim folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Dim browser = Path.Combine(folder, "browser")
        Dim record = Path.Combine(folder, "urls")
        ' Writes a script that appends its first argument to the record file; BROWSER points at
        ' it, so that xdg-open, which the Shell stub starts, runs it wherever xdg-open falls back
        ' to $BROWSER.
        File.WriteAllText(browser, "#!/bin/sh" & vbLf & "echo ""$1"" >> " & record & vbLf)
        Diagnostics.Process.Start("chmod", "+x " & browser).WaitForExit()
        Environment.SetEnvironmentVariable("BROWSER", browser)
        Open()
        ' OnClick is protected and a label has no PerformClick, so the test calls it by
        ' reflection.
        Dim onClick = GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim expected As New Dictionary(Of Control, String) From {
            {form.LinkLabel1, "http://www.vendor.example/mobile.htm"},
            {form.LinkLabel2, "http://www.vendor.example/downloads.htm"},
            {form.LinkLabel3, "http://www.vendor.example/ctdvddata.htm"},
            {form.LinkLabel4, "http://www.vendor.example/keybskin.htm"}}
        For Each link In expected
            If File.Exists(record) Then File.Delete(record)
            onClick.Invoke(link.Key, {EventArgs.Empty})
            Dim watch = Diagnostics.Stopwatch.StartNew()
            ' The opener runs as a separate process, so the test polls for up to ten seconds; the
            ' extra 100 ms lets the echo finish writing the line.
            While Not File.Exists(record) AndAlso watch.ElapsedMilliseconds < 10000
                Threading.Thread.Sleep(50)
            End While
            Threading.Thread.Sleep(100)
            Assert.Equal(link.Value, Content(record))
        Next
    End Sub

    <Fact>
    Public Sub ExitClosesTheWindow()
        Open()
        form.MenuItem3.PerformClick()
        Application.DoEvents()
        Assert.False(form.Visible)
    End Sub

    <Fact>
    Public Sub ResetAsksForTheHalResetCode()
        ' By the Windows CTL_CODE layout (device << 16 | access << 14 | function << 2 | method),
        ' function 15 gives &H3C and &H101 in the device field gives &H1010000, with access and
        ' method both zero.
        Assert.Equal(&H101003C, CTCursors.CTL_CODE(CTCursors.FILE_DEVICE_HAL, 15, CTCursors.METHOD_BUFFERED, CTCursors.FILE_ANY_ACCESS))
    End Sub
End Class

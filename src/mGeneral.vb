' Device helpers for a Pocket PC program running on Windows CE. They read the OEM string, OS
' version and a registry value into shared module fields, and perform a confirmed soft reset
' through KernelIoControl. Other helpers delete a file even if it is read-only, extract a single
' entry from a zip archive, and check for a matching DLL in \Windows\. strOEM, OSVersion and
' Idioma are filled only as side effects of fstrOEM, OSType and CheckLang, so code that reads
' these fields must call the matching method first.
Imports System.Runtime.InteropServices
Imports System.Net 'Dns
Imports System.IO
Imports System.Diagnostics.FileVersionInfo
Imports OpenNETCF.Win32
Imports OpenNETCF.Windows.Forms
Imports OpenNETCF.Threading
Imports System.Threading.Thread
Imports System.Drawing.Color
Imports OpenNETCF.Drawing
Imports OpenNETCF.VisualBasic.Timer
Imports ICSharpCode.SharpZipLib
Imports Microsoft.VisualBasic

Module mGeneral

    ''' <summary>
    ''' Sequential layout keeps the eight 4-byte fields in declaration order with no reordering,
    ''' giving a 32-byte block that can be passed to native code.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Public Structure MEMORYSTATUS
        ' changed all to Uint32 which expected to be an UInt32 not a UInt64
        ' This rids us of warnings when compiled for the emulator
        ' probably doesn't affect the actual API operation on the device however
        ' but hides the warning which could hide a real issue
        Public dwLength As UInt32 'dWord
        Public dwMemoryLoad As UInt32 'dWord
        Public dwTotalPhys As UInt32 'dWord
        Public dwAvailPhys As UInt32 'dWord
        Public dwTotalPageFile As UInt32 'dWord
        Public dwAvailPageFile As UInt32 'dWord
        Public dwTotalVirtual As UInt32 'dWord
        Public dwAvailVirtual As UInt32 'dWord
    End Structure
    ''' <summary>
    ''' Passing pvParam as a String lets the native call write into the caller's padded string
    ''' buffer.
    ''' </summary>
    Public Declare Function SystemParametersInfo Lib "coredll.dll" _
(ByVal uiAction As Integer, _
ByVal uiParam As Integer, _
ByVal pvParam As String, _
ByVal fWinIni As Integer) As Integer

    Private Const SPI_GETOEMINFO As Integer = 258
    Private Const SPI_GETPLATFORMTYPE As Integer = 257

    Public Const FILE_DEVICE_HAL As Integer = &H101
    Public Const METHOD_BUFFERED As Integer = 0
    Public Const FILE_ANY_ACCESS As Integer = 0

    ''' <summary>
    ''' Each flag is a distinct power of two, so several can be combined with Or into one argument.
    ''' </summary>
    Public Const SHFS_SHOWTASKBAR As Integer = 1
    Public Const SHFS_HIDETASKBAR As Integer = 2
    Public Const SHFS_SHOWSIPBUTTON As Integer = 4
    Public Const SHFS_HIDESIPBUTTON As Integer = 8
    Public Const SHFS_SHOWSTARTICON As Integer = 16
    Public Const SHFS_HIDESTARTICON As Integer = 32

    <DllImport("Coredll.dll")> _
    Public Function KernelIoControl(ByVal dwIoControlCode As Integer, ByVal lpInBuf As IntPtr, _
    ByVal nInBufSize As Integer, ByVal lpOutBuf As IntPtr, ByVal nOutBufSize As Integer, _
    ByRef lpBytesReturned As Integer) As Integer
    End Function

    Public strOEM As String
    Public RegChd As Boolean = False
    Public Handango As Boolean
    Public OSVersion As String = ""
    Public _filepath As String
    Public _filename As String
    ''' <summary>
    ''' Besides returning the trimmed OEM text, this also stores it in the module field strOEM.
    ''' </summary>
    Public Function fstrOEM()
        Dim sOEMInfo As String
        ' The 128 spaces give the call room to write into, and their length is passed as the
        ' buffer size; Trim then drops the terminator and leftover padding at both ends.
        sOEMInfo = Space$(128)
        SystemParametersInfo(SPI_GETOEMINFO, sOEMInfo.Length, sOEMInfo, 0)
        strOEM = sOEMInfo.Trim(" "c, ChrW(0))
        fstrOEM = sOEMInfo.Trim(" "c, ChrW(0))
    End Function

    ''' <summary>
    ''' Packs the four parts into one control code by shifting. For example, FILE_DEVICE_HAL
    ''' (&amp;H101 = 257) with Func 15, METHOD_BUFFERED 0 and FILE_ANY_ACCESS 0 gives 257&lt;&lt;16
    ''' + 15&lt;&lt;2 = 16842752 + 60 = 16842812 (&amp;H0101003C).
    ''' </summary>
    Public Function CTL_CODE(ByVal DeviceType As Integer, ByVal Func As Integer, _
        ByVal Method As Integer, ByVal Access As Integer) As Integer

        Return ((DeviceType << 16) Or (Access << 14) Or (Func << 2) Or Method)

    End Function
    Public Function ResetPocketPC() As Integer
        Dim dwRet As Integer = 0  ' This must be zero for this to function 
        Dim iCode As Integer = CTL_CODE(FILE_DEVICE_HAL, 15, _
           METHOD_BUFFERED, FILE_ANY_ACCESS)
        ' No input or output buffers are passed, and the result is KernelIoControl's own return
        ' value.
        Return (KernelIoControl(iCode, IntPtr.Zero, 0, IntPtr.Zero, 0, dwRet))
    End Function
    Public Function SoftReset() As Integer
        Dim result As DialogResult
        ' Button2 (No) is the default, so the reset only happens after an explicit Yes.
        result = MessageBox.Show("A Soft Reset will close all opened programs and restart your Pocket PC. " & _
        "Are you sure you want to Soft Reset?", "Stop!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
       MessageBoxDefaultButton.Button2)
        If result = DialogResult.Yes Then
            ResetPocketPC()
        End If
    End Function

    Public Idioma As String
    ''' <summary>
    ''' Guesses the ROM language from the Default value under a fixed CLSID key. The value is
    ''' searched for words in several languages, in a fixed order.
    ''' </summary>
    Public Function CheckLang() As String
        Dim regInfo As RegistryKey
        Dim regValue As String
        Dim l As Int32
        regInfo = Registry.ClassesRoot.OpenSubKey("CLSID\{42429690-ae04-11d0-a4f8-00aa00a749b9}")
        regValue = CStr(regInfo.GetValue("Default"))
        regInfo.Close()
        ' CompareMethod.Text makes each substring test case-insensitive. The first match wins, so
        ' a value containing "Reconocedor" gives "SPA" without testing the German or French words.
        l = InStr(1, regValue, "Recognizer", CompareMethod.Text)
        If l <> 0 Then
            Idioma = "ENG"
            Return "ENG"
        End If

        l = InStr(1, regValue, "Trazos", CompareMethod.Text)
        If l <> 0 Then
            Idioma = "SPA"
            Return "SPA"
        End If
        l = InStr(1, regValue, "Reconocedor", CompareMethod.Text)
        If l <> 0 Then
            Idioma = "SPA"
            Return "SPA"
        End If

        l = InStr(1, regValue, "Buchstabenerkenner", CompareMethod.Text)
        If l <> 0 Then
            Idioma = "GER"
            Return "GER"
        End If

        l = InStr(1, regValue, "Zeichenerkennung", CompareMethod.Text)
        If l <> 0 Then
            Idioma = "GER"
            Return "GER"
        End If

        l = InStr(1, regValue, "Reconnaissance", CompareMethod.Text)
        If l <> 0 Then
            Idioma = "FRN"
            Return "FRN"
        End If
        ' When no word matches, Idioma keeps whatever value it had before.
        Return "UNKNOW"
    End Function

    ' Verificamos antes de cargar que el ROM sea la versión en ingles 
    Public Function isEnglish()
        ' Reads the same registry value as CheckLang but only tests for "Recognizer". When it is
        ' absent, the user is warned and the application is asked to exit.
        Dim regInfo As RegistryKey
        Dim regValue As String
        Dim l As Int32
        regInfo = Registry.ClassesRoot.OpenSubKey("CLSID\{42429690-ae04-11d0-a4f8-00aa00a749b9}")
        regValue = CStr(regInfo.GetValue("Default"))
        regInfo.Close()
        l = InStr(1, regValue, "Recognizer", CompareMethod.Text)
        If (l = 0) Then
            MessageBox.Show("This Tool can be used in English ROM only!", "Sorry!", _
            MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Application.Exit()
        End If
    End Function

    Public Function DeleteFile(ByVal filename As String)
       
        Dim ofile As New FileInfo(filename)
        ' Subtracting the ReadOnly flag clears exactly that bit only because it runs when the bit
        ' is known to be set. Without clearing it, File.Delete would fail on a read-only file.
        If (ofile.Attributes And FileAttributes.ReadOnly) Then
            ofile.Attributes -= FileAttributes.ReadOnly
        End If
        File.Delete(filename)
    End Function

    Public vDriveName As String
    Public Function DeviceName() As String
        ' Returns the device's host name as reported by Dns.GetHostName.
        Return Dns.GetHostName
       
    End Function



    'Función: OSType

    Public Function OSType() As String
        ' Builds the "major.minor.build" string from three version numbers with dot separators.
        ' For example, 4.21.1088 is stored in OSVersion as "4.21.1088" and returned as "WM2003SE".
        Dim RetVal As String
        Dim T As String()
        RetVal = "UnKnown"
        T = New String(4) {}
        T(0) = Trim(Environment.OSVersion.Version.Major.ToString())
        T(1) = "."
        T(2) = Trim(Environment.OSVersion.Version.Minor.ToString())
        T(3) = "."
        T(4) = Trim(Environment.OSVersion.Version.Build.ToString())

        OSVersion = String.Concat(T)

        ' Major 3: builds below 11171 give PPC2000. Major 4: minor 21 or higher gives WM2003SE,
        ' otherwise WM2003. Any other major version gives "UnKnown".
        If (Environment.OSVersion.Version.Major = 3) Then
            ' The boundary is exclusive: build 11170 gives PPC2000, while build 11171 gives
            ' PPC2002.
            If (Environment.OSVersion.Version.Build < 11171) Then
                RetVal = "PPC2000"
                Return RetVal
            Else
                RetVal = "PPC2002"
                Return RetVal
            End If
        ElseIf (Environment.OSVersion.Version.Major = 4) Then
            If (Environment.OSVersion.Version.Minor > 20) Then

                RetVal = "WM2003SE"
                Return RetVal
            Else

                RetVal = "WM2003"
                Return RetVal
            End If
        End If
        Return RetVal

    End Function
    Public Function AppPath() As String
        ' TrimEnd removes any trailing whitespace from the startup folder path.
        AppPath = OpenNETCF.Windows.Forms.ApplicationEx.StartupPath.TrimEnd()
    End Function
    Public Function StartUpPath() As String
        StartUpPath = OpenNETCF.EnvironmentEx.GetFolderPath(OpenNETCF.EnvironmentEx.SpecialFolder.StartUp).TrimEnd()
    End Function

    Public Sub Unzip(ByVal ZipFile As String, ByVal UnzipToFolder As String, ByVal Extract_File As String)
        ' Extracts the single entry named Extract_File into UnzipToFolder, keeping only the
        ' entry's file name and dropping any folders stored in the archive.
        Dim BinaryIn As New ICSharpCode.SharpZipLib.Zip.ZipFile(File.OpenRead(ZipFile))
        Try
        Dim FileToExtract As ICSharpCode.SharpZipLib.Zip.ZipEntry = BinaryIn.GetEntry(Extract_File)
        ' The entry's declared size only seeds the loop. After the first read, size holds the byte
        ' count of the last read, so copying stops when Read returns 0. A zero-size entry leaves
        ' an empty file.
        Dim size As Integer = FileToExtract.Size
        Dim FileData As System.IO.Stream = BinaryIn.GetInputStream(FileToExtract)
        Dim strmNewFile As New System.IO.FileStream(System.IO.Path.Combine(UnzipToFolder, System.IO.Path.GetFileName(FileToExtract.Name)), FileMode.Create)
        Dim binOut As New BinaryWriter(strmNewFile, System.Text.Encoding.ASCII)
        ' A VB array bound of 2048 gives 2049 bytes, and the whole length is requested on each
        ' read.
        Dim byFileData(2048) As Byte
        ' The inner Finally closes the entry stream, the writer and the output file even if a read
        ' or write throws.
        Try
        While size > 0
            size = FileData.Read(byFileData, 0, byFileData.Length)
            binOut.Write(byFileData, 0, size)
        End While
        Finally
        FileData.Close()
        binOut.Close()
        strmNewFile.Close()
        End Try
        Finally
            ' Closing the archive closes the file it reads from.
            BinaryIn.Close()
        End Try
    End Sub


    Public Function isVGA() As Boolean
        Dim Path As String
        ' Lists files in \Windows\ matching msim*.192.dll, and returns True as soon as one listed
        ' path contains "192".
        Dim files() As String = Directory.GetFiles("\Windows\", Trim("msim*.192.dll"))
        For Each Path In files
            Dim l As Long
            l = InStr(Path, "192", CompareMethod.Text)
            If l <> 0 Then
                Return True
            End If

        Next
        Return False
    End Function

   
End Module

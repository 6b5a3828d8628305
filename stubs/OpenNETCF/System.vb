' Replacement for the OpenNETCF Smart Device Framework's environment, threading and Visual Basic
' helpers, handing on to the desktop's own.
Namespace OpenNETCF

    Public Class EnvironmentEx
        Public Enum SpecialFolder
            StartUp = Environment.SpecialFolder.Startup
        End Enum

        Public Shared Function GetFolderPath(ByVal folder As SpecialFolder) As String
            Return Environment.GetFolderPath(CType(folder, Environment.SpecialFolder))
        End Function
    End Class

End Namespace

Namespace OpenNETCF.Threading

    Public Class ThreadEx
        Public Shared Sub Sleep(ByVal millisecondsTimeout As Integer)
            System.Threading.Thread.Sleep(millisecondsTimeout)
        End Sub
    End Class

End Namespace

Namespace OpenNETCF.VisualBasic

    Public Class Interaction
        ' Opens the path or URL with the desktop's opener.
        Public Shared Sub Shell(ByVal path As String)
            Diagnostics.Process.Start("xdg-open", path)
        End Sub
    End Class

End Namespace

' Replacement for the OpenNETCF Smart Device Framework's registry: hands on to Microsoft.Win32's
' registry, which Mono keeps in files (MONO_REGISTRY_PATH moves LocalMachine's store).
Namespace OpenNETCF.Win32

    Public Class Registry
        Public Shared ReadOnly LocalMachine As New RegistryKey(Microsoft.Win32.Registry.LocalMachine)
        Public Shared ReadOnly ClassesRoot As New RegistryKey(Microsoft.Win32.Registry.ClassesRoot)
    End Class

    Public Class RegistryKey
        Private ReadOnly key As Microsoft.Win32.RegistryKey

        Friend Sub New(ByVal key As Microsoft.Win32.RegistryKey)
            Me.key = key
        End Sub

        Public Function CreateSubKey(ByVal subkey As String) As RegistryKey
            Return New RegistryKey(key.CreateSubKey(subkey))
        End Function

        ' Nothing when the key is absent.
        Public Function OpenSubKey(ByVal name As String) As RegistryKey
            Dim found As Microsoft.Win32.RegistryKey = key.OpenSubKey(name)
            If found Is Nothing Then Return Nothing
            Return New RegistryKey(found)
        End Function

        Public Function GetValue(ByVal name As String) As Object
            Return key.GetValue(name)
        End Function

        Public Sub SetValue(ByVal name As String, ByVal value As Object)
            key.SetValue(name, value)
        End Sub

        Public Sub Close()
            key.Close()
        End Sub
    End Class

End Namespace

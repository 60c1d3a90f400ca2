' Stand-in for OpenNETCF.Win32.Registry and RegistryKey, the Smart Device Framework's registry
' access on the Pocket PC. It hands on to the framework's Microsoft.Win32 registry, so values survive
' from one start to the next. CurrentUser is Mono's LocalMachine store, kept in the folder that
' MONO_REGISTRY_PATH names, so that the settings and the trial start date in /Windows are one
' device's state, made and cleared together as on the device.
Namespace OpenNETCF.Win32

  Public NotInheritable Class Registry
    Public Shared ReadOnly CurrentUser As New RegistryKey(Microsoft.Win32.Registry.LocalMachine)
  End Class

  Public Class RegistryKey
    Private ReadOnly m_key As Microsoft.Win32.RegistryKey

    Friend Sub New(ByVal key As Microsoft.Win32.RegistryKey)
      m_key = key
    End Sub

    ''' <summary>Returns Nothing when the key does not exist.</summary>
    Public Function OpenSubKey(ByVal name As String, ByVal writable As Boolean) As RegistryKey
      Dim key As Microsoft.Win32.RegistryKey = m_key.OpenSubKey(name, writable)
      If key Is Nothing Then Return Nothing
      Return New RegistryKey(key)
    End Function

    Public Function CreateSubKey(ByVal name As String) As RegistryKey
      Return New RegistryKey(m_key.CreateSubKey(name))
    End Function

    Public Function GetValue(ByVal name As String, ByVal defaultValue As Object) As Object
      Return m_key.GetValue(name, defaultValue)
    End Function

    Public Sub SetValue(ByVal name As String, ByVal value As Object)
      m_key.SetValue(name, value)
    End Sub

    Public Sub Close()
      m_key.Close()
    End Sub
  End Class

End Namespace

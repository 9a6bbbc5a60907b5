' Stand-in for the remote registry of the checked Windows systems, which Mono does not have
' (RegistryKey.OpenRemoteBaseKey throws NotImplementedException there). The project builds this
' file only where MSBuild's OS is not Windows_NT, so Form1's calls bind to it as written. Each
' system is a key of that name under the hive of Mono's own file-backed registry (the folder that
' MONO_REGISTRY_PATH names), holding that system's hive. Value names ignore case, as in Windows.
Public Class RegistryKey

    Private ReadOnly xKey As Microsoft.Win32.RegistryKey

    Private Sub New(key As Microsoft.Win32.RegistryKey)
        xKey = key
    End Sub

    Public Shared Function OpenRemoteBaseKey(hKey As Microsoft.Win32.RegistryHive, machineName As String) As RegistryKey
        Dim oSystem = Microsoft.Win32.RegistryKey.OpenBaseKey(hKey, Microsoft.Win32.RegistryView.Default).OpenSubKey(machineName)
        If oSystem Is Nothing Then Throw New System.IO.IOException("The network path was not found.")
        Return New RegistryKey(oSystem)
    End Function

    Public Function OpenSubKey(name As String, Optional writable As Boolean = False) As RegistryKey
        Dim oSubKey = xKey.OpenSubKey(name, writable)
        If oSubKey Is Nothing Then Return Nothing
        Return New RegistryKey(oSubKey)
    End Function

    Public Function GetSubKeyNames() As String()
        Return xKey.GetSubKeyNames()
    End Function

    Public Function GetValue(name As String) As Object
        Return xKey.GetValue(ValueName(name))
    End Function

    Public Sub SetValue(name As String, value As Object)
        xKey.SetValue(ValueName(name), value)
    End Sub

    Public Sub Close()
        xKey.Close()
    End Sub

    ' The stored spelling of a value name that matches without regard to case, else the name itself.
    Private Function ValueName(name As String) As String
        For Each xName In xKey.GetValueNames()
            If String.Equals(xName, name, StringComparison.OrdinalIgnoreCase) Then Return xName
        Next
        Return name
    End Function
End Class

' Helpers of the tests: a registry store of this run's own for the remote registry stand-in, and a
' closer for the modal windows (message boxes, the file dialog) that Form1 opens.
Module TestSupport

    Private StorePath As String

    ' Adds an adapter key to the network class of a system's hive in the store.
    Sub SeedAdapter(system As String, subKey As String, driverDesc As String, Optional speedDuplex As String = Nothing)
        If StorePath Is Nothing Then
            StorePath = Path.Combine(AppContext.BaseDirectory, "registry")
            If Directory.Exists(StorePath) Then Directory.Delete(StorePath, True)
            Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", StorePath)
        End If
        Using k = Microsoft.Win32.Registry.LocalMachine.CreateSubKey(AdapterKey(system, subKey))
            If driverDesc IsNot Nothing Then k.SetValue("DriverDesc", driverDesc)
            If speedDuplex IsNot Nothing Then k.SetValue("*SpeedDuplex", speedDuplex)
        End Using
    End Sub

    Function AdapterKey(system As String, subKey As String) As String
        Return system & "\System\CurrentControlSet\Control\Class\{4D36E972-E325-11CE-BFC1-08002bE10318}\" & subKey
    End Function

    ' Runs an action while closing each modal window that it opens; returns their messages.
    Function ClosingModals(action As Action) As List(Of String)
        Dim xTexts As New List(Of String)
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   For Each w As Form In Application.OpenForms
                                       If w.Modal AndAlso w.Visible Then
                                           ' Mono's message box keeps its text in this field.
                                           Dim xField = w.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                           xTexts.Add(If(xField Is Nothing, w.Text, CStr(xField.GetValue(w))))
                                           w.Close()
                                           Exit For
                                       End If
                                   Next
                               End Sub
            t.Start()
            action()
        End Using
        Return xTexts
    End Function

    ' The adapter entries of a NIC info cell, sorted, as the store lists subkeys in no fixed order.
    Function Entries(nicInfo As Object) As String()
        Return Split(CStr(nicInfo), " || ").OrderBy(Function(s) s, StringComparer.Ordinal).ToArray()
    End Function
End Module

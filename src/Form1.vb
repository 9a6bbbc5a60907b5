Imports Microsoft.Win32
Imports System.IO

Public Class Form1

    ''' <summary>
    ''' Driver descriptions from the &lt;NICSIGNORE&gt; section, filled by LoadNICprofiles. Both
    ''' scans test membership with List.Contains, which is exact and case-sensitive, so an entry
    ''' must match DriverDesc character for character, including any whitespace kept between the
    ''' tags.
    ''' </summary>
    Public IgnoredNics As New List(Of String)
    Private Sub btn_Check_Click(sender As System.Object, e As System.EventArgs) Handles btn_Check.Click

        ' The buttons are disabled because NewRunCheck calls Application.DoEvents, which would
        ' otherwise let a second click start another pass or clear the grid mid-run.
        btn_Check.Enabled = False
        btn_ListAllNICs.Enabled = False
        btn_Clear.Enabled = False
        btn_ClearNicInfo.Enabled = False

        NewRunCheck()

        btn_Check.Enabled = True
        btn_ListAllNICs.Enabled = True
        btn_Clear.Enabled = True
        btn_ClearNicInfo.Enabled = True
        ' RadioButton1 is not one of the radio_ controls that NewRunCheck tests, so if it shares
        ' their container, selecting it means the next Check only reads values unless a setting is
        ' chosen again.
        RadioButton1.Checked = True
    End Sub

    Private Sub LoadNICprofiles()

        Try
            ' A missing file exits the whole sub here, so the ignored-NIC section below is skipped
            ' as well.
            If Not File.Exists(Application.StartupPath & "\NIC_SpeedDuplex.config") Then
                MsgBox("Unable to load NIC profiles. Please verify " & Application.StartupPath & "\NIC_SpeedDuplex.config exists.", MsgBoxStyle.Critical)
                Exit Sub
            Else

                Dim xConfigText As String = File.ReadAllText(Application.StartupPath & "\NIC_SpeedDuplex.config")
                ' Element 0 is the text before the first </ALLNICS>, or the whole file if that tag
                ' is absent. Splitting it on </NIC> gives one chunk per entry, each still holding
                ' its opening tags.
                Dim xAllNicsParts() As String = Split(xConfigText, "</ALLNICS>", , CompareMethod.Binary)
                Dim xNicEntries() As String = Split(xAllNicsParts(0), "</NIC>")

                For Each line In xNicEntries
                    ' Chunks without "driverdesc", such as the text after the last </NIC>, are
                    ' skipped. Contains and Split compare binary, so tag case matters, and <auto>
                    ' is not confused with <Auto1000>.
                    If line.Contains("driverdesc") Then

                        ' Each field is cut the same way. For "<NIC><driverdesc>Adapter
                        ' X</driverdesc>…", element 1 after "<driverdesc>" is "Adapter
                        ' X</driverdesc>…", and element 0 after "</driverdesc>" is "Adapter X". If
                        ' a tag is missing, index (1) throws, the Catch below runs, and the rows
                        ' already added remain.
                        Dim v_name = Split(line, "<driverdesc>")(1)
                        Dim v1_name = Split(v_name, "</driverdesc>")

                        Dim v_regparam = Split(line, "<reg_param>")(1)
                        Dim v1_regparam = Split(v_regparam, "</reg_param>")

                        Dim v_auto = Split(line, "<auto>")(1)
                        Dim v1_auto = Split(v_auto, "</auto>")

                        Dim v_10Full = Split(line, "<10Full>")(1)
                        Dim v1_10Full = Split(v_10Full, "</10Full>")

                        Dim v_10Half = Split(line, "<10Half>")(1)
                        Dim v1_10Half = Split(v_10Half, "</10Half>")

                        Dim v_100Full = Split(line, "<100Full>")(1)
                        Dim v1_100Full = Split(v_100Full, "</100Full>")

                        Dim v_100Half = Split(line, "<100Half>")(1)
                        Dim v1_100Half = Split(v_100Half, "</100Half>")

                        Dim v_1000 = Split(line, "<1000>")(1)
                        Dim v1_1000 = Split(v_1000, "</1000>")

                        Dim v_Auto1000 = Split(line, "<Auto1000>")(1)
                        Dim v1_Auto1000 = Split(v_Auto1000, "</Auto1000>")

                        Dim v_HWDefault = Split(line, "<HWDefault>")(1)
                        Dim v1_HWDefault = Split(v_HWDefault, "</HWDefault>")

                        ' Column positions are a contract with NewRunCheck: 0 is the description,
                        ' 1 is the registry value name, and 2 to 9 hold the Auto, 10Full, 10Half,
                        ' 100Full, 100Half, 1000, Auto1000 and HWDefault values as strings, in
                        ' that order.
                        dgv2.Rows.Add(v1_name(0), v1_regparam(0), v1_auto(0), v1_10Full(0), v1_10Half(0), v1_100Full(0), v1_100Half(0), v1_1000(0), v1_Auto1000(0), v1_HWDefault(0))

                    End If
                    ' Keeps the form painting while a long config is parsed during Load.
                    Application.DoEvents()
                Next
            End If

        Catch ex As Exception
            ' The same message is shown for a parse failure as for a missing file, so a malformed
            ' entry also reads as "verify the file exists".
            MsgBox("Unable to load NIC profiles. Please verify " & Application.StartupPath & "\NIC_SpeedDuplex.config exists.", MsgBoxStyle.Critical)
        End Try


        ' // Loading ignored NICs
        Dim xIgnoreConfigText As String
        ' This section runs even when the profile parse above failed. Because it is outside any
        ' Try, a read error here propagates out of Form1_Load.
        If Not File.Exists(Application.StartupPath & "\NIC_SpeedDuplex.config") Then
            MsgBox("Unable to load Ignored NIC profiles. Please verify " & Application.StartupPath & "\NIC_SpeedDuplex.config exists.", MsgBoxStyle.Critical)
        Else
            xIgnoreConfigText = File.ReadAllText(Application.StartupPath & "\NIC_SpeedDuplex.config")
            ' Element 0 is the text before the first </NICSIGNORE>, and element 1 of the next
            ' split is the text after the first <NICSIGNORE> in it, which is the body of the
            ' ignore section.
            Dim xIgnoreEndParts() As String = Split(xIgnoreConfigText, "</NICSIGNORE>", , CompareMethod.Binary)
            Dim xIgnoreStartParts() As String = Split(xIgnoreEndParts(0), "<NICSIGNORE>")
            ' Without a <NICSIGNORE> tag before the first </NICSIGNORE> nothing is ignored.
            If xIgnoreStartParts.Length < 2 Then Exit Sub
            ' Splitting on </driverdesc> leaves each description at the end of its chunk. The
            ' chunk after the final closing tag has no "driverdesc" and is skipped.
            Dim xIgnoreEntries() As String = Split(xIgnoreStartParts(1), "</driverdesc>")

            For Each line In xIgnoreEntries
                If line.Contains("driverdesc") Then
                    ' For "\r\n <driverdesc>Adapter Y", element 1 is "Adapter Y". Text is not
                    ' trimmed, and a repeated entry is added twice.
                    IgnoredNics.Add(Split(line, "<driverdesc>")(1))
                End If
                Application.DoEvents()
            Next
        End If

    End Sub

    ''' <summary>
    ''' Runs one pass over every machine row. Each machine gets its own Try, so one unreachable host
    ''' writes its error text and the loop continues to the next row.
    ''' </summary>
    Private Sub NewRunCheck()

        ' The For Each row variable is not used. xRowCounter tracks the same position so cells can
        ' be addressed as dgv1(column, row).
        Dim xRowCounter As Integer = 0

        For Each row In dgv1.Rows
            ' In VB, Nothing compares equal to vbNullString, so blank rows and the grid's empty
            ' new-row placeholder are both skipped.
            If Not dgv1(0, xRowCounter).Value = vbNullString Then

                Dim xSystemName As String = dgv1(0, xRowCounter).Value.ToString
                Try
                    ' Opens HKLM on the named host, using the local machine when the name denotes
                    ' it. Connection or permission failures throw and are reported in that row's
                    ' result cell.
                    Dim oReg As RegistryKey = RegistryKey.OpenRemoteBaseKey(RegistryHive.LocalMachine, xSystemName)
                    Dim xSpeedDesc As String = vbNullString
                    Dim xNicNameInfo As String = vbNullString
                    ' If this key is absent, OpenSubKey returns Nothing and the next line throws,
                    ' which is caught the same way.
                    Dim oFinalKey As RegistryKey = oReg.OpenSubKey("System\CurrentControlSet\Control\Class\{4D36E972-E325-11CE-BFC1-08002bE10318}")
                    Dim xSubNames() = oFinalKey.GetSubKeyNames()
                    For Each xSubName In xSubNames
                        oFinalKey.Close()
                        ' The previous handle is closed before the next subkey is opened. Each
                        ' subkey is opened writable so SetValue can be used, which means one that
                        ' cannot be opened for writing throws and ends the scan for this machine
                        ' even when only reading.
                        oFinalKey = oReg.OpenSubKey("System\CurrentControlSet\Control\Class\{4D36E972-E325-11CE-BFC1-08002bE10318}\" & xSubName, True)

                        ' Reset for each subkey so it indexes dgv2 from its first row.
                        Dim xDgv2RowCounter As Integer = 0

                        ' Every profile row is tested, so a description listed twice in dgv2
                        ' produces two entries in the result cell.
                        For Each rowD2 In dgv2.Rows
                            ' The profile match ignores case, while the IgnoredNics check is
                            ' exact. Registry value names are not case-sensitive, so "driverdesc"
                            ' reads DriverDesc.
                            If Not String.IsNullOrEmpty(oFinalKey.GetValue("driverdesc")) AndAlso (dgv2(0, xDgv2RowCounter).Value.ToString.ToLower = oFinalKey.GetValue("driverdesc").ToString.ToLower And Not IgnoredNics.Contains(oFinalKey.GetValue("driverdesc").ToString)) Then

                                ' Reads the value named in profile column 1. If it is absent, the
                                ' result is Nothing, which VB comparison treats as equal to "", so
                                ' a profile cell left empty in the config matches a missing value.
                                Dim xRegValue = oFinalKey.GetValue(dgv2(1, xDgv2RowCounter).Value)

                                ' Cases are tried from column 2 to 9 and the first equal one wins.
                                ' If two columns hold the same value, the earlier label is
                                ' reported. For example, if the registry holds "0" and both Auto
                                ' and HWDefault are "0", the label is "Auto".
                                Select Case xRegValue
                                    Case dgv2(2, xDgv2RowCounter).Value
                                        xSpeedDesc = "Auto"
                                    Case dgv2(3, xDgv2RowCounter).Value
                                        xSpeedDesc = "10 Mb Full"
                                    Case dgv2(4, xDgv2RowCounter).Value
                                        xSpeedDesc = "10 Mb Half"
                                    Case dgv2(5, xDgv2RowCounter).Value
                                        xSpeedDesc = "100 Mb Full"
                                    Case dgv2(6, xDgv2RowCounter).Value
                                        xSpeedDesc = "100 Mb Half"
                                    Case dgv2(7, xDgv2RowCounter).Value
                                        xSpeedDesc = "1000"
                                    Case dgv2(8, xDgv2RowCounter).Value
                                        xSpeedDesc = "Auto1000"
                                    Case dgv2(9, xDgv2RowCounter).Value
                                        xSpeedDesc = "HWDefault"
                                    Case Else
                                        xSpeedDesc = "Unknown"
                                End Select

                                ' //AutoSelect
                                If radio_AutoSelect.Checked AndAlso Not xRegValue = dgv2(2, xDgv2RowCounter).Value Then
                                    ' Writes only when the current value differs from the Auto
                                    ' column. The cell holds a String, so SetValue stores a
                                    ' string-kind registry value.
                                    oFinalKey.SetValue(dgv2(1, xDgv2RowCounter).Value, dgv2(2, xDgv2RowCounter).Value)
                                    ' The value is read back so the label reports what the
                                    ' registry now holds, not what was requested.
                                    xRegValue = oFinalKey.GetValue(dgv2(1, xDgv2RowCounter).Value)
                                    Select Case xRegValue
                                        Case dgv2(2, xDgv2RowCounter).Value
                                            xSpeedDesc = "Auto"
                                        Case dgv2(3, xDgv2RowCounter).Value
                                            xSpeedDesc = "10 Mb Full"
                                        Case dgv2(4, xDgv2RowCounter).Value
                                            xSpeedDesc = "10 Mb Half"
                                        Case dgv2(5, xDgv2RowCounter).Value
                                            xSpeedDesc = "100 Mb Full"
                                        Case dgv2(6, xDgv2RowCounter).Value
                                            xSpeedDesc = "100 Mb Half"
                                        Case dgv2(7, xDgv2RowCounter).Value
                                            xSpeedDesc = "1000"
                                        Case dgv2(8, xDgv2RowCounter).Value
                                            xSpeedDesc = "Auto1000"
                                        Case dgv2(9, xDgv2RowCounter).Value
                                            xSpeedDesc = "HWDefault"
                                        Case Else
                                            xSpeedDesc = "Unknown"
                                    End Select
                                End If

                                ' //10Full
                                If radio_10Full.Checked AndAlso Not xRegValue = dgv2(3, xDgv2RowCounter).Value Then
                                    ' Same pattern for 10 Mb Full using column 3. Each block
                                    ' compares against xRegValue as left by any earlier block in
                                    ' this pass.
                                    oFinalKey.SetValue(dgv2(1, xDgv2RowCounter).Value, dgv2(3, xDgv2RowCounter).Value)
                                    xRegValue = oFinalKey.GetValue(dgv2(1, xDgv2RowCounter).Value)

                                    Select Case xRegValue
                                        Case dgv2(2, xDgv2RowCounter).Value
                                            xSpeedDesc = "Auto"
                                        Case dgv2(3, xDgv2RowCounter).Value
                                            xSpeedDesc = "10 Mb Full"
                                        Case dgv2(4, xDgv2RowCounter).Value
                                            xSpeedDesc = "10 Mb Half"
                                        Case dgv2(5, xDgv2RowCounter).Value
                                            xSpeedDesc = "100 Mb Full"
                                        Case dgv2(6, xDgv2RowCounter).Value
                                            xSpeedDesc = "100 Mb Half"
                                        Case dgv2(7, xDgv2RowCounter).Value
                                            xSpeedDesc = "1000"
                                        Case dgv2(8, xDgv2RowCounter).Value
                                            xSpeedDesc = "Auto1000"
                                        Case dgv2(9, xDgv2RowCounter).Value
                                            xSpeedDesc = "HWDefault"
                                        Case Else
                                            xSpeedDesc = "Unknown"
                                    End Select
                                End If

                                ' //10Half
                                If radio_10Half.Checked AndAlso Not xRegValue = dgv2(4, xDgv2RowCounter).Value Then
                                    ' Same pattern for 10 Mb Half using column 4.
                                    oFinalKey.SetValue(dgv2(1, xDgv2RowCounter).Value, dgv2(4, xDgv2RowCounter).Value)
                                    xRegValue = oFinalKey.GetValue(dgv2(1, xDgv2RowCounter).Value)

                                    Select Case xRegValue
                                        Case dgv2(2, xDgv2RowCounter).Value
                                            xSpeedDesc = "Auto"
                                        Case dgv2(3, xDgv2RowCounter).Value
                                            xSpeedDesc = "10 Mb Full"
                                        Case dgv2(4, xDgv2RowCounter).Value
                                            xSpeedDesc = "10 Mb Half"
                                        Case dgv2(5, xDgv2RowCounter).Value
                                            xSpeedDesc = "100 Mb Full"
                                        Case dgv2(6, xDgv2RowCounter).Value
                                            xSpeedDesc = "100 Mb Half"
                                        Case dgv2(7, xDgv2RowCounter).Value
                                            xSpeedDesc = "1000"
                                        Case dgv2(8, xDgv2RowCounter).Value
                                            xSpeedDesc = "Auto1000"
                                        Case dgv2(9, xDgv2RowCounter).Value
                                            xSpeedDesc = "HWDefault"
                                        Case Else
                                            xSpeedDesc = "Unknown"
                                    End Select
                                End If

                                ' //100Full
                                If radio_100Full.Checked AndAlso Not xRegValue = dgv2(5, xDgv2RowCounter).Value Then
                                    ' Same pattern for 100 Mb Full using column 5.
                                    oFinalKey.SetValue(dgv2(1, xDgv2RowCounter).Value, dgv2(5, xDgv2RowCounter).Value)
                                    xRegValue = oFinalKey.GetValue(dgv2(1, xDgv2RowCounter).Value)

                                    Select Case xRegValue
                                        Case dgv2(2, xDgv2RowCounter).Value
                                            xSpeedDesc = "Auto"
                                        Case dgv2(3, xDgv2RowCounter).Value
                                            xSpeedDesc = "10 Mb Full"
                                        Case dgv2(4, xDgv2RowCounter).Value
                                            xSpeedDesc = "10 Mb Half"
                                        Case dgv2(5, xDgv2RowCounter).Value
                                            xSpeedDesc = "100 Mb Full"
                                        Case dgv2(6, xDgv2RowCounter).Value
                                            xSpeedDesc = "100 Mb Half"
                                        Case dgv2(7, xDgv2RowCounter).Value
                                            xSpeedDesc = "1000"
                                        Case dgv2(8, xDgv2RowCounter).Value
                                            xSpeedDesc = "Auto1000"
                                        Case dgv2(9, xDgv2RowCounter).Value
                                            xSpeedDesc = "HWDefault"
                                        Case Else
                                            xSpeedDesc = "Unknown"
                                    End Select
                                End If

                                ' //100Half
                                If radio_100Half.Checked AndAlso Not xRegValue = dgv2(6, xDgv2RowCounter).Value Then
                                    ' Same pattern for 100 Mb Half using column 6.
                                    oFinalKey.SetValue(dgv2(1, xDgv2RowCounter).Value, dgv2(6, xDgv2RowCounter).Value)
                                    xRegValue = oFinalKey.GetValue(dgv2(1, xDgv2RowCounter).Value)

                                    Select Case xRegValue
                                        Case dgv2(2, xDgv2RowCounter).Value
                                            xSpeedDesc = "Auto"
                                        Case dgv2(3, xDgv2RowCounter).Value
                                            xSpeedDesc = "10 Mb Full"
                                        Case dgv2(4, xDgv2RowCounter).Value
                                            xSpeedDesc = "10 Mb Half"
                                        Case dgv2(5, xDgv2RowCounter).Value
                                            xSpeedDesc = "100 Mb Full"
                                        Case dgv2(6, xDgv2RowCounter).Value
                                            xSpeedDesc = "100 Mb Half"
                                        Case dgv2(7, xDgv2RowCounter).Value
                                            xSpeedDesc = "1000"
                                        Case dgv2(8, xDgv2RowCounter).Value
                                            xSpeedDesc = "Auto1000"
                                        Case dgv2(9, xDgv2RowCounter).Value
                                            xSpeedDesc = "HWDefault"
                                        Case Else
                                            xSpeedDesc = "Unknown"
                                    End Select
                                End If

                                ' //1000
                                If radio_1000.Checked AndAlso Not xRegValue = dgv2(7, xDgv2RowCounter).Value Then
                                    ' Same pattern for the 1000 setting using column 7.
                                    oFinalKey.SetValue(dgv2(1, xDgv2RowCounter).Value, dgv2(7, xDgv2RowCounter).Value)
                                    xRegValue = oFinalKey.GetValue(dgv2(1, xDgv2RowCounter).Value)

                                    Select Case xRegValue
                                        Case dgv2(2, xDgv2RowCounter).Value
                                            xSpeedDesc = "Auto"
                                        Case dgv2(3, xDgv2RowCounter).Value
                                            xSpeedDesc = "10 Mb Full"
                                        Case dgv2(4, xDgv2RowCounter).Value
                                            xSpeedDesc = "10 Mb Half"
                                        Case dgv2(5, xDgv2RowCounter).Value
                                            xSpeedDesc = "100 Mb Full"
                                        Case dgv2(6, xDgv2RowCounter).Value
                                            xSpeedDesc = "100 Mb Half"
                                        Case dgv2(7, xDgv2RowCounter).Value
                                            xSpeedDesc = "1000"
                                        Case dgv2(8, xDgv2RowCounter).Value
                                            xSpeedDesc = "Auto1000"
                                        Case dgv2(9, xDgv2RowCounter).Value
                                            xSpeedDesc = "HWDefault"
                                        Case Else
                                            xSpeedDesc = "Unknown"
                                    End Select
                                End If

                                ' //Auto1000
                                If radio_Auto1000.Checked AndAlso Not xRegValue = dgv2(8, xDgv2RowCounter).Value Then
                                    ' Same pattern for Auto1000 using column 8.
                                    oFinalKey.SetValue(dgv2(1, xDgv2RowCounter).Value, dgv2(8, xDgv2RowCounter).Value)
                                    xRegValue = oFinalKey.GetValue(dgv2(1, xDgv2RowCounter).Value)

                                    Select Case xRegValue
                                        Case dgv2(2, xDgv2RowCounter).Value
                                            xSpeedDesc = "Auto"
                                        Case dgv2(3, xDgv2RowCounter).Value
                                            xSpeedDesc = "10 Mb Full"
                                        Case dgv2(4, xDgv2RowCounter).Value
                                            xSpeedDesc = "10 Mb Half"
                                        Case dgv2(5, xDgv2RowCounter).Value
                                            xSpeedDesc = "100 Mb Full"
                                        Case dgv2(6, xDgv2RowCounter).Value
                                            xSpeedDesc = "100 Mb Half"
                                        Case dgv2(7, xDgv2RowCounter).Value
                                            xSpeedDesc = "1000"
                                        Case dgv2(8, xDgv2RowCounter).Value
                                            xSpeedDesc = "Auto1000"
                                        Case dgv2(9, xDgv2RowCounter).Value
                                            xSpeedDesc = "HWDefault"
                                        Case Else
                                            xSpeedDesc = "Unknown"
                                    End Select
                                End If

                                ' //HWDefault
                                If radio_HWdefault.Checked AndAlso Not xRegValue = dgv2(9, xDgv2RowCounter).Value Then
                                    ' Same pattern for HWDefault using column 9.
                                    oFinalKey.SetValue(dgv2(1, xDgv2RowCounter).Value, dgv2(9, xDgv2RowCounter).Value)
                                    xRegValue = oFinalKey.GetValue(dgv2(1, xDgv2RowCounter).Value)

                                    Select Case xRegValue
                                        Case dgv2(2, xDgv2RowCounter).Value
                                            xSpeedDesc = "Auto"
                                        Case dgv2(3, xDgv2RowCounter).Value
                                            xSpeedDesc = "10 Mb Full"
                                        Case dgv2(4, xDgv2RowCounter).Value
                                            xSpeedDesc = "10 Mb Half"
                                        Case dgv2(5, xDgv2RowCounter).Value
                                            xSpeedDesc = "100 Mb Full"
                                        Case dgv2(6, xDgv2RowCounter).Value
                                            xSpeedDesc = "100 Mb Half"
                                        Case dgv2(7, xDgv2RowCounter).Value
                                            xSpeedDesc = "1000"
                                        Case dgv2(8, xDgv2RowCounter).Value
                                            xSpeedDesc = "Auto1000"
                                        Case dgv2(9, xDgv2RowCounter).Value
                                            xSpeedDesc = "HWDefault"
                                        Case Else
                                            xSpeedDesc = "Unknown"
                                    End Select
                                End If

                                ' DriverDesc is read again for display, keeping the registry's own
                                ' casing rather than the profile's.
                                xNicNameInfo = oFinalKey.GetValue("DriverDesc")

                                ' The first matched adapter sets the cell and later ones are
                                ' appended with " || ", for example " [ Auto ] Adapter X ||  [ 100
                                ' Mb Full ] Adapter Z". The cell is never cleared here, so a
                                ' second Check appends to the earlier output unless
                                ' btn_ClearNicInfo is used first.
                                If dgv1(1, xRowCounter).Value = vbNullString Then
                                    dgv1(1, xRowCounter).Value = " [ " & xSpeedDesc & " ] " & xNicNameInfo
                                Else
                                    dgv1(1, xRowCounter).Value = dgv1(1, xRowCounter).Value & " || " & " [ " & xSpeedDesc & " ] " & xNicNameInfo
                                End If
                            End If
                            ' Advances for every dgv2 row, matched or not, so the index stays
                            ' aligned with the For Each over dgv2.Rows.
                            xDgv2RowCounter = xDgv2RowCounter + 1
                            Application.DoEvents()
                        Next

                        Application.DoEvents()
                    Next

                    ' Closes the last subkey handle and the remote root once all subkeys are
                    ' scanned.
                    oFinalKey.Close()
                    oReg.Close()

                Catch ex As Exception
                    ' The error message replaces any adapter entries already appended to this
                    ' machine's cell in this pass.
                    dgv1(1, xRowCounter).Value = ex.Message
                End Try

            End If

            ' Advances for every row, skipped or not, so the index follows the For Each.
            xRowCounter = xRowCounter + 1
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>
    ''' Clicking the path box itself opens the file picker and then loads one machine name per line.
    ''' </summary>
    Private Sub input_ListPath_Click(sender As System.Object, e As System.EventArgs) Handles input_ListPath.Click

        OpenFileDialog1.FileName = ""
        ' If the dialog is cancelled, the previous path stays in the box and the code below still
        ' runs with it.
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            input_ListPath.Text = OpenFileDialog1.FileName
        End If

        Dim xContents() As String

        ' Rows are appended, not replaced, so reloading the same file duplicates its names.
        If File.Exists(input_ListPath.Text) Then
            xContents = File.ReadAllLines(input_ListPath.Text)
            For Each line In xContents
                ' Blank lines become rows with an empty name, which the scans skip.
                dgv1.Rows.Add(line)
            Next
        End If
    End Sub

    Private Sub btn_Clear_Click(sender As System.Object, e As System.EventArgs) Handles btn_Clear.Click
        ' Removes machine rows entirely, unlike btn_ClearNicInfo, which only empties the result
        ' column.
        dgv1.Rows.Clear()
    End Sub

    Private Sub btn_ListAllNICs_Click(sender As System.Object, e As System.EventArgs) Handles btn_ListAllNICs.Click

        ' As in btn_Check_Click, the loop below calls DoEvents, so these stay disabled meanwhile.
        btn_Check.Enabled = False
        btn_ListAllNICs.Enabled = False
        btn_Clear.Enabled = False
        btn_ClearNicInfo.Enabled = False

        ' Indexes dgv1 in step with the For Each below.
        Dim xRowCounter As Integer = 0
        ' Profile descriptions to compare against. Contains here is exact and case-sensitive, so a
        ' description that differs only in case is flagged as missing even though NewRunCheck
        ' would match it.
        Dim xNicList As New List(Of String)

        ' Collects the non-empty column-0 values of dgv2 into xNicList.
        Dim xDgv2RowCounter As Integer = 0
        For Each rowD2 In dgv2.Rows
            If Not dgv2(0, xDgv2RowCounter).Value = vbNullString Then
                xNicList.Add(dgv2(0, xDgv2RowCounter).Value.ToString)
                xDgv2RowCounter = xDgv2RowCounter + 1
            End If
        Next

        For Each row In dgv1.Rows
            If Not dgv1(0, xRowCounter).Value = vbNullString Then

                Dim xSystemName As String = dgv1(0, xRowCounter).Value.ToString

                Try

                    Dim oReg As RegistryKey = RegistryKey.OpenRemoteBaseKey(RegistryHive.LocalMachine, xSystemName)
                    ' Never assigned in this method, so each entry shows as " [  ] name", with the
                    ' same layout as NewRunCheck but no speed label.
                    Dim xSpeedDesc As String = vbNullString
                    Dim xNicNameInfo As String = vbNullString

                    Dim oFinalKey As RegistryKey = oReg.OpenSubKey("System\CurrentControlSet\Control\Class\{4D36E972-E325-11CE-BFC1-08002bE10318}")
                    Dim xSubNames() = oFinalKey.GetSubKeyNames()
                    For Each xSubName In xSubNames
                        oFinalKey.Close()
                        ' Opened writable as in NewRunCheck, although this method only reads, so
                        ' the same permission rule applies.
                        oFinalKey = oReg.OpenSubKey("System\CurrentControlSet\Control\Class\{4D36E972-E325-11CE-BFC1-08002bE10318}\" & xSubName, True)

                        If Not String.IsNullOrEmpty(oFinalKey.GetValue("DriverDesc")) Then
                            ' A failure on one subkey is shown in a message box and the scan moves
                            ' on to the next subkey, instead of ending the machine as the outer
                            ' Catch does.
                            Try
                                xNicNameInfo = oFinalKey.GetValue("DriverDesc")
                                ' Ignored adapters are left out of the listing entirely.
                                If Not IgnoredNics.Contains(xNicNameInfo) Then
                                    If Not xNicList.Contains(xNicNameInfo) Then
                                        ' The prefix marks adapters with no row in dgv2, meaning
                                        ' Check would never report or change them.
                                        xNicNameInfo = "[MISSING FROM LOADED NIC PROFILES] " & xNicNameInfo
                                    End If

                                    ' Uses the same append-with-" || " rule as NewRunCheck, so
                                    ' earlier output also accumulates here until cleared.
                                    If dgv1(1, xRowCounter).Value = vbNullString Then
                                        dgv1(1, xRowCounter).Value = " [ " & xSpeedDesc & " ] " & xNicNameInfo
                                    Else
                                        dgv1(1, xRowCounter).Value = dgv1(1, xRowCounter).Value & " || " & " [ " & xSpeedDesc & " ] " & xNicNameInfo
                                    End If
                                End If
                            Catch ex As Exception
                                MsgBox(ex.ToString)
                            End Try
                        End If
                        Application.DoEvents()

                    Next
                    ' Closes the last subkey and the remote root after all subkeys are listed.
                    oFinalKey.Close()
                    oReg.Close()

                    Application.DoEvents()

                Catch ex As Exception
                    ' The message overwrites anything already written to this machine's cell in
                    ' this pass.
                    dgv1(1, xRowCounter).Value = ex.Message
                End Try

            End If
            ' Advances for every row, including skipped ones, to stay aligned with the For Each.
            xRowCounter = xRowCounter + 1
            Application.DoEvents()
        Next

        btn_Check.Enabled = True
        btn_ListAllNICs.Enabled = True
        btn_Clear.Enabled = True
        btn_ClearNicInfo.Enabled = True
    End Sub

    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Profiles are loaded once, at startup. Editing the config later has no effect until the
        ' form is opened again.
        LoadNICprofiles()
    End Sub

    Private Sub btn_ClearNicInfo_Click(sender As System.Object, e As System.EventArgs) Handles btn_ClearNicInfo.Click

        ' // Clearing NIC info. because we want people to have to 'Check' the current status not carry-over from a previous 'check'.
        Dim xRowCounter As Integer = 0
        ' Walks dgv1 with a separate counter, as the scan methods do.
        For Each row In dgv1.Rows
            If Not dgv1(0, xRowCounter).Value = vbNullString Then
                ' Setting the cell to vbNullString lets the next Check or listing take the "first
                ' entry" branch instead of appending to old text.
                dgv1(1, xRowCounter).Value = vbNullString
            End If
            xRowCounter = xRowCounter + 1
            ' Keeps the form responsive while a long machine list is cleared.
            Application.DoEvents()
        Next
    End Sub
End Class

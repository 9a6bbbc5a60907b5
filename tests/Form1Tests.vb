<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives Form1 through its controls and the grids it fills. It runs against the shipped
''' NIC_SpeedDuplex.config and against adapters that SeedAdapter writes into the test registry
''' store, with each test using its own system names so the seeded keys never meet. Buttons are
''' pressed with PerformClick, and any modal window a step opens is closed by ClosingModals, which
''' returns the window texts for checking. Tests run one at a time because one of them rewrites the
''' config beside the binaries, which each new Form1 reads when shown, and all tests share one
''' store.
''' </summary>
Public Class Form1Tests

    Private Const Pro1000 As String = "Intel(R) PRO/1000 MT Network Connection"
    Private Const I82574L As String = "Intel(R) 82574L Gigabit Network Connection"
    Private Const Realtek As String = "Realtek PCIe GbE Family Controller"

    <Fact>
    Public Sub StartLoadsProfilesAndIgnoreList()
        Using f As New Form1
            f.Show()

            Assert.True(f.Visible)
            Assert.Equal(2, f.dgv2.Rows.Count)
            ' Ten cells: description, parameter name, then the values of auto, 10Full, 10Half,
            ' 100Full, 100Half, 1000, Auto1000 and HWDefault, in the tag order the next test
            ' writes.
            Assert.Equal({Pro1000, "*SpeedDuplex", "0", "2", "1", "4", "3", "6", "6", "0"}, f.dgv2.Rows(0).Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)))
            Assert.Equal(I82574L, f.dgv2(0, 1).Value)
            Assert.Equal({"WAN Miniport (IP)", "Microsoft Kernel Debug Network Adapter"}, f.IgnoredNics)
        End Using
    End Sub

    <Fact>
    Public Sub StartReportsMissingOrMalformedConfigAndTakesOneWithoutIgnoreSection()
        Dim xPath = Path.Combine(AppContext.BaseDirectory, "NIC_SpeedDuplex.config")
        ' Kept so the Finally block can put the shipped file back for the other tests.
        Dim xShipped = File.ReadAllText(xPath)
        Try
            ' No file: one message, and nothing is loaded.
            File.Delete(xPath)
            Using f As New Form1
                ' Show would wait on the modal message box unless something closes it.
                Dim xMessages = ClosingModals(AddressOf f.Show)
                Assert.Single(xMessages)
                Assert.StartsWith("Unable to load NIC profiles.", xMessages(0))
                Assert.Equal(0, f.dgv2.Rows.Count)
                Assert.Empty(f.IgnoredNics)
            End Using

            ' A profile without a tag ends profile loading; the rows before it and the ignore list stay.
            File.WriteAllText(xPath, "<ALLNICS><NIC><driverdesc>A</driverdesc><reg_param>P</reg_param><auto>0</auto><10Full>2</10Full><10Half>1</10Half><100Full>4</100Full><100Half>3</100Half><1000>6</1000><Auto1000>6</Auto1000><HWDefault>0</HWDefault></NIC>" &
                                 "<NIC><driverdesc>B</driverdesc><reg_param>P</reg_param></NIC></ALLNICS><NICSIGNORE><driverdesc>C</driverdesc></NICSIGNORE>")
            Using f As New Form1
                Dim xMessages = ClosingModals(AddressOf f.Show)
                Assert.Single(xMessages)
                Assert.StartsWith("Unable to load NIC profiles.", xMessages(0))
                ' Profile A loads, B lacks its value tags and ends loading, yet the ignore list
                ' still yields C.
                Assert.Equal(1, f.dgv2.Rows.Count)
                Assert.Equal("A", f.dgv2(0, 0).Value)
                Assert.Equal({"C"}, f.IgnoredNics)
            End Using

            ' Without an ignore section the profiles load and nothing is ignored.
            File.WriteAllText(xPath, Split(xShipped, "<NICSIGNORE>")(0))
            Using f As New Form1
                Assert.Empty(ClosingModals(AddressOf f.Show))
                Assert.Equal(2, f.dgv2.Rows.Count)
                Assert.Empty(f.IgnoredNics)
            End Using
        Finally
            File.WriteAllText(xPath, xShipped)
        End Try
    End Sub

    <Fact>
    Public Sub ListPathClickReadsTheBoxPathWhenTheDialogIsCancelled()
        Dim xList = Path.Combine(AppContext.BaseDirectory, "systems.txt")
        File.WriteAllLines(xList, {"SYS-1", "", "SYS-2"})
        Using f As New Form1
            f.Show()
            f.input_ListPath.Text = xList

            ' OnClick is protected, so it is reached through reflection; closing the file dialog
            ' cancels it, leaving the typed path to be read.
            Dim xDialogs = ClosingModals(Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.input_ListPath, {EventArgs.Empty}))

            Assert.Single(xDialogs)
            Assert.Equal(xList, f.input_ListPath.Text)
            ' Each line becomes a row, the blank one as an empty cell, and Nothing is the grid's
            ' new row.
            Assert.Equal({"SYS-1", "", "SYS-2", Nothing}, f.dgv1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value))
        End Using
    End Sub

    <Fact>
    Public Sub RunCheckLabelsProfiledAdaptersAndReportsUnreachableSystems()
        ' Traced against the profile: on CHECK-A, 4 is 100Full and 1 is 10Half; on CHECK-B, 9
        ' matches no value, so it shows Unknown. The 82574L is ignored below, the Realtek has no
        ' profile, and Properties has no description, so none of these three is listed.
        SeedAdapter("CHECK-A", "0000", Pro1000, "4")
        SeedAdapter("CHECK-A", "0001", Pro1000, "1")
        SeedAdapter("CHECK-A", "0002", I82574L, "0")
        SeedAdapter("CHECK-A", "0003", Realtek, "0")
        SeedAdapter("CHECK-A", "Properties", Nothing)
        SeedAdapter("CHECK-B", "0000", Pro1000, "9")
        Using f As New Form1
            f.Show()
            f.IgnoredNics.Add(I82574L)
            f.dgv1.Rows.Add("CHECK-A")
            f.dgv1.Rows.Add("")
            f.dgv1.Rows.Add("CHECK-B")
            f.dgv1.Rows.Add("NO-SUCH-SYSTEM")

            f.btn_Check.PerformClick()

            Assert.Equal({" [ 10 Mb Half ] " & Pro1000, " [ 100 Mb Full ] " & Pro1000}, Entries(f.dgv1(1, 0).Value))
            Assert.Null(f.dgv1(1, 1).Value)
            Assert.Equal(" [ Unknown ] " & Pro1000, f.dgv1(1, 2).Value)
            Assert.Equal("The network path was not found.", f.dgv1(1, 3).Value)
            Assert.True(f.btn_Check.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub RunCheckWithAChosenSpeedWritesItAndReturnsToNoChange()
        SeedAdapter("SET-A", "0000", Pro1000, "0")
        Using f As New Form1
            f.Show()
            f.dgv1.Rows.Add("SET-A")
            ' 100Half is 3 in the profile, the value expected to be written below.
            f.radio_100Half.Checked = True

            f.btn_Check.PerformClick()

            Assert.Equal("3", Microsoft.Win32.Registry.LocalMachine.OpenSubKey(AdapterKey("SET-A", "0000")).GetValue("*SpeedDuplex"))
            Assert.Equal(" [ 100 Mb Half ] " & Pro1000, f.dgv1(1, 0).Value)
            ' After the run the choice goes back to RadioButton1.
            Assert.True(f.RadioButton1.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub ListAllNicsFlagsUnprofiledAdaptersAndSkipsIgnoredOnes()
        SeedAdapter("LIST-A", "0000", Pro1000, "4")
        SeedAdapter("LIST-A", "0001", "WAN Miniport (IP)")
        SeedAdapter("LIST-A", "0002", Realtek, "0")
        SeedAdapter("LIST-A", "Properties", Nothing)
        Using f As New Form1
            f.Show()
            f.dgv1.Rows.Add("LIST-A")

            f.btn_ListAllNICs.PerformClick()

            ' The WAN Miniport is on the shipped ignore list, so only two entries appear.
            Assert.Equal({" [  ] " & Pro1000, " [  ] [MISSING FROM LOADED NIC PROFILES] " & Realtek}, Entries(f.dgv1(1, 0).Value))
        End Using
    End Sub

    <Fact>
    Public Sub ClearNicInfoKeepsTheNames()
        Using f As New Form1
            f.Show()
            f.dgv1.Rows.Add("SYS-1", " [ Auto ] NIC")

            f.btn_ClearNicInfo.PerformClick()

            Assert.Equal("SYS-1", f.dgv1(0, 0).Value)
            Assert.Null(f.dgv1(1, 0).Value)
        End Using
    End Sub

    <Fact>
    Public Sub ClearFullSheetEmptiesTheGrid()
        Using f As New Form1
            f.Show()
            f.dgv1.Rows.Add("SYS-1", " [ Auto ] NIC")

            f.btn_Clear.PerformClick()

            ' The one row left is the grid's new row.
            Assert.Equal(1, f.dgv1.Rows.Count)
            Assert.True(f.dgv1.Rows(0).IsNewRow)
        End Using
    End Sub
End Class

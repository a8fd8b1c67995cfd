''' <summary>
''' The rules the jobs rest on: settings, folder copies, which bots a run starts, sorting, the
''' status file and the field file.
''' </summary>
Public Class RuleTests

    <Fact>
    Public Sub ReadConfMatchesKeysInAnyCaseKeepsTheWholeValueAndSkipsTheRest()
        Reset()
        conf_path = Base & "test-settings.ini"
        ' The key is in upper case, the editor value contains a second '=', and Colour is a key
        ' the reader does not know.
        File.WriteAllLines(conf_path, {"[Paths]", "OPENKORE PATH=/opt/kore/", "[Misc]", "Editor=vi -c a=b", "Use Integrated Editor=True", "Colour=red"})
        ReadConf()
        ' The key matched despite its case, and the value is kept whole after the first '='.
        Assert.Equal("/opt/kore/", Path_Openkore)
        Assert.Equal("vi -c a=b", Path_Editor)
        Assert.True(UseIntegrated)
    End Sub

    <Fact>
    Public Sub CopyDirectoryKeepsOrReplacesFilesRecursesAndRefusesMissingFolders()
        Reset()
        Dim source As String = Base & "copy-source/"
        Dim target As String = Base & "copy-target/"
        ' The target is removed first, so a.txt is sure to be new while sub/b.txt starts as old.
        If Directory.Exists(target) Then Directory.Delete(target, True)
        Directory.CreateDirectory(source & "sub")
        File.WriteAllText(source & "a.txt", "new")
        File.WriteAllText(source & "sub/b.txt", "new")
        Directory.CreateDirectory(target & "sub")
        File.WriteAllText(target & "sub/b.txt", "old")

        ' Without overwrite, missing files are copied into subfolders too, but an existing file
        ' keeps its content; passing True replaces it.
        CopyDirectory(source, target)
        Assert.Equal("new", File.ReadAllText(target & "a.txt"))
        Assert.Equal("old", File.ReadAllText(target & "sub/b.txt"))
        CopyDirectory(source, target, True)
        Assert.Equal("new", File.ReadAllText(target & "sub/b.txt"))

        ' A missing source, or a target whose parent folder is missing, throws
        ' DirectoryNotFoundException.
        Assert.Throws(Of DirectoryNotFoundException)(Sub() CopyDirectory(Base & "no-such-folder", target))
        Assert.Throws(Of DirectoryNotFoundException)(Sub() CopyDirectory(source, Base & "no-such-folder/target"))
    End Sub

    <Fact>
    Public Sub NewProfileDropsItsRowWhenTheTemplateIsMissing()
        ResetAndOpen()
        ' With the template folder gone, NewProfile throws and no profile row is left behind.
        Directory.Delete(DefaultFilesPath, True)
        Assert.Throws(Of DirectoryNotFoundException)(Function() NewProfile("Alpha"))
        Assert.Empty(Rows("SELECT * FROM BotProfiles"))
    End Sub

    <Fact>
    Public Sub RenamingToATakenNameIsRefused()
        ResetAndOpen()
        Answering(Sub() NewProfile("Alpha"), Press(DialogResult.OK))
        Answering(Sub() NewProfile("Bravo"), Press(DialogResult.OK))
        Dim result As Boolean = True
        ' Renaming Bravo to a taken name shows the refusal, and EditProfile returns False.
        Assert.Equal({"Name is already taken"}, Answering(Sub() result = EditProfile("Bravo", "Alpha", "All", 0, 0, "", "", ""), Press(DialogResult.OK)))
        Assert.False(result)
    End Sub

    <Fact>
    Public Sub StartBotPicksBotsByGroupNameAndGroupRun()
        ResetAndOpen()
        ' Each row is name, group, interface number and group-run flag; Charlie's interface 9 has
        ' no name of its own.
        Dim bots(,) As Object = {{"Alpha", "All", 0, 1}, {"Bravo", "Farmers", 1, 1}, {"Charlie", "Farmers", 9, 0}}
        NewGroup("Farmers")
        For i As Integer = 0 To 2
            Dim folder As String = "BotOrganizer\Profiles\" & bots(i, 0) & "\"
            Answering(Sub() NewProfile(bots(i, 0)), Press(DialogResult.OK))
            EditProfile(bots(i, 0), bots(i, 0), bots(i, 1), bots(i, 2), bots(i, 3), folder & "Config", folder & "Logs", folder & "Plugin")
        Next
        ' Group Farmers with name all starts only that group's bots that have group run set, which
        ' is Bravo alone with interface 1, wxstart.exe.
        StartBot("Farmers", "all")
        Assert.Equal({"wxstart.exe"}, StubLog(1).Select(Function(l) l.Split(" "c)(0)))
        File.Delete(Base & "stubs.log")
        ' A bot named directly starts even with group run 0, and its interface 9 falls back to
        ' start.exe; all and all then starts Alpha and Bravo but not Charlie, giving the three
        ' expected names.
        StartBot("Farmers", "Charlie")
        StartBot("all", "all")
        ' The pause lets a fourth launch, if any, reach the log before the three-line count is
        ' checked.
        Threading.Thread.Sleep(1000)
        Assert.Equal({"start.exe", "start.exe", "wxstart.exe"}, StubLog(3).Select(Function(l) l.Split(" "c)(0)).OrderBy(Function(l) l))
    End Sub

    <Fact>
    Public Sub InterfaceNamesAndNumbersFallBackToStartExe()
        ' A number with no interface name maps to start.exe, and the name match is case-sensitive,
        ' so the upper-case name gives 0.
        Assert.Equal("vxstart.exe", NumToInterface(2))
        Assert.Equal("start.exe", NumToInterface(7))
        Assert.Equal(1, StrToInterfaceNum("wxstart.exe"))
        Assert.Equal(0, StrToInterfaceNum("WXSTART.EXE"))
    End Sub

    <Fact>
    Public Sub ComparerSortsNumbersByValueTextByStringAndShortRowsAsEmpty()
        Dim rows As ListViewItem() = {New ListViewItem({"b", "10"}), New ListViewItem({"a", "9"}), New ListViewItem("c")}
        ' Column 1 sorts 9 before 10 by value, and row c, which has no second column, counts as
        ' empty and comes first; column 0 descending then gives c, b, a.
        Array.Sort(rows, New ListViewComparer(1, SortOrder.Ascending))
        Assert.Equal({"c", "a", "b"}, rows.Select(Function(r) r.Text))
        Array.Sort(rows, New ListViewComparer(0, SortOrder.Descending))
        Assert.Equal({"c", "b", "a"}, rows.Select(Function(r) r.Text))
    End Sub

    <Fact>
    Public Sub StatusReadingStopsAtNotLoggedIn()
        Using main As frmMAIN = ShowMain()
            AddBot(main, "Alpha")
            ' Reading stops at the not logged in state, so charName on the following line is never
            ' read.
            File.WriteAllLines(Base & "BotOrganizer/Profiles/Alpha/Logs/status.yml", {"connectionState: ""not logged in""", "charName: Hero"})
            SelectBot(main, "Alpha")
            Assert.Equal("Last Bot Status: not logged in", main.grpStat.Text)
            Assert.Equal("", main.txtCname.Text)
        End Using
    End Sub

    <Fact>
    Public Sub FieldReadsLittleEndianSizesAndPaintsWalkableCellsSouthUp()
        ' Header 44, 1 gives width 44 + 1 × 256 = 300, and 2, 0 gives height 2; cells(0) = 3 is
        ' walkable, cells(1) = 1 is blocked, and cells(300) = 5 is row 1, column 0.
        Dim cells(300 * 2 - 1) As Byte
        cells(0) = 3
        cells(1) = 1
        cells(300) = 5
        File.WriteAllBytes(Base & "test.fld", New Byte() {44, 1, 2, 0}.Concat(cells).ToArray)
        Dim field As New Field
        field.ReadFieldFile(Base & "test.fld")
        Dim map As Bitmap = field.PaintLocation(200, 0)
        Assert.Equal(New Size(300, 2), map.Size)
        ' Rows are flipped, so field row 1 is pixel row 0: pixel (2, 0) is a zero cell, (0, 1) is
        ' the 3, (1, 1) is the 1 and (0, 0) is the 5.
        Dim walkable As Integer = map.GetPixel(2, 0).ToArgb
        Assert.Equal(walkable, map.GetPixel(0, 1).ToArgb)
        Assert.NotEqual(walkable, map.GetPixel(1, 1).ToArgb)
        Assert.NotEqual(walkable, map.GetPixel(0, 0).ToArgb)
        ' The radius is Max(2, 300 \ 60) = 5, and y = 0 maps to pixel row 1, so the dot covers
        ' (200, 1).
        Assert.Equal(Color.Red.ToArgb, map.GetPixel(200, 1).ToArgb)
    End Sub
End Class

''' <summary>
''' One test a job of the main window, driven through its own controls as a user drives them.
''' </summary>
Public Class JobTests

    <Fact>
    Public Sub StartShowsToolbarGroupsAndProfiles()
        ' The profile is created directly through NewProfile on the opened database; OpenMain then
        ' closes it, so the window's Load reconnects and lists what is stored.
        ResetAndOpen()
        Answering(Sub() NewProfile("Alpha"), Press(DialogResult.OK))
        Using main As frmMAIN = OpenMain()
            Assert.NotNull(main.tsdRun.Image)
            ' The shipped database holds only the All group, and the group combo selects it at
            ' start.
            Assert.Equal({"All"}, main.cmbGROUP.Items.Cast(Of String))
            Assert.Equal("All", main.cmbGROUP.Text)
            Assert.Equal({"Alpha"}, main.lstBOTS.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        End Using
    End Sub

    <Fact>
    Public Sub NewBotProfileIsListedWithItsFoldersAndATakenNameIsRefused()
        Using main As frmMAIN = ShowMain()
            ' AddBot returns every dialog text in order: the name prompt's title, then the
            ' confirmation.
            Assert.Equal({"New Profile - Enter a name for the Profile", "Bot Profile added!"}, AddBot(main, "Alpha"))
            Assert.Equal("Alpha", main.lstBOTS.Items(0).Text)
            Assert.True(Directory.Exists(Base & "BotOrganizer/Profiles/Alpha/Config"))
            ' A second bot with the same name ends in the refusal message and leaves only one list
            ' item.
            Assert.Equal("Name is already taken", AddBot(main, "Alpha").Last)
            Assert.Equal(1, main.lstBOTS.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub NewGroupIsListedInBothCombosAndATakenNameIsRefused()
        Using main As frmMAIN = ShowMain()
            ' Adding a group shows only the prompt; the OK answer that AddGroup queues goes unused
            ' when no confirmation follows.
            Assert.Equal({"New Group - Enter a name for the Group"}, AddGroup(main, "Farmers"))
            Assert.Contains("Farmers", main.cmbGROUP.Items.Cast(Of String))
            Assert.Contains("Farmers", main.cmbGroup2.Items.Cast(Of String))
            Assert.Equal("Name is already taken", AddGroup(main, "Farmers").Last)
        End Using
    End Sub

    <Fact>
    Public Sub SelectingAProfileShowsItsDetailsFilesAndLastStatus()
        Using main As frmMAIN = ShowMain()
            AddBot(main, "Alpha")
            ' An empty config.txt and a two-line status.yml give each file list one entry and give
            ' the status fields their values.
            File.WriteAllText(Base & "BotOrganizer/Profiles/Alpha/Config/config.txt", "")
            File.WriteAllLines(Base & "BotOrganizer/Profiles/Alpha/Logs/status.yml", {"charName: Hero", "connectionState: ""in game"""})
            SelectBot(main, "Alpha")
            Assert.Equal("Alpha", main.txtName.Text)
            ' A new profile defaults to start.exe, group All and no group run; the log folder is
            ' shown as a full path with backslashes.
            Assert.Equal("start.exe", main.cmbINT.Text)
            Assert.Equal("All", main.cmbGroup2.Text)
            Assert.Equal(Base & "BotOrganizer\Profiles\Alpha\Logs", main.txtPLog.Text)
            Assert.False(main.chkRun.Checked)
            Assert.Equal({"config.txt"}, main.lstCONF.Items.Cast(Of String))
            Assert.Equal({"status.yml"}, main.lstLOG.Items.Cast(Of String))
            Assert.Equal("Hero", main.txtCname.Text)
            ' The quotes around the connectionState value are dropped in the group box title.
            Assert.Equal("Last Bot Status: in game", main.grpStat.Text)
            ' A profile whose folders are gone still shows its details, with empty file lists.
            AddBot(main, "Gone")
            ' Deleting the folder after adding the profile leaves a database row with nothing on
            ' disk.
            Directory.Delete(Base & "BotOrganizer/Profiles/Gone", True)
            SelectBot(main, "Gone")
            Assert.Equal("Gone", main.txtName.Text)
            Assert.Empty(main.lstCONF.Items)
        End Using
    End Sub

    <Fact>
    Public Sub SaveRenamesTheProfileAndItsFolderAndKeepsTheOtherFields()
        Using main As frmMAIN = ShowMain()
            main.TabControl1.SelectedTab = main.TabPage4
            ' Saving with no profile selected only shows a message.
            Assert.Equal({"No Bot Profile Selected"}, Answering(Sub() main.cmdSave.PerformClick(), Press(DialogResult.OK)))
            AddBot(main, "Alpha")
            AddGroup(main, "Farmers")
            SelectBot(main, "Alpha")
            main.txtName.Text = "Beta"
            main.cmbGroup2.Text = "Farmers"
            main.cmbINT.Text = "wxstart.exe"
            main.chkRun.Checked = True
            ' The row reads name, group, interface number, group-run flag, then the three folders
            ' relative to the program folder; wxstart.exe is stored as 1 and the checked box as 1.
            Assert.Equal({"Saved settings!"}, Answering(Sub() main.cmdSave.PerformClick(), Press(DialogResult.OK)))
            Assert.Equal({"Beta|Farmers|1|1|BotOrganizer\Profiles\Beta\Config|BotOrganizer\Profiles\Beta\Logs|BotOrganizer\Profiles\Beta\Plugin"}, Rows("SELECT * FROM BotProfiles"))
            Assert.True(Directory.Exists(Base & "BotOrganizer/Profiles/Beta/Config"))
            ' The old folder is gone after the rename, so it was moved rather than copied.
            Assert.False(Directory.Exists(Base & "BotOrganizer/Profiles/Alpha"))
            ' A second save starts from the new name; a name that is taken stops the save.
            main.txtName.Text = "Gamma"
            Assert.Equal({"Saved settings!"}, Answering(Sub() main.cmdSave.PerformClick(), Press(DialogResult.OK)))
            AddBot(main, "Other")
            main.txtName.Text = "Other"
            ' Renaming Gamma to Other, a taken name, shows the refusal and changes neither the
            ' rows nor the Gamma folder.
            Assert.Equal({"Name is already taken"}, Answering(Sub() main.cmdSave.PerformClick(), Press(DialogResult.OK)))
            Assert.Equal({"Gamma", "Other"}, Rows("SELECT BotName FROM BotProfiles ORDER BY BotName"))
            Assert.True(Directory.Exists(Base & "BotOrganizer/Profiles/Gamma/Config"))
        End Using
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheSelectedProfileWithItsFolder()
        Using main As frmMAIN = ShowMain()
            ' Delete Selected with nothing selected only warns; deleting the profile first asks
            ' for Yes, then shows a message that is answered with OK.
            Assert.Equal({"There is no selected Bot"}, Answering(Sub() main.DeleteSelectedToolStripMenuItem.PerformClick(), Press(DialogResult.OK)))
            AddBot(main, "Alpha")
            SelectBot(main, "Alpha")
            Answering(Sub() main.BotProfileToolStripMenuItem.PerformClick(), Press(DialogResult.Yes), Press(DialogResult.OK))
            Assert.Empty(main.lstBOTS.Items)
            Assert.Empty(Rows("SELECT * FROM BotProfiles"))
            Assert.False(Directory.Exists(Base & "BotOrganizer/Profiles/Alpha"))
        End Using
    End Sub

    <Fact>
    Public Sub DeleteGroupMovesItsBotsToAllAndAllStays()
        Using main As frmMAIN = ShowMain()
            AddBot(main, "Alpha")
            AddGroup(main, "Farmers")
            ' As the filter test below shows, SetGroup puts the bots that exist at that moment
            ' into Farmers, so deleting Farmers has a bot to move back to All.
            SetGroup("Farmers", "All")
            main.cmbGROUP.Text = "Farmers"
            Assert.Equal("Group Deleted", Answering(Sub() main.GroupToolStripMenuItem.PerformClick(), Press(DialogResult.Yes), Press(DialogResult.OK)).Last)
            ' Only the All group remains, and Alpha's group is All again.
            Assert.Equal({"All"}, Rows("SELECT * FROM BotGroups"))
            Assert.Equal({"All"}, Rows("SELECT BotGroup FROM BotProfiles"))
            main.cmbGROUP.Text = "All"
            ' All cannot be deleted even after the Yes answer, and it stays in BotGroups.
            Assert.Equal("You can't delete this group", Answering(Sub() main.GroupToolStripMenuItem.PerformClick(), Press(DialogResult.Yes), Press(DialogResult.OK)).Last)
            Assert.Equal({"All"}, Rows("SELECT * FROM BotGroups"))
        End Using
    End Sub

    <Fact>
    Public Sub AGroupShowsOnlyItsBotsAndAColumnSortsBothWays()
        Using main As frmMAIN = ShowMain()
            For Each name As String In {"Bravo", "Alpha", "Charlie"}
                AddBot(main, name)
            Next
            AddGroup(main, "Farmers")
            SetGroup("Farmers", "All")
            ' Delta is added after the move, so it stays out of the Farmers list.
            AddBot(main, "Delta")
            main.cmbGROUP.SelectedItem = "Farmers"
            Assert.Equal({"Alpha", "Bravo", "Charlie"}, main.lstBOTS.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
            ' OnColumnClick is protected, so reflection calls it to act as a header click; two
            ' clicks on column 0 leave the order descending and the header marked with a leading
            ' '<'.
            Dim clickColumn As MethodInfo = GetType(ListView).GetMethod("OnColumnClick", BindingFlags.NonPublic Or BindingFlags.Instance)
            clickColumn.Invoke(main.lstBOTS, {New ColumnClickEventArgs(0)})
            clickColumn.Invoke(main.lstBOTS, {New ColumnClickEventArgs(0)})
            Assert.Equal("< Name", main.lstBOTS.Columns(0).Text)
            Assert.Equal({"Charlie", "Bravo", "Alpha"}, main.lstBOTS.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        End Using
    End Sub

    <Fact>
    Public Sub RunStartsTheSelectedBotsInterfaceWithItsFolders()
        Using main As frmMAIN = ShowMain()
            ' With no selection, the start button only shows a message and launches nothing.
            Assert.Equal({"No Bot Profile Selected"}, Answering(Sub() main.cmdSTART.PerformClick(), Press(DialogResult.OK)))
            AddBot(main, "Alpha")
            SelectBot(main, "Alpha")
            main.cmdSTART.PerformClick()
            Dim folder As String = Base & "BotOrganizer\Profiles\Alpha\"
            ' The launch line is the interface, then --control, --logs and --plugins with full
            ' folder paths; StubLog waits up to five seconds for it.
            Assert.Equal({"start.exe --control=" & folder & "Config --logs=" & folder & "Logs --plugins=" & folder & "Plugin"}, StubLog(1))
        End Using
    End Sub

    <Fact>
    Public Sub RunGroupStartsOnlyTheBotsIncludedInGroupRun()
        Using main As frmMAIN = ShowMain()
            AddBot(main, "Alpha")
            AddBot(main, "Bravo")
            Dim folder As String = "BotOrganizer\Profiles\Bravo\"
            ' Bravo gets interface 2 (vxstart.exe) and group run 1, while Alpha keeps the defaults
            ' with group run 0.
            EditProfile("Bravo", "Bravo", "All", 2, 1, folder & "Config", folder & "Logs", folder & "Plugin")
            Answering(Sub() main.tsRunGrp.PerformClick(), Press(DialogResult.Yes))
            ' The pause lets a launch of Alpha, if one happened, reach stubs.log, so the
            ' single-line expectation would catch it.
            Threading.Thread.Sleep(1000)
            folder = Base & folder
            Assert.Equal({"vxstart.exe --control=" & folder & "Config --logs=" & folder & "Logs --plugins=" & folder & "Plugin"}, StubLog(1))
        End Using
    End Sub

    <Fact>
    Public Sub MapViewerPaintsTheSelectedBotsSpotEachSecond()
        Using main As frmMAIN = ShowMain()
            AddBot(main, "Alpha")
            Directory.CreateDirectory(Base & "fields")
            ' The field is 20 by 10 with every cell 0, so every cell is walkable; its header bytes
            ' 20, 0, 10, 0 are the little-endian sizes.
            File.WriteAllBytes(Base & "fields/test.fld", New Byte() {20, 0, 10, 0}.Concat(Enumerable.Repeat(CByte(0), 200)).ToArray)
            File.WriteAllLines(Base & "BotOrganizer/Profiles/Alpha/Logs/status.yml", {"fieldName: test", "x: 5", "y: 2"})
            main.tsMAP.PerformClick()
            SelectBot(main, "Alpha")
            Dim viewer As frmMAP = Application.OpenForms.OfType(Of frmMAP).Last
            Assert.Equal(New Size(20, 10), viewer.pctMAP.Image.Size)
            ' Because y = 0 is the bottom row, the dot for y = 2 is painted at pixel row 10 - 1 -
            ' 2 = 7, and x = 5 is its column.
            Assert.Equal(Color.Red.ToArgb, DirectCast(viewer.pctMAP.Image, Bitmap).GetPixel(5, 7).ToArgb)
            File.WriteAllLines(Base & "BotOrganizer/Profiles/Alpha/Logs/status.yml", {"fieldName: test", "x: 15", "y: 2"})
            ' The viewer repaints on a timer, so the loop pumps messages for up to three seconds
            ' until the pixel at the new x, 15, turns red.
            Dim until As Date = Now.AddSeconds(3)
            While DirectCast(viewer.pctMAP.Image, Bitmap).GetPixel(15, 7).ToArgb <> Color.Red.ToArgb AndAlso Now < until
                Application.DoEvents()
            End While
            Assert.Equal(Color.Red.ToArgb, DirectCast(viewer.pctMAP.Image, Bitmap).GetPixel(15, 7).ToArgb)
            viewer.Close()
            ' Closing the viewer clears its isShown flag.
            Assert.False(viewer.isShown)
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsTheTitleAndVersion()
        Using main As frmMAIN = ShowMain()
            Dim shown As String = ""
            Answering(Sub() main.tsAbout.PerformClick(),
                      Sub(f)
                          ' The dialog is answered by reading both labels, then pressing its OK
                          ' button to close it.
                          shown = DirectCast(f, frmAbout).lblTitle.Text & " " & DirectCast(f, frmAbout).lblVersion.Text
                          DirectCast(f, frmAbout).OK_Button.PerformClick()
                      End Sub)
            Assert.Equal("BotOrganizer Version 1.0.0.0", shown)
        End Using
    End Sub
End Class

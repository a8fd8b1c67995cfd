''' <summary>
''' One test a job of the config, log and folder tabs and of the Settings window.
''' </summary>
Public Class FileJobTests

    ''' <summary>
    ''' Builds a shown main window with one bot, Alpha, selected, whose Config and Logs folders each
    ''' hold one empty file, so lstCONF and lstLOG each list exactly one entry at index 0.
    ''' </summary>
    Private Function MainWithBot() As frmMAIN
        Dim main As frmMAIN = ShowMain()
        AddBot(main, "Alpha")
        File.WriteAllText(Base & "BotOrganizer/Profiles/Alpha/Config/config.txt", "")
        File.WriteAllText(Base & "BotOrganizer/Profiles/Alpha/Logs/console.txt", "")
        SelectBot(main, "Alpha")
        Return main
    End Function

    <Fact>
    Public Sub OpenFileStartsTheEditorWithTheSelectedFileOnly()
        Using main As frmMAIN = MainWithBot()
            ' This click comes before any file is selected; the exact two-line expectation below
            ' relies on it launching nothing.
            main.cmdConfOpen.PerformClick()
            main.lstCONF.SelectedIndex = 0
            main.cmdConfOpen.PerformClick()
            main.TabControl1.SelectedTab = main.TabPage3
            main.lstLOG.SelectedIndex = 0
            main.cmdOpenLog.PerformClick()
            ' Each expected command is the default editor, notepad.exe, then the file's full path
            ' built with backslashes; the lines are sorted so the check does not depend on which
            ' launch writes first.
            Dim folder As String = Base & "BotOrganizer\Profiles\Alpha\"
            Assert.Equal({"notepad.exe " & folder & "Config\config.txt", "notepad.exe " & folder & "Logs\console.txt"}, StubLog(2).OrderBy(Function(l) l).ToArray)
        End Using
    End Sub

    <Fact>
    Public Sub OpenFolderStartsExplorerWithTheBotsFolder()
        Using main As frmMAIN = MainWithBot()
            ' The Config tab's button opens the Config folder and the plugin tab's button opens
            ' the Plugin folder, each as an explorer.exe command line.
            main.cmdConfOpenFolder.PerformClick()
            main.TabControl1.SelectedTab = main.TabPage1
            main.cmdOpen_Plug.PerformClick()
            Dim folder As String = Base & "BotOrganizer\Profiles\Alpha\"
            Assert.Equal({"explorer.exe " & folder & "Config", "explorer.exe " & folder & "Plugin"}, StubLog(2).OrderBy(Function(l) l).ToArray)
        End Using
    End Sub

    <Fact>
    Public Sub ImportCopiesTheChosenFolderOverTheConfigFolder()
        ' Runs without a window: the profile folder is seeded from the template folder, then an
        ' overwriting copy replaces the existing config.txt.
        Reset()
        Dim source As String = Base & "import"
        Directory.CreateDirectory(source)
        File.WriteAllText(source & "/config.txt", "new")
        Dim config As String = Path_Openkore & BotFilesPath & "Alpha\Config\"
        CopyDirectory(DefaultFilesPath, Profiles_Path & "\Alpha")
        File.WriteAllText(config & "config.txt", "old")
        CopyDirectory(source, config, True)
        Assert.Equal("new", File.ReadAllText(config & "config.txt"))
    End Sub

    <Fact>
    Public Sub SettingsShowsSavesAndCancels()
        Using main As frmMAIN = ShowMain()
            ' Settings point at an empty scratch file, so the cancel check can show that nothing
            ' was written.
            conf_path = Base & "test-settings.ini"
            File.WriteAllText(conf_path, "")
            main.cmdSETTING.PerformClick()
            Dim settings As frmSettings = Application.OpenForms.OfType(Of frmSettings).Last
            ' The window shows Path_Openkore, which Reset set to Base, and the default editor.
            Assert.Equal(Base, settings.txtOpath.Text)
            Assert.Equal("notepad.exe", settings.txtEditor.Text)
            settings.txtEditor.Text = "gedit"
            settings.cmdCancel.PerformClick()
            Assert.False(settings.Visible)
            Assert.Equal("", File.ReadAllText(conf_path))

            main.cmdSETTING.PerformClick()
            settings = Application.OpenForms.OfType(Of frmSettings).Last
            settings.txtOpath.Clear()
            ' The browse dialog is answered by picking the Personal node under the tree's root and
            ' accepting; the expected text has a directory separator appended to the chosen path.
            Answering(Sub() settings.cmdBrowse.PerformClick(),
                      Sub(f)
                          Dim tree As TreeView = f.Controls.OfType(Of TreeView).First
                          tree.SelectedNode = tree.Nodes(0).Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "Personal")
                          f.AcceptButton.PerformClick()
                      End Sub)
            Assert.Equal(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & Path.DirectorySeparatorChar, settings.txtOpath.Text)
            settings.txtOpath.Text = "/opt/openkore/"
            settings.txtEditor.Text = "gedit"
            settings.cmdSave.PerformClick()
            ' Save writes both sections in this order and also updates Path_Openkore and
            ' Path_Editor in memory.
            Assert.Equal({"[Paths]", "Openkore Path=/opt/openkore/", "[Misc]", "Editor=gedit"}, File.ReadAllLines(conf_path))
            Assert.Equal("/opt/openkore/", Path_Openkore)
            Assert.Equal("gedit", Path_Editor)
        End Using
    End Sub
End Class

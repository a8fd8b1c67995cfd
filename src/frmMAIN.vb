Imports System.IO
Public Class frmMAIN

    Dim ProRender As New ToolStripProfessionalRenderer(New ColorScheme)
    'FuncMap
    Dim MapViewer As New frmMAP
    'frmMap
    Dim MapPrev As New Field

    'Functions
    Dim selt As String
    Dim itmx As New ListViewItem

#Region " Formm intro"


    ''' <summary>
    ''' Form intro, connects to DB, prepares variables and Stuf
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmMAIN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The database connection has to be open before BotLister and Grouplister query it.
        ToolStrip1.Renderer = ProRender
        skinner()
        connect_db()
        ReadConf()
        BotLister()
        Grouplister()
    End Sub

    ''' <summary>
    ''' Applies skins for the toolstrips
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub skinner()

        ' Image.FromFile throws if a skin file is missing, which stops Load before the lists are
        ' filled. It also keeps each file locked while its image is in use.
        tsdRun.Image = Image.FromFile(SkinBtnPath_Toolbar & "run.png")
        cmdNEW2.Image = Image.FromFile(SkinBtnPath_Toolbar & "new.png")
        tsdDEL.Image = Image.FromFile(SkinBtnPath_Toolbar & "delete.png")
        cmdSETTING.Image = Image.FromFile(SkinBtnPath_Toolbar & "settings.png")
        tsAbout.Image = Image.FromFile(SkinBtnPath_Toolbar & "about.png")
        cmdEXIT.Image = Image.FromFile(SkinBtnPath_Toolbar & "exit.png")
        tsMAP.Image = Image.FromFile(SkinBtnPath_Toolbar & "Map.png")

    End Sub
#End Region

#Region " GUI Listers and Refreshers"
    ''' <summary>
    ''' Function Refresh GUI (resets everything)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub refreshGui()
        txtName.Clear()
        cmbINT.Text = ""
        cmbGroup2.Text = "All"
        txtPConf.Clear()
        txtPLog.Clear()
        txtPPlug.Clear()
        chkRun.Checked = False

        lstCONF.Items.Clear()
        lstLOG.Items.Clear()
    End Sub

    ''' <summary>
    ''' Function Display all groups stored from DB
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Grouplister()
        ' SQLcommand and SQLreader are shared by every query. Each lister closes the reader at the
        ' end so the next query can reuse them.
        SQLcommand = SQLconnect.CreateCommand
        SQLcommand.CommandText = "SELECT * FROM BotGroups"
        SQLreader = SQLcommand.ExecuteReader

        cmbGROUP.Items.Clear()
        cmbGroup2.Items.Clear()

        While SQLreader.Read
            cmbGROUP.Items.Add(SQLreader.Item("BotGroup"))
            cmbGroup2.Items.Add(SQLreader.Item("BotGroup"))
        End While

        SQLreader.Close()
    End Sub

    ''' <summary>
    ''' Function Display Bot profiles from DB into the Listview
    ''' </summary>
    ''' <param name="group"></param>
    ''' <remarks></remarks>
    Private Sub BotLister(Optional ByVal group As String = "All")
        lstBOTS.Items.Clear()

        SQLcommand = SQLconnect.CreateCommand
        ' Any casing of "all" lists every profile without a filter, so a group literally named All
        ' can never be filtered on its own.
        If group.ToLower = "all" Then
            SQLcommand.CommandText = "SELECT * FROM BotProfiles order by BotName"
        Else
            SQLcommand.CommandText = "SELECT * FROM BotProfiles where BotGroup=@group order by BotName"
            ' The group name is passed as a parameter, so quotes or other special characters in it
            ' cannot break the SQL.
            SQLcommand.Parameters.AddWithValue("@group", group)
        End If
        SQLreader = SQLcommand.ExecuteReader

        While SQLreader.Read
            ' The item text is the bot name. Selection later uses this text as the key for
            ' DisplayDetails and ReadStats.
            itmx = lstBOTS.Items.Add(SQLreader.Item("BotName"))
            itmx.SubItems.Add(SQLreader.Item("BotGroup"))
        End While
        SQLreader.Close()
    End Sub
#End Region

#Region " GUI information updaters"

    ''' <summary>
    ''' Display the information about the selected Bot
    ''' </summary>
    ''' <param name="selt">The selected bot from the Listview</param>
    ''' <remarks></remarks>
    Private Sub DisplayDetails(ByVal selt As String)
        SQLcommand = SQLconnect.CreateCommand
        SQLcommand.CommandText = "SELECT * FROM BotProfiles where BotName=@name"
        SQLcommand.Parameters.AddWithValue("@name", selt)
        SQLreader = SQLcommand.ExecuteReader

        ' If several rows share the same name, the last row read wins in the detail fields.
        While SQLreader.Read
            txtName.Text = SQLreader.Item("BotName")
            ' The interface is stored as a number. StrToInterfaceNum converts the combo text back
            ' to that number when saving.
            cmbINT.Text = NumToInterface(SQLreader.Item("BotInterface"))
            cmbGroup2.Text = SQLreader.Item("BotGroup")

            ' Paths are stored relative in the database and only shown with Path_Openkore in
            ' front.
            txtPConf.Text = Path_Openkore & SQLreader.Item("Conf_Path")
            txtPLog.Text = Path_Openkore & SQLreader.Item("Logs_Path")
            txtPPlug.Text = Path_Openkore & SQLreader.Item("Plug_Path")

            ' Any nonzero InHorde ticks the box. SaveChanges only ever writes 1 or 0.
            Select Case CInt(SQLreader.Item("InHorde"))
                Case 0
                    chkRun.Checked = False
                Case Else
                    chkRun.Checked = True
            End Select
            ' These lists come from the paths stored in the database. OpenFile and ReadStats
            ' instead build BotFilesPath & name & "\Config" or "\Logs" themselves, so the two
            ' agree only while the stored paths follow the layout SaveChanges writes.
            ListFiles(Path_Openkore & SQLreader.Item("Conf_Path"), lstCONF)
            ListFiles(Path_Openkore & SQLreader.Item("Logs_Path"), lstLOG)
        End While
        SQLreader.Close()
    End Sub
#End Region

#Region " Bot Lists"

    ''' <summary>
    ''' Functon List files in the listboxes
    ''' </summary>
    ''' <param name="path"></param>
    ''' <param name="target"></param>
    ''' <remarks></remarks>
    Private Sub ListFiles(ByVal path As String, ByVal target As ListBox)
        ' A folder that does not exist lists no files.
        Dim fiinfo = New DirectoryInfo(path)
        target.Items.Clear()
        If Not fiinfo.Exists Then Return
        Dim finfo() As FileInfo = fiinfo.GetFiles
        For Each F As FileInfo In finfo
            ' OpenFile appends the list's selected text to the folder path, so the text shown for
            ' each item has to be the bare file name.
            target.Items.Add(F.Name)
        Next
    End Sub
#End Region

#Region " Run Bots and Groups"

    ''' <summary>
    ''' Function Run an specific Bot
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ExecBot()

        ' selt is empty before any selection and after a delete.
        If selt = "" Then
            MessageBox.Show("No Bot Profile Selected", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        StartBot(cmbGroup2.Text, selt)
    End Sub

    ''' <summary>
    ''' Function Run Every Bot in Group
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ExecGroup()
        Dim choice As Integer = AskUser("Run All Bots?" + vbNewLine + "This might take a while depending on your Computer's Performance", "Run all bots?")

        ' Only Yes continues.
        If choice = DialogResult.Yes Then
            ' This passes "ALL" where ExecBot passes a profile name, and it uses the filter combo
            ' rather than the profile's own group.
            StartBot(cmbGROUP.Text, "ALL")

        End If

    End Sub

#End Region

#Region " Save Changes"
    ''' <summary>
    ''' Function Saves Changes in the Bot's Profile
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SaveChanges()
        Dim horde As Integer
        Dim iterface As Integer
        ' selt is empty before any selection and after a delete.
        If selt = "" Then
            MessageBox.Show("No Bot Profile Selected", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If
        If chkRun.Checked = True Then
            horde = 1
        Else
            horde = 0
        End If

        iterface = StrToInterfaceNum(cmbINT.Text)
        ' The record is looked up by the old name in selt. Its new paths are built from the new
        ' name, so the database already points at the new folder before it is moved below. A name
        ' that is already taken leaves both unchanged.
        If Not EditProfile(selt, txtName.Text, cmbGroup2.Text, iterface, horde, BotFilesPath & txtName.Text & "\Config", BotFilesPath & txtName.Text & "\Logs", BotFilesPath & txtName.Text & "\Plugin") Then Return
        ' The names are compared ignoring case because Windows paths ignore case. A rename that
        ' only changes case keeps the existing folder where it is.
        If selt.ToLower <> txtName.Text.ToLower Then
            ' Move the dirs and files to the new location, so it's wherever it should be
            System.IO.Directory.Move(Path_Openkore & BotFilesPath & selt, Path_Openkore & BotFilesPath & txtName.Text)
        End If
        ' The next save looks the record up by its new name.
        selt = txtName.Text
        MessageBox.Show("Saved settings!", "Sucess", MessageBoxButtons.OK, MessageBoxIcon.Information)
        BotLister(cmbGROUP.Text)

    End Sub
#End Region

#Region " Add new bot/group"
    ''' <summary>
    ''' Functionh Make a New Bot profile
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FNewBot()
        Dim nwb As New frmPrompt
        With nwb
            ' Mode 0 asks for a bot name, mode 1 for a group name.
            .mode = 0
            .ShowDialog()
            If .DialogResult = Windows.Forms.DialogResult.OK Then
                NewProfile(.NewName)
            End If
        End With
        BotLister(cmbGROUP.Text)
    End Sub

    ''' <summary>
    ''' Function Make a New Group
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FNewGroup()
        Dim nwb As New frmPrompt
        With nwb
            .mode = 1
            .ShowDialog()
            If .DialogResult = Windows.Forms.DialogResult.OK Then
                NewGroup(.NewName)
            End If
        End With
        BotLister(cmbGROUP.Text)
        ' Grouplister clears both combos, so the filter is reset to "All" instead of keeping a
        ' group that might be gone.
        cmbGROUP.Text = "All"
        Grouplister()
    End Sub
#End Region

#Region " Delete Bot/Group"
    ''' <summary>
    ''' Function Delete Current Bot Profile
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DelBot()
        If selt <> "" Then
            Dim choice As Integer = AskUser("Delete Current Bot?" + vbNewLine + "This will delete the Bot Profile along with its files", "Delete Group")

            If choice = DialogResult.Yes Then
                ' The database row goes first. The recursive delete then removes the Config, Logs
                ' and Plugin folders along with every file in them.
                DeleteProfile(selt)
                'Delete the Bot Files and Config
                System.IO.Directory.Delete(Path_Openkore & BotFilesPath & selt, True)
                ' Clearing selt stops the stats timer from reading the deleted bot's log folder.
                selt = ""
                refreshGui()
                BotLister("all")
                MessageBox.Show("Bot Deleted", "Deleted", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            MessageBox.Show("There is no selected Bot", "Delete", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Function Deletes Current group
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DelGroup()
        Dim choice As Integer = AskUser("Delete Current Group?" + vbNewLine + "Please note that all bots that belong to this group revert to the ""All"" Group", "Delete Group")
        If choice = DialogResult.Yes Then

            ' The comparison is case-sensitive here, while BotLister treats any casing of "all" as
            ' the unfiltered list.
            If cmbGROUP.Text <> "All" Then
                ' Bots are moved to "All" before the group row is removed, so no profile is left
                ' carrying a deleted group name.
                SetGroup("All", cmbGROUP.Text)
                DeleteGroup(cmbGROUP.Text)
                BotLister("all")
                Grouplister()
                MessageBox.Show("Group Deleted", "Deleted", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("You can't delete this group", "Delete", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub
#End Region


#Region " Event handlers"

    ''' <summary>
    ''' Provides sorting for the list
    ''' </summary>
    ''' <remarks></remarks>
    Private m_SortingColumn As ColumnHeader
    ''' <summary>
    ''' The sort direction is encoded in the header text. "&gt; " marks ascending and "&lt; " marks
    ''' descending, and the marker is always two characters so Substring(2) can strip it.
    ''' </summary>
    Private Sub lstBOTS_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstBOTS.ColumnClick
        ' Get the new sorting column. 
        Dim new_sorting_column As ColumnHeader = lstBOTS.Columns(e.Column)

        'Default sorting (if clicked for the first time)
        Dim sort_order As System.Windows.Forms.SortOrder

        'If we clicked the same column, sort in the opposite order. 
        If m_SortingColumn Is Nothing Then
            sort_order = SortOrder.Ascending
        Else
            If new_sorting_column.Equals(m_SortingColumn) Then
                ' A header already starting with "> " was sorted ascending, so a second click on
                ' it sorts descending.
                If m_SortingColumn.Text.StartsWith("> ") Then
                    sort_order = SortOrder.Descending
                Else
                    sort_order = SortOrder.Ascending
                End If
            Else
                ' New column. Sort ascending. 
                sort_order = SortOrder.Ascending
            End If
            ' Remove the old sort indicator. 
            m_SortingColumn.Text = m_SortingColumn.Text.Substring(2)
        End If

        ' Display the new sort order. 
        m_SortingColumn = new_sorting_column

        If sort_order = SortOrder.Ascending Then
            m_SortingColumn.Text = "> " & m_SortingColumn.Text
        Else
            m_SortingColumn.Text = "< " & m_SortingColumn.Text
        End If

        ' Create a comparer.
        lstBOTS.ListViewItemSorter = New ListViewComparer(e.Column, sort_order)

        ' Sort.
        lstBOTS.Sort()
    End Sub

    ''' <summary>
    ''' Function Run the double-clicked bot
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub lstBOTS_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstBOTS.DoubleClick
        ExecBot()
    End Sub

    ''' <summary>
    ''' Functon check Bot Selection
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub lstBOTS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstBOTS.SelectedIndexChanged
        If lstBOTS.SelectedItems.Count > 0 Then
            ' MultiSelect is off, so index 0 is the only selected item. Clicking empty space gives
            ' a count of 0 and keeps the previous selt.
            selt = lstBOTS.SelectedItems(0).Text
            DisplayDetails(selt)
            ReadStats(selt)
        End If
    End Sub

#Region " Save and Quickstart bot"
    ''' <summary>
    ''' Function to Save the Bot information
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveChanges()
    End Sub

    ''' <summary>
    ''' Function Launch desired bot
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdstart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSTART.Click
        ExecBot()
    End Sub
#End Region

#Region " New BOT/Grouo"
    ''' <summary>
    ''' Function Make a New Bot
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdNEW_BOT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNEW_BOT.Click
        FNewBot()
    End Sub

    ''' <summary>
    ''' Function Make a New Group
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdNEW_GROUP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNEW_GROUP.Click
        FNewGroup()
    End Sub
#End Region

    Private Sub cmdOpen_Conf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen_Conf.Click
        OpenFolder(0)
    End Sub

    Private Sub cmdOpen_Plug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen_Plug.Click
        OpenFolder(2)
    End Sub

    Private Sub cmdOpen_Logs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen_Logs.Click
        OpenFolder(1)
    End Sub

    ''' <summary>
    ''' Function New Bot
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub NewBotProfileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewBotProfileToolStripMenuItem.Click
        FNewBot()
    End Sub

    ''' <summary>
    ''' Function New Group
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub NewGroupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewGroupToolStripMenuItem.Click
        FNewGroup()
    End Sub

    ''' <summary>
    ''' Function Delete Bot
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub DeleteSelectedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteSelectedToolStripMenuItem.Click
        DelBot()
    End Sub

    ''' <summary>
    ''' Function Delete Group
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub DeleteCurrentGroupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteCurrentGroupToolStripMenuItem.Click
        DelGroup()
    End Sub

    ''' <summary>
    ''' Function Delete Bot Profile
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BotProfileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BotProfileToolStripMenuItem.Click
        DelBot()
    End Sub

    ''' <summary>
    ''' Function Open Settings Window
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdSETTING_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSETTING.Click
        frmSettings.Show()
    End Sub

    ''' <summary>
    ''' Function Run bot profile
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tsRUN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsRUN.Click
        ExecBot()
    End Sub

    ''' <summary>
    ''' Function Start Group
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tsRunGrp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsRunGrp.Click
        ExecGroup()
    End Sub

    ''' <summary>
    ''' Function Run Bot
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub RunSelectedBotToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RunSelectedBotToolStripMenuItem.Click
        ExecBot()
    End Sub


    ''' <summary>
    ''' Function Run entire Grooup
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub RunAllBotsInGroupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RunAllBotsInGroupToolStripMenuItem.Click
        ExecGroup()
    End Sub
#Region " Open File/Folder"
    ''' <summary>
    ''' Function Open File
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdConfOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConfOpen.Click
        ' With nothing selected the text is empty. The check is then made on the folder path
        ' itself, File.Exists is false, and nothing opens.
        OpenFile(lstCONF.Text, 0)
    End Sub

    ''' <summary>
    ''' Function Open File
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdOpenLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpenLog.Click
        OpenFile(lstLOG.Text, 1)
    End Sub

    ''' <summary>
    ''' Function Open Folder
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdConfOpenFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConfOpenFolder.Click
        OpenFolder(0)
    End Sub

    ''' <summary>
    ''' Function Open Folder
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdOpenLogFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpenLogFolder.Click
        OpenFolder(1)
    End Sub

    ''' <summary>
    ''' Function Filebrowse then a Messagebox, then Import Conf
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdImportConf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImportConf.Click
        ImportConf(Path_Openkore & BotFilesPath & txtName.Text & "\Config\")
    End Sub
    ''' <summary>
    ''' Function Open File
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub lstCONF_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstCONF.DoubleClick
        OpenFile(lstCONF.Text, 0)
    End Sub

    ''' <summary>
    ''' Function Open Logs
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub lstLOG_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstLOG.DoubleClick
        OpenFile(lstLOG.Text, 1)
    End Sub
#End Region

    ''' <summary>
    ''' Function Refresh Stats every second
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub stats_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stats.Tick
        ' The timer fires every 1000 ms, and it only reads stats while a bot is selected.
        If selt <> "" Then
            ReadStats(selt)
        End If
    End Sub

    ''' <summary>
    ''' Functions Refreshes Botlist on Group change
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmbGROUP_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGROUP.SelectedIndexChanged
        BotLister(cmbGROUP.Text)
    End Sub


    ''' <summary>
    ''' End stops the process at once, so form closing events do not run.
    ''' </summary>
    Private Sub cmdEXIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEXIT.Click
        End
    End Sub

    Private Sub tsAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsAbout.Click
        frmAbout.ShowDialog()
    End Sub
    ''' <summary>
    ''' Function Delete Group
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub GroupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupToolStripMenuItem.Click
        DelGroup()
    End Sub

#End Region

    Private Sub tsMAP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsMAP.Click
        ' The same viewer instance is reused every time. ReadStats checks its isShown before
        ' painting.
        MapViewer.Show()
    End Sub

#Region " Opens Folders and Files"
    ''' <summary>
    ''' Open specified log/conf/plugin file
    ''' </summary>
    ''' <param name="TFile"></param>
    ''' <param name="Where"></param>
    ''' <remarks>0 = Conf, 1 = Log, 2 = Plug</remarks>
    Private Sub OpenFile(ByVal TFile As String, ByVal Where As Integer)
        Select Case Where
            Case 0
                ' The path is built from the name box, not from selt. An unsaved name edit points
                ' at a folder that does not exist, and then nothing opens.
                If File.Exists(Path_Openkore & BotFilesPath & txtName.Text & "\Config\" & TFile) Then
                    ' The quotes keep a path containing spaces together as a single editor
                    ' argument.
                    Process.Start(Path_Editor, Chr(34) & Path_Openkore & BotFilesPath & txtName.Text & "\Config\" & TFile & Chr(34))
                End If
            Case 1
                If File.Exists(Path_Openkore & BotFilesPath & txtName.Text & "\Logs\" & TFile) Then
                    Process.Start(Path_Editor, Chr(34) & Path_Openkore & BotFilesPath & txtName.Text & "\Logs\" & TFile & Chr(34))
                End If
            Case 2
                If File.Exists(Path_Openkore & BotFilesPath & txtName.Text & "\Plugin\" & TFile) Then
                    Process.Start(Path_Editor, Chr(34) & Path_Openkore & BotFilesPath & txtName.Text & "\Plugin\" & TFile & Chr(34))
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Open folder
    ''' </summary>
    ''' <param name="where">CONF = 0, logs=1, plugins=2</param>
    ''' <remarks></remarks>
    Private Sub OpenFolder(ByVal where As Integer)
        Select Case where
            Case 0
                ' These paths come from the text boxes the user can edit, so each one is checked
                ' before Explorer is started. Quoted, the path reaches it whole, backslashes and
                ' spaces included.
                If Directory.Exists(txtPConf.Text) Then
                    Process.Start("explorer.exe", Chr(34) & txtPConf.Text & Chr(34))
                End If
            Case 1
                If Directory.Exists(txtPLog.Text) Then
                    Process.Start("explorer.exe", Chr(34) & txtPLog.Text & Chr(34))
                End If
            Case 2
                If Directory.Exists(txtPPlug.Text) Then
                    Process.Start("explorer.exe", Chr(34) & txtPPlug.Text & Chr(34))
                End If
        End Select
    End Sub
#End Region

#Region " Import Conf Files"
    ''' <summary>
    ''' Import Configuration Files
    ''' </summary>
    ''' <param name="RecieverPath">Folder where the files will be saved</param>
    ''' <remarks></remarks>
    Private Sub ImportConf(ByVal RecieverPath As String)

        ' Nothing is imported unless the bot's Config folder already exists.
        If Directory.Exists(RecieverPath) = True Then
            Dim src As String
            src = FolderBrowse("Import Configuration Files")

            Dim choice As Integer = AskUser("This will Overwrite the previous ones. Continue?", "Import Files from this Folder?")
            If choice = DialogResult.Yes Then
                CopyDirectory(src, RecieverPath, True)
            End If
        End If
    End Sub
#End Region

#Region "Running bot Checker"
    ''' <summary>
    ''' Function to run bot status checker
    ''' </summary>
    ''' <param name="selt"></param>
    ''' <remarks></remarks>
    Sub ReadStats(ByVal selt As String)
        ' Runs on load, on every selection and once a second from the stats timer, so it rereads
        ' the whole log each time. Any exception ends the read quietly and leaves the status
        ' fields as far as they got.
        Try
            Dim fiinfo = New DirectoryInfo(Path_Openkore & BotFilesPath & selt & "\Logs\")
            Dim finfo() As FileInfo = fiinfo.GetFiles
            Dim F As FileInfo

            txtProf.Text = selt
            ''Will get the log file, get text from it, current bot status, the bot name, the current map and position
            txtCname.Clear()
            grpStat.Text = "Last Bot Status: ---"
            ' Every .yml file in the Logs folder is scanned in the order GetFiles returns them.
            ' Values found in a later file replace those from an earlier one.
            For Each F In finfo
                If F.Extension = ".yml" Then
                    'read the last running log
                    Dim sr As New StreamReader(F.FullName)
                    Try

                        'Probe 
                        Dim line As String
                        Dim seglin As String
                        Dim map, x, y As String
                        While sr.EndOfStream = False
                            line = sr.ReadLine
                            seglin = SplitStr(line, ": ")

                            'Get the char name
                            If seglin = "charName" Then
                                txtCname.Text = SplitStr(line, ":", True).Trim
                                Continue While
                            End If

                            'Get status and end
                            If seglin = "connectionState" Then
                                grpStat.Text = "Last Bot Status: " & SplitStr(line, ":", True).Replace(Chr(34), "").Trim
                                ' A "not logged in" state stops reading this file. Any fieldName lines
                                ' after it are never reached, so the map keeps its previous picture.
                                If grpStat.Text = "Last Bot Status: not logged in" Then
                                    Exit While
                                Else
                                    Continue While
                                End If
                            End If

                            'Get map and pos info
                            If seglin = "fieldName" Then
                                ' This expects the two lines right after fieldName to hold x and then
                                ' y, in that order. Reordered keys would feed the wrong values into
                                ' PaintLocation.
                                map = SplitStr(line, ":", True).Trim
                                line = sr.ReadLine
                                x = SplitStr(line, ":", True).Trim
                                line = sr.ReadLine
                                y = SplitStr(line, ":", True).Trim
                                ' The field file is only read and painted while the map window is
                                ' showing. The "fields\" path is relative, so it resolves against the
                                ' process's current directory.
                                If MapViewer.isShown Then
                                    MapPrev.ReadFieldFile("fields\" & map & ".fld")
                                    MapViewer.pctMAP.Image = MapPrev.PaintLocation(x, y)
                                End If
                            End If
                        End While
                    Finally
                        sr.Close()
                    End Try
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
#End Region

End Class

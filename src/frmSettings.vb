' Edits the Openkore folder and text editor paths held by FileHelper. On load, the form copies
' them into its text boxes. On save, it rewrites the conf file as two INI-style sections and then
' calls FileHelper.ReadConf, so the shared values match the file.
Imports System.IO
Public Class frmSettings

    Private Sub frmSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtOpath.Text = FileHelper.Path_Openkore
        txtEditor.Text = FileHelper.Path_Editor
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' False overwrites the file rather than appending, so only these two keys remain.
        Dim output2 As New StreamWriter(FileHelper.conf_path, False)

        With output2
            .WriteLine("[Paths]")
            .WriteLine("Openkore Path=" & txtOpath.Text)
            .WriteLine("[Misc]")
            .WriteLine("Editor=" & txtEditor.Text)
        End With
        output2.Close()

        ' ReadConf runs after Close, so the new contents have been flushed to disk before they are
        ' read back.
        FileHelper.ReadConf()

        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        Dim folder As String = FileHelper.FolderBrowse("Browse for openkore folder")

        ' A result of one character or fewer leaves the current path unchanged. FileHelper appends
        ' names to the Openkore path directly, so it gets the separator the dialog leaves off.
        If folder.Length > 1 Then
            txtOpath.Text = folder.TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar
        End If
    End Sub

    Private Sub cmdBrowse2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse2.Click
        Dim File As String = FileHelper.FileBrowse("Browse for Text Editor", "Browse for Text Editor")

        ' Uses the same length guard as the folder browse; the editor path is stored as returned.
        If File.Length > 1 Then
            txtEditor.Text = File
        End If
    End Sub
End Class

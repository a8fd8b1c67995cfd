' Holds the shared paths and settings plus the file and string helpers used by the other modules.
' Database.NewProfile stores profile paths built from BotFilesPath and copies DefaultFilesPath
' through CopyDirectory, and BotCommander.StartBot joins stored paths onto Path_Openkore. ReadConf
' must run before code that depends on Path_Editor, UseIntegrated or a configured Path_Openkore,
' since until then those fields keep their initial values.
Imports System
Imports System.IO
Imports System.Windows.Forms
Module FileHelper
    ''' <summary>
    ''' The default ends with a separator; StartBot appends interface file names and relative
    ''' profile paths straight onto it, so a value set by ReadConf needs one too.
    ''' </summary>
    Public Path_Openkore As String = System.AppDomain.CurrentDomain.BaseDirectory
    Public Path_Editor As String
    Public conf_path As String = System.AppDomain.CurrentDomain.BaseDirectory & "BotOrganizer\Data\Settings.ini"
    Public Profiles_Path As String = System.AppDomain.CurrentDomain.BaseDirectory & "BotOrganizer\Profiles"
    Public Plugins_Path As String = System.AppDomain.CurrentDomain.BaseDirectory & "BotOrganizer\Openkore Plugins"
    Public SkinBtnPath As String = System.AppDomain.CurrentDomain.BaseDirectory & "BotOrganizer\SKIN\"
    Public SkinBtnPath_Toolbar As String = (System.AppDomain.CurrentDomain.BaseDirectory & "BotOrganizer\SKIN\Toolbar\").Replace("\"c, Path.DirectorySeparatorChar)
    Public UseIntegrated As Boolean
    ''' <summary>
    ''' Relative, unlike the other paths: NewProfile stores it in each profile row and StartBot
    ''' prefixes Path_Openkore when launching.
    ''' </summary>
    Public BotFilesPath As String = "BotOrganizer\Profiles\"
    Public DefaultFilesPath As String = System.AppDomain.CurrentDomain.BaseDirectory & "BotOrganizer\Profiles\Default"

    ''' <summary>
    ''' Copies files first, then recurses per subdirectory, so the tree is built top-down. Without
    ''' Overwrite existing destination files are kept, so repeating a copy only fills gaps. Only the
    ''' destination's parent must exist; when it does not, NewProfile gets
    ''' DirectoryNotFoundException and deletes its row.
    ''' </summary>
    Public Sub CopyDirectory( _
    ByVal SourcePath As String, _
    ByVal DestPath As String, _
    Optional ByVal Overwrite As Boolean = False _
  )

        Dim SourceDir As DirectoryInfo = New DirectoryInfo(SourcePath)
        Dim DestDir As DirectoryInfo = New DirectoryInfo(DestPath)

        ' the source directory must exist, otherwise throw an exception
        If SourceDir.Exists Then
            ' if destination SubDir's parent SubDir does not exist throw an exception
            If Not DestDir.Parent.Exists Then
                Throw New DirectoryNotFoundException _
                  ("Destination directory does not exist: " _
                    & DestDir.Parent.FullName)
            End If

            If Not DestDir.Exists Then
                DestDir.Create()
            End If

            ' get all files in SourceDir
            Dim sourceFile As FileInfo
            For Each sourceFile In SourceDir.GetFiles
                ' to overwrite or not to overwrite, that is the question...
                If Overwrite Then
                    sourceFile.CopyTo(Path.Combine(DestDir.FullName, _
                                                   sourceFile.Name), True)
                Else ' check if destination file exists, if it doesn't copy
                    ' file
                    If Not File.Exists(Path.Combine(DestDir.FullName, _
                                                    sourceFile.Name)) Then

                        sourceFile.CopyTo(Path.Combine(DestDir.FullName, _
                                                       sourceFile.Name), False)
                    End If
                End If
            Next

            Dim sourceSubDir As DirectoryInfo
            ' Call CopyDirectory() recursively for each subdirectory
            For Each sourceSubDir In SourceDir.GetDirectories
                CopyDirectory(sourceSubDir.FullName, _
                              Path.Combine(DestDir.FullName, _
                                           sourceSubDir.Name), Overwrite)
            Next
        Else
            Throw New DirectoryNotFoundException _
              ("Source directory does not exist: " & SourceDir.FullName)
        End If
    End Sub

    ''' <summary>
    ''' Returns the chosen folder, or the string "0" when the dialog is not confirmed, so callers
    ''' must compare with "0" rather than test for empty.
    ''' </summary>
    Public Function FolderBrowse(ByVal message As String) As String
        Dim dialog As New FolderBrowserDialog()
        With dialog
            .RootFolder = Environment.SpecialFolder.Desktop
            .SelectedPath = "c:\"
            .Description = message
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                Return .SelectedPath
            Else
                Return "0"
            End If
        End With
    End Function

    ''' <summary>
    ''' Same "0" result on cancel as FolderBrowse; only .exe files are offered.
    ''' </summary>
    Public Function FileBrowse(ByVal message As String, ByVal title As String) As String
        Dim dialog As New OpenFileDialog
        With dialog
            .Title = title
            .InitialDirectory = "c:\"
            .Filter = "Executable files (*.exe)|*.exe"
            .FilterIndex = 2
            .RestoreDirectory = True
        End With
        If dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Return dialog.FileName
        Else
            Return "0"
        End If
    End Function

    ''' <summary>
    ''' Reads key=value lines; the key before the first "=" is lowercased but not trimmed, so
    ''' "editor = x" matches nothing, and the value keeps everything after the first "=". A line
    ''' without "=" is its own key and value. A missing file throws before the Try; CBool throws on
    ''' a value it cannot convert, and Finally still closes the reader.
    ''' </summary>
    Public Sub ReadConf()
        Dim line As String

        Dim FileRead As New System.IO.StreamReader(conf_path)
        Try
            While FileRead.EndOfStream = False
                line = FileRead.ReadLine()
                Select Case SplitStr(line, "=", False).ToLower
                    Case "editor"
                        Path_Editor = SplitStr(line, "=", True)
                    Case "use integrated editor"
                        UseIntegrated = CBool(SplitStr(line, "=", True))
                    Case "openkore path"
                        Path_Openkore = SplitStr(line, "=", True)
                End Select
            End While
        Finally
            FileRead.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Cuts five fields, each from the remainder of the previous cut: "a:b,c:d:e-f" gives a, b, c,
    ''' d, e, each trimmed. When a delimiter is absent the whole remainder comes back on both sides,
    ''' so that field repeats.
    ''' </summary>
    Public Function ProcessData(ByVal Package As String) As String()
        Dim temp As String
        Dim text(5) As String
        temp = Package

        text(0) = Trim(SplitStr(temp, ":", False))
        temp = SplitStr(temp, ":", True)

        text(1) = Trim(SplitStr(temp, ",", False))
        temp = SplitStr(temp, ",", True)

        text(2) = Trim(SplitStr(temp, ":", False))
        temp = SplitStr(temp, ":", True)

        text(3) = Trim(SplitStr(temp, ":", False))
        temp = SplitStr(temp, ":", True)

        text(4) = Trim(SplitStr(temp, "-", False))

        Return text
    End Function

    ''' <summary>
    ''' InStr is 1-based: for "key=val" pos is 4, so the left part is Mid(1,3) = "key" and the right
    ''' part starts at 5, giving "val". With no match the whole input is returned for either side.
    ''' </summary>
    Public Function SplitStr(ByVal package As String, ByVal delim As String, Optional ByVal RetRight As Boolean = False) As String
        Dim pos As Integer
        pos = InStr(package, delim)
        If pos > 0 Then
            If RetRight = True Then
                SplitStr = Mid(package, pos + 1, package.Length)
            Else
                SplitStr = Mid(package, 1, pos - 1)
            End If
        Else
            SplitStr = package
        End If
    End Function
End Module

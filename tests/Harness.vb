<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Lays out the program folder the tests run in as the build leaves it, and answers the dialogs
''' that the code under test opens, so that no test waits for a click.
''' </summary>
Module Harness
    Public ReadOnly Base As String = ProgramFolder()

    ''' <summary>
    ''' The program folder's path ends with a separator, as the program expects, but under Mono the
    ''' test runner's domain has none: it is added before any of the program's modules reads it.
    ''' </summary>
    Private Function ProgramFolder() As String
        Dim setup As AppDomainSetup = GetType(AppDomain).GetProperty("SetupInformationNoCopy", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(AppDomain.CurrentDomain)
        If Not setup.ApplicationBase.EndsWith(IO.Path.DirectorySeparatorChar) Then setup.ApplicationBase &= IO.Path.DirectorySeparatorChar
        Return AppDomain.CurrentDomain.BaseDirectory
    End Function

    ''' <summary>
    ''' A fresh copy of the shipped database, only the Default profile, no stubs.log; the working
    ''' directory is the program folder, whose stand-ins are on PATH. The database is left closed.
    ''' </summary>
    Public Sub Reset()
        close_db()
        Environment.CurrentDirectory = Base
        Dim path As String = Environment.GetEnvironmentVariable("PATH")
        If Not path.StartsWith(Base) Then Environment.SetEnvironmentVariable("PATH", Base & IO.Path.PathSeparator & path)
        File.Copy(Base & "Shipped/BotProfiles.db", Base & "BotOrganizer/Data/BotProfiles.db", True)
        If Directory.Exists(Base & "BotOrganizer/Profiles") Then Directory.Delete(Base & "BotOrganizer/Profiles", True)
        For Each folder As String In {"Config", "Logs", "Plugin"}
            Directory.CreateDirectory(Base & "BotOrganizer/Profiles/Default/" & folder)
        Next
        File.Delete(Base & "stubs.log")
        Path_Openkore = Base
        conf_path = Base & "BotOrganizer\Data\Settings.ini"
    End Sub

    ''' <summary>Reset, then the database opened as frmMAIN's Load opens it.</summary>
    Public Sub ResetAndOpen()
        Reset()
        connect_db()
        SQLcommand = SQLconnect.CreateCommand
    End Sub

    ''' <summary>Reset, then the main window shown.</summary>
    Public Function ShowMain() As frmMAIN
        Reset()
        Return OpenMain()
    End Function

    ''' <summary>The main window shown, which connects and fills its lists.</summary>
    Public Function OpenMain() As frmMAIN
        close_db()
        Dim main As New frmMAIN
        main.Show()
        Return main
    End Function

    ''' <summary>
    ''' Runs action while a timer answers each modal dialog it opens with the next of answers.
    ''' Returns each dialog's message; a dialog past the answers is cancelled and still listed.
    ''' </summary>
    Public Function Answering(ByVal action As Action, ByVal ParamArray answers() As Action(Of Form)) As List(Of String)
        Dim seen As New List(Of String)
        Dim pending As New Queue(Of Action(Of Form))(answers)
        Dim timer As New Timer With {.Interval = 20}
        AddHandler timer.Tick, Sub()
                                   Dim dialog As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso f.DialogResult = DialogResult.None)
                                   If dialog Is Nothing Then Return
                                   seen.Add(MessageOf(dialog))
                                   If pending.Count = 0 Then
                                       dialog.DialogResult = DialogResult.Cancel
                                   Else
                                       pending.Dequeue()(dialog)
                                   End If
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return seen
    End Function

    ''' <summary>Mono's message box is a form that keeps its text in a field of its own.</summary>
    Private Function MessageOf(ByVal dialog As Form) As String
        Dim text As FieldInfo = dialog.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If text Is Nothing Then Return dialog.Text
        Return CStr(text.GetValue(dialog))
    End Function

    Public Function Press(ByVal result As DialogResult) As Action(Of Form)
        Return Sub(f) f.DialogResult = result
    End Function

    Public Function Prompt(ByVal name As String) As Action(Of Form)
        Return Sub(f)
                   DirectCast(f, frmPrompt).txtNAME.Text = name
                   DirectCast(f, frmPrompt).OK_Button.PerformClick()
               End Sub
    End Function

    ''' <summary>New > Bot Profile, named name, its message answered.</summary>
    Public Function AddBot(ByVal main As frmMAIN, ByVal name As String) As List(Of String)
        Return Answering(Sub() main.cmdNEW_BOT.PerformClick(), Prompt(name), Press(DialogResult.OK))
    End Function

    ''' <summary>New > Group, named name, a message answered.</summary>
    Public Function AddGroup(ByVal main As frmMAIN, ByVal name As String) As List(Of String)
        Return Answering(Sub() main.cmdNEW_GROUP.PerformClick(), Prompt(name), Press(DialogResult.OK))
    End Function

    ''' <summary>Selects the bot named name in the list, as a click on it does.</summary>
    Public Sub SelectBot(ByVal main As frmMAIN, ByVal name As String)
        main.lstBOTS.Items.Cast(Of ListViewItem).First(Function(i) i.Text = name).Selected = True
    End Sub

    ''' <summary>The lines the stand-ins wrote, waiting up to five seconds for count of them.</summary>
    Public Function StubLog(ByVal count As Integer) As String()
        Dim lines() As String = {}
        For tries As Integer = 1 To 50
            If File.Exists(Base & "stubs.log") Then lines = File.ReadAllLines(Base & "stubs.log")
            If lines.Length >= count Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Return lines
    End Function

    ''' <summary>Runs the program's own query and returns the first column of each row.</summary>
    Public Function Rows(ByVal sql As String) As List(Of String)
        Dim found As New List(Of String)
        Dim command As Data.SQLite.SQLiteCommand = SQLconnect.CreateCommand
        command.CommandText = sql
        Using reader As Data.SQLite.SQLiteDataReader = command.ExecuteReader
            While reader.Read
                found.Add(String.Join("|", Enumerable.Range(0, reader.FieldCount).Select(Function(i) CStr(reader.Item(i)))))
            End While
        End Using
        Return found
    End Function
End Module

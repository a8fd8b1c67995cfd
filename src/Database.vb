Imports System.Data
Imports System.Data.SQLite
Imports System.Linq
Imports System.Windows.Forms

Module Database

    ''' <summary>
    ''' One connection, command and reader are shared by the whole program. connect_db must run
    ''' before any query. Every function here reuses SQLcommand as it stands, so it must already
    ''' have been created from SQLconnect.
    ''' </summary>
    Public SQLconnect As New SQLiteConnection(), _
    SQLcommand As SQLiteCommand, _
    SQLreader As SQLiteDataReader

    Public Sub connect_db()
        ' Connection string for the sqlite database is located @ the current path
        ' AppDomain.CurrentDomain.BaseDirectory tells the full path
        SQLconnect.ConnectionString = "Data Source=" & System.AppDomain.CurrentDomain.BaseDirectory & "BotOrganizer\Data\BotProfiles.db;"

        'Open the connection
        SQLconnect.Open()
    End Sub

    Public Sub close_db()
        SQLconnect.Close()
    End Sub

    Function NewProfile(ByVal BotName As String) As Boolean
        Dim sucess As Boolean = False
        'The query that we going to execute
        SQLcommand.CommandText = "INSERT INTO BotProfiles VALUES (@BotName,'All',0,0,@Conf_Path,@Logs_Path,@Plug_Path)"
        ' Clearing drops parameters left by the previous query on the shared command.
        SQLcommand.Parameters.Clear()
        SQLcommand.Parameters.AddWithValue("@BotName", BotName)
        SQLcommand.Parameters.AddWithValue("@Conf_Path", BotFilesPath & BotName & "\Config")
        SQLcommand.Parameters.AddWithValue("@Logs_Path", BotFilesPath & BotName & "\Logs")
        SQLcommand.Parameters.AddWithValue("@Plug_Path", BotFilesPath & BotName & "\Plugin")

        ' Let's try to start it
        Try
            ' The row is inserted first, so a name the database rejects stops before any folder is
            ' copied. A failed copy removes the row again, so the name stays free, and its
            ' exception, not a SQLiteException, reaches the caller.
            SQLcommand.ExecuteNonQuery()
            Try
                FileHelper.CopyDirectory(DefaultFilesPath, Profiles_Path & "\" & BotName)
            Catch
                DeleteProfile(BotName)
                Throw
            End Try
            MsgBox("Bot Profile added!")
            sucess = True
        Catch ex As SQLiteException

            If ex.ErrorCode = SQLiteErrorCode.Constraint Then
                MsgBox("Name is already taken")
                sucess = False
            Else
                MsgBox(ex.Message)
            End If

        End Try
        Return sucess
    End Function

    ''' <summary>
    ''' Returns False on any database error. Only a constraint error shows a message.
    ''' </summary>
    Function NewGroup(ByVal BotGroup As String) As Boolean
        'The query that we going to execute
        SQLcommand.CommandText = "INSERT INTO BotGroups VALUES(@BotGroup)"
        SQLcommand.Parameters.Clear()
        SQLcommand.Parameters.AddWithValue("@BotGroup", BotGroup)

        ' Let's try to start it
        Try
            SQLcommand.ExecuteNonQuery()
            Return True
        Catch ex As SQLiteException

            If ex.ErrorCode = SQLiteErrorCode.Constraint Then
                MsgBox("Name is already taken")
                Return False
            End If
            Return False
        End Try
    End Function

    Function EditProfile(ByVal BotName As String, ByVal NewName As String, ByVal BotGroup As String, ByVal BotInterface As Integer, ByVal InHorde As Integer, ByVal Path_Conf As String, ByVal Path_Logs As String, ByVal Path_Plgn As String)
        'The query that we going to execute
        SQLcommand.CommandText = "UPDATE BotProfiles SET BotName=@NewName, BotGroup=@BotGroup, BotInterface=@BotInterface" & _
        ", InHorde=@InHorde, Conf_Path=@Conf_Path, Logs_Path=@Logs_Path, Plug_Path=@Plug_Path" & _
        " WHERE BotName=@BotName"
        SQLcommand.Parameters.Clear()
        SQLcommand.Parameters.AddWithValue("@NewName", NewName)
        SQLcommand.Parameters.AddWithValue("@BotGroup", BotGroup)
        SQLcommand.Parameters.AddWithValue("@BotInterface", BotInterface.ToString)
        SQLcommand.Parameters.AddWithValue("@InHorde", InHorde.ToString)
        SQLcommand.Parameters.AddWithValue("@Conf_Path", Path_Conf)
        SQLcommand.Parameters.AddWithValue("@Logs_Path", Path_Logs)
        SQLcommand.Parameters.AddWithValue("@Plug_Path", Path_Plgn)
        SQLcommand.Parameters.AddWithValue("@BotName", BotName)

        ' Let's try to start it
        Try
            SQLcommand.ExecuteNonQuery()
            Return True
        Catch ex As SQLiteException

            If ex.ErrorCode = SQLiteErrorCode.Constraint Then
                MsgBox("Name is already taken")
                Return False
            End If
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Moves every profile in BotGroup to NewGroup in one statement.
    ''' </summary>
    Function SetGroup(ByVal NewGroup As String, ByVal BotGroup As String)
        'The query that we going to execute
        SQLcommand.CommandText = "UPDATE BotProfiles SET BotGroup=@NewGroup WHERE BotGroup=@BotGroup"
        SQLcommand.Parameters.Clear()
        SQLcommand.Parameters.AddWithValue("@NewGroup", NewGroup)
        SQLcommand.Parameters.AddWithValue("@BotGroup", BotGroup)

        ' Let's try to start it
        Try
            SQLcommand.ExecuteNonQuery()
            Return True
        Catch ex As SQLiteException
            Return False
        End Try
    End Function

    Function DeleteProfile(ByVal BotName As String)
        'The query that we going to execute
        SQLcommand.CommandText = "DELETE FROM BotProfiles WHERE BotName=@BotName"
        SQLcommand.Parameters.Clear()
        SQLcommand.Parameters.AddWithValue("@BotName", BotName)

        ' Let's try to start it
        Try
            SQLcommand.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Only the BotGroups row is removed. Profiles keep their BotGroup value.
    ''' </summary>
    Function DeleteGroup(ByVal BotGroup As String)
        'The query that we going to execute
        SQLcommand.CommandText = "DELETE FROM BotGroups WHERE BotGroup=@BotGroup"
        SQLcommand.Parameters.Clear()
        SQLcommand.Parameters.AddWithValue("@BotGroup", BotGroup)

        ' Let's try to start it
        Try
            SQLcommand.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Module

Imports System
Imports System.Diagnostics
Module BotCommander

    ''' <summary>
    ''' Starts every profile that matches. With both arguments "ALL" only bots with InHorde=1 start,
    ''' and a group alone narrows that further. A named bot starts whatever its InHorde value. "all"
    ''' in any case counts as ALL.
    ''' </summary>
    Public Sub StartBot(Optional ByVal BotGroup As String = "ALL", Optional ByVal BotName As String = "ALL")
        Dim bot As New ProcessStartInfo

        ' A fresh command is made on each call, so parameters left on the shared command by the
        ' Database functions do not carry in.
        SQLcommand = SQLconnect.CreateCommand
        'If the group name is "ALL" then
        If BotGroup.ToUpper = "ALL" Then
            'if the bot name is also "ALL" then
            If BotName.ToUpper = "ALL" Then
                'Start all the bots in the system (that have not been archived)
                SQLcommand.CommandText = "Select * from BotProfiles where InHorde=1"
            Else
                'Start the specified bot
                SQLcommand.CommandText = "Select * from BotProfiles where BotName=@BotName"
                SQLcommand.Parameters.AddWithValue("@BotName", BotName)
            End If
        Else 'if the group name is not "ALL"
            If BotName.ToUpper = "ALL" Then
                'Start all the bots in the system from a specific group
                SQLcommand.CommandText = "Select * from BotProfiles where BotGroup=@BotGroup and InHorde=1"
                SQLcommand.Parameters.AddWithValue("@BotGroup", BotGroup)
            Else
                'both the group name and the bot name are specified
                SQLcommand.CommandText = "Select * from BotProfiles where BotName=@BotName and BotGroup=@BotGroup"
                SQLcommand.Parameters.AddWithValue("@BotName", BotName)
                SQLcommand.Parameters.AddWithValue("@BotGroup", BotGroup)
            End If
        End If


        SQLreader = SQLcommand.ExecuteReader()

        Try
            While (SQLreader.Read() = True)
                ' Stored paths are relative, so each is joined to Path_Openkore. Bot "Alpha" runs with
                ' --control="<base>BotOrganizer\Profiles\Alpha\Config".
                bot.FileName = FileHelper.Path_Openkore & NumToInterface(SQLreader.Item("BotInterface"))
                bot.Arguments = "--control=""" & FileHelper.Path_Openkore & SQLreader.Item("Conf_Path") & """ " & _
                "--logs=""" & FileHelper.Path_Openkore & SQLreader.Item("Logs_Path") & """ " & _
                "--plugins=""" & FileHelper.Path_Openkore & SQLreader.Item("Plug_Path") & """"
                bot.WindowStyle = ProcessWindowStyle.Normal
                Process.Start(bot)

            End While
        Finally
            SQLreader.Close()
        End Try
    End Sub
End Module

Namespace My

    ''' <summary>
    ''' The program has no Sub Main: the compiler's My.Application starts it and shows frmMAIN.
    ''' </summary>
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.BotOrganizer.frmMAIN
        End Sub
    End Class
End Namespace

''' <summary>
''' Dialog that asks for a new name. The caller sets mode before showing it to pick the title, and
''' reads NewName when DialogResult is OK.
''' </summary>
Public Class frmPrompt
    Public mode As Integer '0 means Profile, 1 means Group
    Public NewName As String

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        ' NewName is set only on OK, so after Cancel it keeps any earlier value.
        Me.NewName = txtNAME.Text
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmPrompt_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Any mode other than 0 gets the Group title.
        If mode = 0 Then
            Me.Text = "New Profile - Enter a name for the Profile"
        Else
            Me.Text = "New Group - Enter a name for the Group"
        End If
    End Sub
End Class

''' <summary>
''' A map window that is hidden when closed rather than disposed; isShown follows its visibility.
''' </summary>
Public Class frmMAP
    Public isShown As Boolean = False

    Private Sub frmMAP_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.VisibleChanged
        isShown = Me.Visible
    End Sub

    Private Sub frmMAP_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Cancelling the close keeps this instance for reuse.
        e.Cancel = True
        isShown = False
        Me.Hide()
    End Sub
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMAP
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pctMAP = New System.Windows.Forms.PictureBox()
        CType(Me.pctMAP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pctMAP
        '
        Me.pctMAP.BackColor = System.Drawing.Color.Black
        Me.pctMAP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pctMAP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pctMAP.Location = New System.Drawing.Point(0, 0)
        Me.pctMAP.Name = "pctMAP"
        Me.pctMAP.Size = New System.Drawing.Size(291, 313)
        Me.pctMAP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctMAP.TabIndex = 22
        Me.pctMAP.TabStop = False
        '
        'frmMAP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(291, 313)
        Me.Controls.Add(Me.pctMAP)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MaximizeBox = False
        Me.Name = "frmMAP"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Map Viewer"
        Me.TopMost = True
        CType(Me.pctMAP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pctMAP As System.Windows.Forms.PictureBox

End Class

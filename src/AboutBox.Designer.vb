<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AboutBox
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LBLname = New System.Windows.Forms.Label()
        Me.LBLversion = New System.Windows.Forms.Label()
        Me.BTNok = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LBLname
        '
        Me.LBLname.AutoSize = True
        Me.LBLname.Location = New System.Drawing.Point(20, 20)
        Me.LBLname.Name = "LBLname"
        Me.LBLname.TabIndex = 0
        '
        'LBLversion
        '
        Me.LBLversion.AutoSize = True
        Me.LBLversion.Location = New System.Drawing.Point(20, 50)
        Me.LBLversion.Name = "LBLversion"
        Me.LBLversion.TabIndex = 1
        '
        'BTNok
        '
        Me.BTNok.Location = New System.Drawing.Point(200, 90)
        Me.BTNok.Name = "BTNok"
        Me.BTNok.Size = New System.Drawing.Size(90, 28)
        Me.BTNok.TabIndex = 2
        Me.BTNok.Text = "&OK"
        Me.BTNok.UseVisualStyleBackColor = True
        '
        'AboutBox
        '
        Me.AcceptButton = Me.BTNok
        Me.ClientSize = New System.Drawing.Size(310, 135)
        Me.Controls.Add(Me.LBLname)
        Me.Controls.Add(Me.LBLversion)
        Me.Controls.Add(Me.BTNok)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AboutBox"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Info"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LBLname As System.Windows.Forms.Label
    Friend WithEvents LBLversion As System.Windows.Forms.Label
    Friend WithEvents BTNok As System.Windows.Forms.Button
End Class

''' <summary>
''' Shows the product name and a version line built from the assembly's major, minor and build
''' numbers when the box loads, such as "Version: V.2.5 (Build: 120)", and closes the box when OK is
''' clicked.
''' </summary>
Public Class AboutBox

    ' ========= Name und Version wie im Titel des Hauptfensters anzeigen ===================
    Private Sub AboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LBLname.Text = My.Application.Info.ProductName
        LBLversion.Text = "Version: V." & My.Application.Info.Version.Major.ToString & "." & _
                          My.Application.Info.Version.Minor.ToString & _
                          " (Build: " & My.Application.Info.Version.Build.ToString & ")"
    End Sub

    ' ========= Infobox schließen ==========================================================
    Private Sub BTNok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNok.Click
        Me.Close()
    End Sub

End Class

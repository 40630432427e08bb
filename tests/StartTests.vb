''' <summary>
''' Checks what the main form shows once started: its icon, the tree image list, the version title
''' and the drive tree's root. It also checks that the Info button opens an About box built from the
''' assembly version, which OK closes, and that Exit disposes the form.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub Start_LoadsResourcesTitleAndDriveTree()
        Using h As New Harness()
            Dim f = h.Form
            Assert.Equal(Drawing.Color.White.ToArgb(), f.Icon.ToBitmap().GetPixel(8, 8).ToArgb())
            Assert.Equal(5, f.TvIML.Images.Count)
            ' The image list holds five images, with Set.bmp as the fifth key.
            Assert.Equal("Set.bmp", f.TvIML.Images.Keys(4))
            Dim v = GetType(RenameTool).Assembly.GetName().Version
            Assert.StartsWith("Rename-Tool BETA V." & v.Major & "." & v.Minor & " (Build: " & v.Build & ")", f.Text)
            ' The first tree node carries / as its tag, the file system root.
            Assert.Equal("/", f.TVOrdner.Nodes(0).Tag)
            Assert.False(f.LBL_Daten_laden.Visible)
            ' The harness waits until BTNumbenennen is enabled, so this holds once start has
            ' finished.
            Assert.True(f.BTNumbenennen.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Info_ShowsVersionAndOkCloses()
        Using h As New Harness()
            h.Form.BTNinfo.PerformClick()
            Dim box = Application.OpenForms.OfType(Of AboutBox)().Single()
            Dim v = GetType(RenameTool).Assembly.GetName().Version
            Assert.Equal("Version: V." & v.Major & "." & v.Minor & " (Build: " & v.Build & ")", box.LBLversion.Text)
            Assert.Equal("Rename-Tool", box.LBLname.Text)
            box.BTNok.PerformClick()
            ' OK closes the box, and no About box remains open.
            Assert.Empty(Application.OpenForms.OfType(Of AboutBox)())
        End Using
    End Sub

    <Fact>
    Public Sub Exit_ClosesTheWindow()
        Using h As New Harness()
            h.Form.BTNexit.PerformClick()
            Assert.True(h.Form.IsDisposed)
        End Using
    End Sub
End Class

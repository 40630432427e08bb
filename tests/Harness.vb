Imports System.Collections.Generic
Imports System.Reflection

''' <summary>
''' Starts the main form as the program does, answers the message boxes that come up and records
''' their captions, and gives each test its own temporary folder.
''' </summary>
Friend Class Harness
    Implements IDisposable

    Public ReadOnly Form As RenameTool
    Public ReadOnly Captions As New List(Of String)
    ''' <summary>The messages of the boxes, read from Mono's MessageBoxForm.</summary>
    Public ReadOnly Texts As New List(Of String)
    Public ReadOnly Answers As New Queue(Of DialogResult)
    ''' <summary>The program's folder (its AppPath): where it keeps settings and update files.</summary>
    Public Shared ReadOnly ProgramDir As String = Path.GetDirectoryName(GetType(RenameTool).Assembly.Location)
    Public ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "rt-" & Guid.NewGuid().ToString("N"))
    Public RootNode As TreeNode
    Private WithEvents Ticker As New Timer With {.Interval = 50}

    Public Sub New()
        Directory.CreateDirectory(Root)
        Ticker.Start()
        Form = New RenameTool()
        Form.Show()
        ' Timer1 enables renaming at its third tick.
        Pump(Function() Form.BTNumbenennen.Enabled)
    End Sub

    Public Shared Sub Pump(done As Func(Of Boolean), Optional seconds As Integer = 10)
        Dim ende = Date.Now.AddSeconds(seconds)
        While Not done() AndAlso Date.Now < ende
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    Private Sub Ticker_Tick(sender As Object, e As EventArgs) Handles Ticker.Tick
        For Each box As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
            If box.GetType().Name.Contains("MessageBox") AndAlso box.DialogResult = DialogResult.None Then
                Captions.Add(box.Text)
                Texts.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box)))
                box.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.OK)
            End If
        Next
    End Sub

    ''' <summary>Creates a folder below Root holding the named (empty) files.</summary>
    Public Function NewFolder(name As String, ParamArray files() As String) As String
        Dim dir = Path.Combine(Root, name)
        Directory.CreateDirectory(dir)
        For Each f In files
            File.WriteAllText(Path.Combine(dir, f), "")
        Next
        Return dir
    End Function

    ''' <summary>
    ''' Chooses a folder below Root as the tree does: Root's node is expanded (Read_Directory) and
    ''' the folder's node selected.
    ''' </summary>
    Public Sub Choose(name As String)
        If RootNode Is Nothing Then
            RootNode = Form.TVOrdner.Nodes.Add(Path.GetFileName(Root))
            RootNode.Tag = Root
            ' A placeholder child gives the node its expand arrow, as TreeView() does for drives.
            RootNode.Nodes.Add("")
        End If
        RootNode.Collapse()
        RootNode.Expand()
        Dim node = RootNode.Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = name)
        Form.TVOrdner.SelectedNode = node
    End Sub

    Public Sub SelectFiles(ParamArray names() As String)
        For Each n In names
            Form.LBFiles.SetSelected(Form.LBFiles.Items.IndexOf(n), True)
        Next
    End Sub

    ''' <summary>The file names of a folder, sorted.</summary>
    Public Shared Function Names(folder As String) As String()
        Return Directory.GetFiles(folder).Select(Function(p) Path.GetFileName(p)).OrderBy(Function(n) n, StringComparer.Ordinal).ToArray()
    End Function

    ''' <summary>Raises a control's event as the mouse or the keyboard does, e.g. "OnLeave".</summary>
    Public Shared Sub Raise(c As Control, onEvent As String)
        GetType(Control).GetMethod(onEvent, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, {EventArgs.Empty})
    End Sub

    Public Shared Sub DoubleClick(c As Control)
        Raise(c, "OnDoubleClick")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Timer1.Stop()
        Form.Dispose()
        Ticker.Dispose()
        Application.DoEvents()
        If Directory.Exists(Root) Then Directory.Delete(Root, True)
    End Sub
End Class

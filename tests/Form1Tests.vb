' Each test runs on a thread of its own, so it gets the program's default instances
' (My.Forms is per thread) new, as at a start, and leaves none open.
Public Class Form1Tests

    ''' <summary>
    ''' Runs Body on a new STA thread, since Windows Forms, the clipboard and modal dialogs need a
    ''' single-threaded apartment, and SetApartmentState must come before Start. Because My.Forms is
    ''' per thread, the form it reads is created fresh there. Any exception is kept rather than left
    ''' to escape the thread, where it would end the process instead of failing the test. After Join
    ''' it is rethrown on the test's own thread.
    ''' </summary>
    Private Shared Sub OnUiThread(ByVal Body As Action(Of WindowsApplication4.Form1))
        Dim Failure As Exception = Nothing
        Dim T As New Threading.Thread(
            Sub()
                Try
                    ' Reading the default instance creates Form1 on this thread, and Show runs its
                    ' start-up code, so Body sees the form as a user would at launch.
                    Dim F As WindowsApplication4.Form1 = WindowsApplication4.My.MyProject.Forms.Form1
                    F.Show()
                    Body(F)
                Catch ex As Exception
                    Failure = ex
                End Try
                ' ToList takes a snapshot because disposing a form removes it from OpenForms,
                ' which would change the collection during the loop. This also disposes a Form2
                ' opened by the test, whether Body passed or failed.
                For Each O As Form In Application.OpenForms.Cast(Of Form).ToList()
                    O.Dispose()
                Next
            End Sub)
        T.SetApartmentState(Threading.ApartmentState.STA)
        T.Start()
        T.Join()
        ' Capture(...).Throw keeps the original stack trace, so the test reports the failing
        ' assertion inside Body rather than this line.
        If Failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(Failure).Throw()
    End Sub

    ' Calls one of Form1's private event handlers, as its control would.
    Private Shared Sub Raise(ByVal F As Object, ByVal Handler As String, ByVal e As EventArgs)
        ' The handlers are private, so they are looked up by name among non-public instance
        ' methods. The form itself is passed as sender. An unknown name makes GetMethod return
        ' Nothing, and the call then throws.
        F.GetType().GetMethod(Handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {F, e})
    End Sub

    ' The name under which Form1 keeps its settings.
    Private Shared Function AppName(ByVal F As Object) As String
        ' Reading the private field lets the settings tests use SaveSetting and GetSetting under
        ' exactly the key Form1 itself uses.
        Return F.GetType().GetField("AppName", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(F)
    End Function

    ' A new folder holding the given files; a name ending in / is a folder.
    Private Shared Function NewTree(ByVal ParamArray Names As String()) As String
        ' A random name under the temp folder gives each test an empty tree of its own. Names are
        ' created in the order given, so a folder must come before the files in it, e.g. "sub/"
        ' before "sub/c.txt".
        Dim Root As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Root)
        For Each N As String In Names
            If N.EndsWith("/") Then Directory.CreateDirectory(Path.Combine(Root, N)) Else File.WriteAllText(Path.Combine(Root, N), "")
        Next
        Return Root
    End Function

    ' Points the desktop's opener (stubs/xdg-open) at a new log; the function reads what it was asked to open.
    Private Shared Function OpenerLog() As Func(Of String)
        ' GetTempFileName creates the log empty, and each call starts a new log. The returned
        ' function therefore sees only what was opened after this call.
        Dim Log As String = Path.GetTempFileName()
        Environment.SetEnvironmentVariable("XDG_OPEN_LOG", Log)
        Return Function()
                   ' Polls up to 50 times, 100 ms apart, about five seconds in all, because the
                   ' opener may write after the handler has returned. After that it reads whatever
                   ' is there, so a missing open fails the assertion instead of hanging.
                   For A As Integer = 1 To 50
                       If File.ReadAllText(Log) <> "" Then Exit For
                       Threading.Thread.Sleep(100)
                   Next
                   Return File.ReadAllText(Log).TrimEnd(ChrW(10))
               End Function
    End Function

    ' Answers the next modal dialog as Enter would (the focused button, else the AcceptButton), after Prepare has seen it.
    Private Shared Sub AnswerNextDialog(ByVal Owner As Form, Optional ByVal Prepare As Action(Of Form) = Nothing)
        ' A Windows Forms timer ticks through this thread's message loop, which keeps running
        ' while a modal dialog blocks. This must be called before the action that opens the
        ' dialog, since that action doesn't return until the dialog closes.
        Dim T As New Timer With {.Interval = 200}
        AddHandler T.Tick,
            Sub()
                For Each O As Form In Application.OpenForms
                    If O.Modal AndAlso O IsNot Owner Then
                        ' The timer stops first, so a later tick can't answer a second dialog.
                        T.Stop()
                        If Prepare IsNot Nothing Then Prepare(O)
                        ' If the dialog has neither a focused button nor an AcceptButton, B stays
                        ' Nothing and PerformClick throws inside the tick.
                        Dim B As IButtonControl = TryCast(O.ActiveControl, IButtonControl)
                        If B Is Nothing Then B = O.AcceptButton
                        B.PerformClick()
                        Exit For
                    End If
                Next
            End Sub
        T.Start()
    End Sub

    Private Shared Function Items(ByVal LB As ListBox) As String()
        ' Ordinal sorting makes the assertions independent of search order and of CheckBox1's sort
        ' setting.
        Return LB.Items.Cast(Of String).OrderBy(Function(S) S, StringComparer.Ordinal).ToArray()
    End Function

    Private Shared ReadOnly Sep As String = Path.DirectorySeparatorChar

    <Fact>
    Public Sub StartShowsTheMainWindow()
        OnUiThread(
            Sub(F)
                ' The title is compared in full, including the sign built from ChrW(169).
                Assert.Equal("garnedor-mini-filefinder - " & ChrW(169) & " 2013/2015 M. Mustermann", F.Text)
                Assert.NotNull(F.Label4.Image)
                Assert.Equal(Environment.CurrentDirectory, F.DirListBox1.Path)
                Assert.Equal(F.DirListBox1.Path, F.TextBox1.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub BrowseFolders()
        OnUiThread(
            Sub(F)
                Dim Root As String = NewTree("sub/")
                ' Setting Path runs none of Form1's handlers, so the test raises them by hand. The
                ' last entry is the only subfolder, "sub"; the one above it is Root itself, and
                ' Enter on it opens it.
                F.DirListBox1.Path = Root
                F.DirListBox1.SelectedIndex = F.DirListBox1.Items.Count - 1
                Raise(F, "DirListBox1_Click", EventArgs.Empty)
                Assert.Equal(Path.Combine(Root, "sub"), F.TextBox1.Text)
                F.DirListBox1.SelectedIndex -= 1
                Raise(F, "DirListBox1_KeyDown", New KeyEventArgs(Keys.Enter))
                Assert.Equal(Root, F.TextBox1.Text)
                ' With no folder given to the drive list, the drive change puts the selected
                ' drive's root into the path box.
                Raise(F, "DriveListBox1_SelectedIndexChanged_1", EventArgs.Empty)
                Assert.Equal(F.DriveListBox1.SelectedItem, F.TextBox1.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub UnreadableDriveKeepsTheFolder()
        OnUiThread(
            Sub(F)
                Dim Root As String = NewTree()
                F.DirListBox1.Path = Root
                Dim Message As String = Nothing
                AnswerNextDialog(F, Sub(D) Message = D.Text)
                ' Selecting a new entry for a folder that doesn't exist raises the drive change.
                ' Reading that folder fails; the error dialog is answered and its caption is kept
                ' in Message, and the path box must still show Root.
                F.DriveListBox1.SelectedIndex = F.DriveListBox1.Items.Add(Path.Combine(Root, "gone"))
                Assert.NotNull(Message)
                Assert.Equal(Root, F.TextBox1.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub OpenTheFolder()
        OnUiThread(
            Sub(F)
                Dim Opened As Func(Of String) = OpenerLog()
                ' Two clicks at (0,0); the double-click handler hands the path box's folder to the
                ' opener.
                Raise(F, "DirListBox1_MouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
                Assert.Equal(F.TextBox1.Text, Opened())
            End Sub)
    End Sub

    <Fact>
    Public Sub FindFiles()
        OnUiThread(
            Sub(F)
                ' Only a.txt and sub/c.txt match *.txt, and b.log is left out. Entries are
                ' relative to the chosen folder, starting with "..".
                F.DirListBox1.Path = NewTree("a.txt", "b.log", "sub/", "sub/c.txt")
                F.ComboBox1.Text = "*.txt"
                F.Button1.PerformClick()
                Assert.Equal({".." & Sep & "sub\c.txt", "..\a.txt"}, Items(F.ListBox1))
                Assert.Equal("2", F.Label1.Text)
                ' With two entries both the copy and save buttons are enabled; see the 1 to 5000
                ' rule tested at the end.
                Assert.True(F.Button2.Enabled And F.Button5.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub ReadTheFolderStructure()
        OnUiThread(
            Sub(F)
                ' The folder whose name holds "$" is created but is absent from the expected list,
                ' so the structure listing must leave it out. Root itself isn't listed either.
                Dim Root As String = NewTree("sub/", "sub/deep/", "x$y/")
                F.DirListBox1.Path = Root
                F.RadioButton6.Checked = True
                F.Button1.PerformClick()
                Assert.Equal({Root & Sep & "sub\deep", Root & "\sub"}, Items(F.ListBox1))
                Assert.Equal("2", F.Label1.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub StopASearch()
        OnUiThread(
            Sub(F)
                F.DirListBox1.Path = NewTree("a.txt", "b.txt", "c.txt")
                ' The second click arrives through the search's DoEvents, as the user's would.
                AddHandler F.Label1.TextChanged, Sub() If F.Label1.Text = "1" Then F.Button1.PerformClick()
                F.Button1.PerformClick()
                Assert.Contains("Abbruch durch den Benutzer!", F.ListBox1.Items.Cast(Of String))
                Assert.Equal(3, F.ListBox1.Items.Count)
                Assert.Equal("Start", F.Button1.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub SwitchMode()
        OnUiThread(
            Sub(F)
                F.ListBox1.Items.Add("..\a.txt")
                ' Switching to folder-structure mode empties the list and hides the pattern box;
                ' switching back shows the box again.
                F.RadioButton6.Checked = True
                Assert.Empty(F.ListBox1.Items)
                Assert.False(F.ComboBox1.Visible)
                F.RadioButton5.Checked = True
                Assert.True(F.ComboBox1.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub ClearTheList()
        OnUiThread(
            Sub(F)
                F.ListBox1.Items.Add("..\a.txt")
                F.Label1.Text = "1"
                ' Clearing the list also blanks the counter and disables copying and saving.
                F.Button3.PerformClick()
                Assert.Empty(F.ListBox1.Items)
                Assert.Equal("", F.Label1.Text)
                Assert.False(F.Button2.Enabled Or F.Button5.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub CopyTheResults()
        OnUiThread(
            Sub(F)
                F.ListBox1.Items.AddRange({"..\a.txt", "..\b.txt"})
                F.Label1.Text = "2"
                F.Button2.PerformClick()
                ' The copied text is a header line, a "Path = " line, a date, one empty line and
                ' then the entries, all joined by CRLF.
                Dim Lines As String() = Clipboard.GetText().Split({vbCrLf}, StringSplitOptions.None)
                Assert.Equal("GARNEDOR-Mini-Filefinder", Lines(0))
                Assert.Equal("Path = " & F.DirListBox1.Path, Lines(1))
                Assert.True(IsDate(Lines(2)))
                Assert.Equal({"", "..\a.txt", "..\b.txt"}, Lines.Skip(3))
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveTheResults()
        OnUiThread(
            Sub(F)
                Dim Target As String = Path.Combine(NewTree("old.txt"), "old.txt")
                ' The old content is longer than the new one, so the exact comparison proves that
                ' saving replaces the whole file and leaves no tail behind.
                File.WriteAllText(Target, "older" & vbCrLf & "and longer" & vbCrLf & "content" & vbCrLf)
                F.ListBox1.Items.AddRange({"..\a.txt", "..\b.txt"})
                ' Button5_Click asks the save dialog for the name, then calls this.
                F.SaveListBoxLines(Target, F.ListBox1)
                Assert.Equal("..\a.txt" & vbCrLf & "..\b.txt" & vbCrLf, File.ReadAllText(Target))
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveTheResultsWithHeader()
        OnUiThread(
            Sub(F)
                Dim Target As String = Path.Combine(NewTree(), "list.txt")
                F.DirListBox1.Path = NewTree("a.txt")
                F.Button1.PerformClick()
                ' The name is preset and the dialog is answered as Enter would, so the save goes
                ' to Target. The saved file has a header, then an empty line, then the entries.
                F.SaveFileDialog1.FileName = Target
                AnswerNextDialog(F)
                F.SuchToolStripMenuItem.PerformClick()
                Assert.EndsWith(vbCrLf & vbCrLf & "..\a.txt", File.ReadAllText(Target))
                Assert.StartsWith("GARNEDOR-Mini-Filefinder" & vbCrLf & "Path = ", File.ReadAllText(Target))
            End Sub)
    End Sub

    <Fact>
    Public Sub CopyOneEntrysFullPath()
        OnUiThread(
            Sub(F)
                Dim Root As String = NewTree("a.txt", "sub/")
                F.DirListBox1.Path = Root
                F.Button1.PerformClick()
                ' A relative entry is copied with its ".." replaced by the chosen folder, e.g.
                ' "..\a.txt" becomes Root & "\a.txt". With nothing selected, the clipboard is left
                ' without text.
                F.ListBox1.SelectedIndex = 0
                F.ZeileKopierenToolStripMenuItem.PerformClick()
                Assert.Equal(Root & "\a.txt", Clipboard.GetText())
                F.ListBox1.SelectedIndex = -1
                F.ZeileKopierenToolStripMenuItem.PerformClick()
                Assert.False(Clipboard.ContainsText())
                ' A folder-structure entry is a full path already.
                F.RadioButton6.Checked = True
                F.Button1.PerformClick()
                F.ListBox1.SelectedIndex = 0
                F.ZeileKopierenToolStripMenuItem.PerformClick()
                Assert.Equal(Root & "\sub", Clipboard.GetText())
            End Sub)
    End Sub

    <Fact>
    Public Sub OpenOneEntry()
        OnUiThread(
            Sub(F)
                Dim Root As String = NewTree("sub/", "sub/b.txt")
                F.DirListBox1.Path = Root
                F.Button1.PerformClick()
                F.ListBox1.SelectedIndex = 0
                Dim Opened As Func(Of String) = OpenerLog()
                ' The opened path is the entry with its ".." replaced by Root.
                Raise(F, "ListBox1_MouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
                Assert.Equal(Root & Sep & "sub\b.txt", Opened())
                ' A folder-structure entry is a full path already.
                F.RadioButton6.Checked = True
                F.Button1.PerformClick()
                F.ListBox1.SelectedIndex = 0
                Opened = OpenerLog()
                Raise(F, "ListBox1_MouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
                Assert.Equal(Root & "\sub", Opened())
            End Sub)
    End Sub

    <Fact>
    Public Sub CompareTwoFolders()
        OnUiThread(
            Sub(F)
                Dim A As String = NewTree("a.txt")
                Dim B As String = NewTree("b.txt", "c.txt")
                F.DirListBox1.Path = A
                F.Button1.PerformClick()
                ' The comparison window takes the current result on its left side. Its yellow
                ' label marks the right side as the one the next search fills.
                F.MEN_InhalteVergleichen.PerformClick()
                Dim F2 As WindowsApplication4.Form2 = WindowsApplication4.My.MyProject.Forms.Form2
                Assert.Equal(A, F2.Label1.Text)
                Assert.Equal({"..\a.txt"}, Items(F2.ListBox1))
                Assert.Equal("1", F2.Label3.Text)
                Assert.Equal(Color.Yellow, F2.Label2.BackColor)
                Assert.NotEqual(Color.Yellow, F2.Label1.BackColor)

                F.DirListBox1.Path = B
                ' The second search fills the right side, and the yellow mark moves to the left.
                F.Button1.PerformClick()
                Assert.Equal(B, F2.Label2.Text)
                Assert.Equal(2, F2.ListBox2.Items.Count)
                Assert.Equal("2", F2.Label4.Text)
                Assert.Equal(Color.Yellow, F2.Label1.BackColor)

                F.DirListBox1.Path = A
                ' A third search fills the marked left side again, while the right side keeps B.
                F.Button1.PerformClick()
                Assert.Equal(A, F2.Label1.Text)
                Assert.Equal(B, F2.Label2.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub InfoBox()
        OnUiThread(
            Sub(F)
                ' The form's only RichTextBox is the info box. The button and F1 each toggle it,
                ' so two toggles bring back the state it had at start.
                Dim Info As RichTextBox = F.Controls.OfType(Of RichTextBox).Single()
                Dim Shown As Boolean = Info.Visible
                F.Btn_INfo.PerformClick()
                Assert.Equal(Not Shown, Info.Visible)
                Raise(F, "Form1_KeyDown", New KeyEventArgs(Keys.F1))
                Assert.Equal(Shown, Info.Visible)

                ' The state saved at the last close is restored at the next start (shown is the default).
                SaveSetting(AppName(F), "Help", "Visible", CStr(False))
                ' Assigning Nothing drops the default instance, so the next read builds a new
                ' Form1 that reads the saved setting as it starts.
                WindowsApplication4.My.MyProject.Forms.Form1 = Nothing
                WindowsApplication4.My.MyProject.Forms.Form1.Show()
                Assert.False(WindowsApplication4.My.MyProject.Forms.Form1.Controls.OfType(Of RichTextBox).Single().Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub ShortGuides()
        OnUiThread(
            Sub(F)
                Dim Guide As String = "Kurzanleitung zum FileFinder.pdf"
                ' The guide file is created in the current folder. Finally deletes it even when an
                ' assertion fails, so later tests see the menu without it.
                File.WriteAllText(Guide, "")
                Try
                    ' While the menu opens, it shows the guide entry for the file that exists and
                    ' hides the other one.
                    Raise(F, "ContextMenuStrip2_Opening", New ComponentModel.CancelEventArgs())
                    Assert.True(F.KurzAnleitung_02.Available)
                    Assert.False(F.Kurzanleitung_01.Available)
                    Dim Opened As Func(Of String) = OpenerLog()
                    F.KurzAnleitung_02.PerformClick()
                    Assert.Equal(Application.StartupPath & "\" & Guide, Opened())
                Finally
                    File.Delete(Guide)
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub Homepage()
        OnUiThread(
            Sub(F)
                Dim Opened As Func(Of String) = OpenerLog()
                ' Clicking the logo hands the homepage address to the opener.
                Raise(F, "Label4_Click", EventArgs.Empty)
                Assert.Equal("http://www.pc-magazin.de/", Opened())
            End Sub)
    End Sub

    <Fact>
    Public Sub Quit()
        OnUiThread(
            Sub(F)
                ' The info box is toggled first, so the check below compares against a state the
                ' test has changed.
                F.Btn_INfo.PerformClick()
                Dim Question As String = Nothing
                AnswerNextDialog(F, Sub(D) Question = D.Text)
                ' The focused button of the "Programmende" question is taken as the answer. The
                ' window stays visible afterwards, so that answer keeps the program open.
                F.BeendenToolStripMenuItem.PerformClick()
                Assert.Equal("Programmende", Question)
                Assert.True(F.Visible)
                ' Closing, even when answered No, saves the info box's state.
                Assert.Equal(CStr(F.Controls.OfType(Of RichTextBox).Single().Visible), GetSetting(AppName(F), "Help", "Visible"))
            End Sub)
    End Sub

    <Fact>
    Public Sub PathComplete_AddsAMissingBackslash()
        OnUiThread(
            Sub(F)
                ' A backslash is appended only when the path doesn't already end in one.
                Assert.Equal("C:\Daten\", F.PathComplete("C:\Daten"))
                Assert.Equal("C:\", F.PathComplete("C:\"))
            End Sub)
    End Sub

    <Fact>
    Public Sub CopyButton_OnlyFor1To5000Entries()
        OnUiThread(
            Sub(F)
                ' Changing the counter alone sets the buttons. Copying needs 1 to 5000 entries;
                ' saving needs at least one. At 5001 only saving stays enabled, and at 0 both are
                ' off.
                F.Label1.Text = "5000"
                Assert.True(F.Button2.Enabled)
                F.Label1.Text = "5001"
                Assert.False(F.Button2.Enabled)
                Assert.True(F.Button5.Enabled)
                F.Label1.Text = "0"
                Assert.False(F.Button2.Enabled Or F.Button5.Enabled)

                ' A finished search keeps the rule (unsorted, which fills the list faster).
                F.CheckBox1.Checked = False
                ' The search over 5001 files sets the counter through the same path, giving the
                ' same result as setting it by hand.
                F.DirListBox1.Path = NewTree(Enumerable.Range(0, 5001).Select(Function(N) N & ".txt").ToArray())
                F.Button1.PerformClick()
                Assert.Equal("5001", F.Label1.Text)
                Assert.False(F.Button2.Enabled)
                Assert.True(F.Button5.Enabled)
            End Sub)
    End Sub

End Class

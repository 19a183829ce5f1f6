' Searches the current folder, the current drive, all fixed drives or all drives, either for files
' matching a pattern or for folder names, and lists the hits in ListBox1 while Label1 shows a
' running count. Button1 both starts and stops a search. The recursive FindFiles and FindDirs call
' DoEvents after each item, so a second click can run during the search and set the shared bCancel
' flag that every level checks. TextBox1 holds the search root, and changing it clears the results
' because file hits are stored relative to it and turned back into full paths when opened or
' copied. Results can be copied, saved as text or passed to Form2, and a help box built in code
' covers the form until F1 or the info button hides it.
Imports System.IO


Public Class Form1

    ''' <summary>
    ''' Stop flag shared by Button1_Click, SuchenWo and the recursive searches; False only while a
    ''' search runs, so a Stop click handled inside DoEvents ends every loop level.
    ''' </summary>
    Dim bCancel As Boolean
    ''' <summary>
    ''' Running hit count kept across all recursive calls; SuchenWo resets it to 0 before each
    ''' search.
    ''' </summary>
    Dim Anz As Long

    ''' <summary>
    ''' File name picked in the last save dialog of the list-saving menu item.
    ''' </summary>
    Dim FN As String
    Dim Caption As String

    ''' <summary>
    ''' Help box created in code rather than the designer; declared WithEvents so TB1_LinkClicked
    ''' receives its link clicks.
    ''' </summary>
    Private WithEvents Tb1 As New RichTextBox
    ''' <summary>
    ''' Key under which SaveSetting and GetSetting store the help box visibility between runs.
    ''' </summary>
    Dim AppName As String = My.Application.Info.AssemblyName

    '****************************************************************************
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' DefaultButton2 makes No the default answer, so pressing Enter does not end the program.
        Dim Answer As Microsoft.VisualBasic.MsgBoxResult = MsgBox("Programm " & vbCrLf & Caption.ToUpper & _
                      vbCrLf & "beenden?", _
                      MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, _
                      "Programmende")

        If Answer = MsgBoxResult.No Then
            e.Cancel = True
        End If

        ' The help box state is stored even when the close is cancelled above, and Form1_Load
        ' reads it back.
        SaveSetting(AppName, "Help", "Visible", CStr(Tb1.Visible))

    End Sub

    '****************************************************************************
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        With Me
            .Left = 0
            ' Places the form at the left edge, vertically centred on the screen.
            .Top = (My.Computer.Screen.Bounds.Height - .Height) / 2
        End With

        Caption = "garnedor-mini-filefinder"
        Me.Text = Caption & " - " & Chr(169) & " 2013/2015 M. Mustermann"

        DriveListBox1.Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right
        Panel2.Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right

        DirListBox1.Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right Or AnchorStyles.Bottom

        ComboBox1.Anchor = AnchorStyles.Left Or AnchorStyles.Top
        Button1.Anchor = AnchorStyles.Right
        Button2.Anchor = AnchorStyles.Left Or AnchorStyles.Bottom
        Button3.Anchor = AnchorStyles.Left Or AnchorStyles.Top
        Button5.Anchor = AnchorStyles.Left Or AnchorStyles.Bottom

        ListBox1.Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right Or AnchorStyles.Bottom
        TextBox1.Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right

        ' The designer size becomes the smallest allowed size, so the anchored controls never
        ' overlap when resizing.
        Me.MinimumSize = Me.Size

        RadioButton1.Checked = True
        ContextMenuStrip1.Enabled = False

        Me.Label1.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        Me.Label2.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right

        Tooltips()

        CreateInfoBox()

        ' The registry string "True" or "False" is converted to Boolean; with no stored value the
        ' help box starts visible.
        Tb1.Visible = GetSetting(AppName, "Help", "Visible", CStr(True))
        ' Docking to fill replaces the bounds that CreateInfoBox calculated, so the help box
        ' covers the whole client area.
        Tb1.Dock = DockStyle.Fill

        ' The guide files are checked by relative name, which resolves against the process's
        ' current directory.
        ContextMenuStrip2.Visible = _
            System.IO.File.Exists("Kurzanleitung zum FileFinder.pdf") _
            Or System.IO.File.Exists("Kurzanleitung für WordPress.pdf")

    End Sub

    '****************************************************************************
    Sub Tooltips()

        With ToolTip1

            .SetToolTip(DriveListBox1, "Laufwerk auswählen")
            .SetToolTip(DirListBox1, "Ordner auswählen")

            .SetToolTip(RadioButton1, "Im aktuellen Ordner suchen")
            .SetToolTip(RadioButton2, "Im aktuellen Laufwerk suchen.")
            .SetToolTip(RadioButton3, "Festplatten durchsuchen.")
            .SetToolTip(RadioButton4, "Alle Laufwerke durchsuchen.")

            .SetToolTip(RadioButton5, "Nach Dateien suchen.")
            .SetToolTip(RadioButton6, "Ordnerstruktur einlesen.")

            .SetToolTip(ComboBox1, "Hier können Sie " & vbCrLf & "für die Dateisuche ein Muster vorgeben!" & vbCrLf & "* und ? sind zulässig.")
            .SetToolTip(Button1, "Aktion ausführen.")
            .SetToolTip(Button2, "Das Ergebnis der Suche in Clipboard speichern.")

            .SetToolTip(Button3, "Liste für neue Suche leeren.")
            .SetToolTip(Button5, "Das Ergebnis der Suche speichern.")

            .SetToolTip(Label1, "Anzahl der gefundenen Elemente..")
            .SetToolTip(TextBox1, "Aktueller Pfad")

            .SetToolTip(Label4, "Homepage von PC-Magazin")

            .SetToolTip(Panel2, "Files oder Directories wählen")

            If System.IO.File.Exists("Kurzanleitung zum FileFinder.pdf") _
                Or System.IO.File.Exists("Kurzanleitung für WordPress.pdf") Then

                .SetToolTip(Btn_INfo, "Linke Maustaste: Kurzinfo" & vbCrLf & _
                    "Rechte Maustaste: Menü für Kurzanleitungen")
            Else
                .SetToolTip(Btn_INfo, "Linke Maustaste: Kurzinfo")
            End If

        End With

    End Sub


    '****************************************************************************
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' The caption doubles as the state: "Start" means idle, "Stop" means a search is running.
        If Button1.Text = "Start" Then
            Button1.Text = "Stop"
            ' Refresh repaints at once, because the search runs on the UI thread and the caption
            ' would otherwise not update until it ends.
            Button1.Refresh()

            bCancel = False

            Me.Cursor = Cursors.WaitCursor
            ListBox1.Items.Clear()

            SuchenWo()

            ListBox1.Visible = True

            ' Copying to the clipboard is allowed only for 1 to 5000 hits; Val of an empty label
            ' gives 0, which disables both buttons.
            Button2.Enabled = Val(Label1.Text) > 0 AndAlso Val(Label1.Text) <= 5000
            Button5.Enabled = Val(Label1.Text) > 0
            Me.Cursor = Cursors.Default

            Button1.Text = "Start"
            Button1.Refresh()

            Form2_Fuellen()

            ' Leaves the flag set after the search, so any search routine entered outside a
            ' started search returns at once.
            bCancel = True

        Else
            ' Usually reached through DoEvents while the first Button1_Click is still inside
            ' SuchenWo; setting bCancel makes the searches unwind, and that outer call then
            ' finishes its own steps.
            Button1.Text = "Start"
            Button1.Refresh()
            bCancel = True
            ListBox1.Visible = True
        End If

        ContextMenuStrip1.Enabled = ListBox1.Items.Count > 0

    End Sub

    '****************************************************************************
    Sub Form2_Fuellen()

        ' Fills Form2 only while it is open; a yellow Label1 selects the first list pair (Label1,
        ' ListBox1, Label3), otherwise the second pair (Label2, ListBox2, Label4) is filled.
        With Form2

            If .Visible Then
                If .Label1.BackColor = Color.Yellow Then
                    .Label1.Text = TextBox1.Text
                    .ListBox1.Items.Clear()
                    .ListBox1.Items.AddRange(ListBox1.Items)
                    .Label3.Text = .ListBox1.Items.Count
                    ' Focus then moves to the other pair's label.
                    .Label2.Focus()

                Else
                    .Label2.Text = TextBox1.Text
                    .ListBox2.Items.Clear()
                    .ListBox2.Items.AddRange(ListBox1.Items)
                    .Label4.Text = .ListBox2.Items.Count
                    .Label1.Focus()

                End If

            End If

        End With

    End Sub


    '****************************************************************************
    Sub SuchenWo()

        Anz = 0
        Label1.Text = Anz.ToString
        Label1.Refresh()
        Dim d As IO.DriveInfo
        Dim d0 As IO.DriveInfo

        ' Select Case True runs the first case whose condition is True; RadioButton5 means file
        ' search, otherwise folder names are listed.
        Select Case True

            Case RadioButton5.Checked      '###################### Files

                Select Case True

                    ' For the current folder or drive, TextBox1 already holds the root path,
                    ' written by RadioButton1_CheckedChanged or the drive list handler.
                    Case RadioButton1.Checked, RadioButton2.Checked

                        FindFiles(TextBox1.Text, ListBox1, ComboBox1.Text, True)

                    Case Else               'anderes Laufwerk

                        For Each d In My.Computer.FileSystem.Drives

                            ' Keeps the UI responsive between drives so a Stop click can be
                            ' processed.
                            My.Application.DoEvents()

                            Select Case True

                                Case RadioButton3.Checked     'Harddisks

                                    If d.DriveType = DriveType.Fixed Then
                                        ' FindFiles with True walks the whole tree of each drive.
                                        FindFiles(d.Name, ListBox1, ComboBox1.Text, True)
                                    End If

                                Case Else         'alle Laufwerke

                                    FindFiles(d.Name, ListBox1, ComboBox1.Text, True)

                            End Select

                            ' Stops after the drive during which Stop was clicked, instead of
                            ' starting on the next drive.
                            If bCancel Then Exit For

                        Next

                End Select

            Case Else            '####################### Path only

                Select Case True

                    Case RadioButton1.Checked, RadioButton2.Checked

                        FindDirs(TextBox1.Text, ListBox1, True)

                    Case Else               'anderes Laufwerk


                        For Each d0 In My.Computer.FileSystem.Drives

                            My.Application.DoEvents()

                            Select Case True

                                Case RadioButton3.Checked     'Harddisks

                                    If d0.DriveType = DriveType.Fixed Then
                                        FindDirs(d0.Name, ListBox1, True)
                                    End If

                                Case Else         'alle Laufwerke

                                    FindDirs(d0.Name, ListBox1, True)

                            End Select


                            ' Same early exit between drives as in the file search branch.
                            If bCancel Then Exit For
                        Next

                End Select

        End Select

    End Sub


    '****************************************************************************
    Private Sub FindFiles(ByVal Path As String, ByVal LB As System.Windows.Forms.ListBox, _
        Optional ByVal Ext As String = "*.*", Optional ByVal IncludeSubDirs As Boolean = False)

        ' Each recursion level checks the flag on entry, so after Stop the remaining subfolders
        ' return without reading the disk.
        If bCancel Then Exit Sub

        Dim Files As IO.FileInfo()

        Dim SubDir As IO.DirectoryInfo
        Dim FS As IO.DirectoryInfo

        Dim A As Integer

        ' The list stays hidden while it fills, which saves a redraw per item; Button1_Click shows
        ' it again after SuchenWo.
        LB.Visible = False

        FS = New IO.DirectoryInfo(Path)

        Try
            ' Only this folder's own files are read here; the subfolders are handled by the
            ' recursion below, so each file appears once.
            Files = FS.GetFiles(Ext, IO.SearchOption.TopDirectoryOnly)

            For A = 0 To Files.Length - 1
                ' The root in TextBox1 is replaced by "..": root "C:\Daten", folder
                ' "C:\Daten\Bilder" and file a.jpg give "..\Bilder\a.jpg". Drive searches keep
                ' full paths, because TextBox1 then holds a description rather than a path.
                LB.Items.Add(Path.Replace(TextBox1.Text, "..") & "\" & Files(A).Name)
                My.Application.DoEvents()
                If bCancel Then
                    ' The cancel message is added after the file that was listed just before Stop
                    ' was noticed.
                    LB.Items.Add("Abbruch durch den Benutzer!")
                    Exit For
                End If

                Anz += 1
                Label1.Text = Anz.ToString
                Label1.Refresh()
            Next A

        Catch ex As Exception
        End Try

        If IncludeSubDirs Then
            Try
                ' Depth first: all files of a folder come before those of its subfolders, and each
                ' subfolder is finished before the next one starts.
                For Each SubDir In FS.GetDirectories
                    'Rekursion
                    FindFiles(SubDir.FullName, LB, Ext, True)
                    My.Application.DoEvents()
                    If bCancel Then Exit For
                Next SubDir

            Catch ex As Exception
            End Try
        End If

        FS = Nothing

    End Sub


    '****************************************************************************
    Private Sub FindDirs(ByVal Path As String, ByVal LB As System.Windows.Forms.ListBox, _
                Optional ByVal IncludeSubDirs As Boolean = True)

        ' Same entry check as in FindFiles, so cancelled recursion unwinds at once.
        If bCancel Then Exit Sub

        Dim SubDir As IO.DirectoryInfo
        Dim FS As IO.DirectoryInfo
        Dim A As Integer

        Dim LevelArray As IO.DirectoryInfo()

        FS = New IO.DirectoryInfo(Path)

        Try
            ' One level is listed first, then the recursion below descends, so a folder's direct
            ' children appear together before any grandchildren.
            LevelArray = FS.GetDirectories

            For A = 0 To LevelArray.Length - 1

                ' ohne System- und Filerecovery-Ordner:
                If InStr(LevelArray(A).Name, "$") = 0 Then

                    ' Entries are full paths: Path "C:\Daten" and folder Bilder give
                    ' "C:\Daten\Bilder", and "C:\" stays without a doubled backslash.
                    LB.Items.Add(PathComplete(Path) & LevelArray(A).Name)

                    Anz += 1

                    My.Application.DoEvents()
                    If bCancel Then
                        LB.Items.Add("Abbruch durch den Benutzer!")
                        Exit For
                    End If
                    Label1.Text = Anz.ToString
                    Label1.Refresh()

                    If bCancel Then Exit Sub
                End If

            Next A


        Catch ex As Exception
        End Try

        If IncludeSubDirs Then
            Try
                ' Errors while reading a level are swallowed just as in FindFiles, so unreadable
                ' folders add nothing.
                For Each SubDir In FS.GetDirectories
                    'Rekursion
                    FindDirs(SubDir.FullName, LB, True)

                    My.Application.DoEvents()
                    If bCancel Then Exit For
                Next SubDir

            Catch ex As Exception
            End Try
        End If

        FS = Nothing
    End Sub

    '****************************************************************************
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' The text holds a header with the path and time, then one line per hit.
        Clipboard.Clear()
        Clipboard.SetText(ListBoxItemsToText())

    End Sub


    '****************************************************************************
    Sub SaveText(ByVal D As String, ByVal Tx As String)

        ' FreeFile returns an unused file number for the FileOpen, FilePut and FileClose calls.
        Dim l As Integer = FreeFile()

        Try
            ' An existing file is deleted first so that no older, longer content remains after the
            ' new text; any error is ignored.
            If IO.File.Exists(D) Then Kill(D)
            FileOpen(l, D, OpenMode.Binary)
            FilePut(l, Tx)

            FileClose(l)

        Catch

        End Try

    End Sub

    '****************************************************************************
    Sub SaveListBoxLines(ByVal D As String, ByVal LB As System.Windows.Forms.ListBox)

        Try
            ' Deleting first matters because each line below is appended to the file.
            If IO.File.Exists(D) Then Kill(D)

            Me.Cursor = Cursors.WaitCursor

            Dim S As String

            For Each S In LB.Items
                ' Each item is appended with a CRLF, so the file holds only the hits, without the
                ' header that ListBoxItemsToText adds.
                My.Computer.FileSystem.WriteAllText(D, S & vbCrLf, True)
            Next

            Me.Cursor = Cursors.Default

        Catch ex As Exception
            ' Errors are shown using Err.Description, which Visual Basic fills from the caught
            ' exception.
            MsgBox(Err.Description)
        End Try

    End Sub


    '****************************************************************************
    Function ListBoxItemsToText() As String

        Dim T As String = ""

        Dim S As String

        Dim LB As ListBox = ListBox1

        With LB

            T = "GARNEDOR-Mini-Filefinder"

            T = T & vbCrLf
            ' The header takes the path from DirListBox1, not from TextBox1, so it shows the
            ' selected folder even after a drive-wide search.
            T = T & "Path = " & DirListBox1.Path & vbCrLf

            T = T & Now() & vbCrLf

            For Each S In LB.Items

                ' T is never empty here, so every item starts on a new line; since the date line
                ' already ends with CRLF, a blank line separates header and hits.
                If T <> "" Then T = T & vbCrLf
                T = T & S

            Next

        End With

        Return T

    End Function

    '****************************************************************************
    Private Sub DriveListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        DirListBox1.Path = DriveListBox1.Drive

    End Sub

    '****************************************************************************
    Private Sub DriveListBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DriveListBox1.Click

        ' Navigates the folder list to its selected entry.
        DirListBox1.Path = DirListBox1.DirList(DirListBox1.DirListIndex)

    End Sub

    '****************************************************************************
    Private Sub DriveListBox1_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DriveListBox1.SelectedIndexChanged

        ' The previous folder is kept so the drive list can be reset if the new drive cannot be
        ' opened.
        Dim T As String = DirListBox1.Path

        Try
            DirListBox1.Path = DriveListBox1.Drive
            If RadioButton2.Checked Then
                ' The drive letter and the colon from the Drive string, and a backslash for the root.
                TextBox1.Text = DriveListBox1.Drive.Substring(0, 2) & "\"
            End If
        Catch ex As Exception
            ' Typically a drive without a ready medium; the message is shown and the drive list is
            ' set back from the saved folder path.
            MsgBox(ex.Message)
            DriveListBox1.Drive = T
        End Try
    End Sub

    '****************************************************************************
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged, RadioButton2.CheckedChanged, RadioButton1.CheckedChanged, RadioButton4.CheckedChanged

        ' The folder list is shown only for the current folder scope, the only one that searches
        ' its path.
        DirListBox1.Visible = RadioButton1.Checked

        ' The handler runs for the button being cleared and for the one being checked; the Select
        ' always writes the text of the checked one.
        Select Case True

            Case RadioButton1.Checked
                TextBox1.Text = DirListBox1.Path

            Case RadioButton2.Checked
                TextBox1.Text = DriveListBox1.Drive.Substring(0, 2) & "\"

            Case RadioButton3.Checked
                ' For all fixed drives and all drives, TextBox1 gets a description, not a path;
                ' SuchenWo does not read it in those cases.
                TextBox1.Text = "Festplatten"

            Case RadioButton4.Checked
                TextBox1.Text = "Alle Laufwerke"


        End Select

    End Sub

    '****************************************************************************
    Private Sub DirListBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DirListBox1.Click

        Try
            ' Entering the selected folder also changes TextBox1 through
            ' DirListBox1_SelectedIndexChanged_1, which in turn clears the results.
            DirListBox1.Path = DirListBox1.DirList(DirListBox1.DirListIndex)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    '****************************************************************************
    Private Sub DirListBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DirListBox1.KeyDown

        If e.KeyCode = Keys.Enter Then

            DirListBox1.Path = DirListBox1.DirList(DirListBox1.DirListIndex)

        End If

    End Sub

    '****************************************************************************
    Private Sub DirListBox1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DirListBox1.MouseDoubleClick

        ' Opens the folder shown in TextBox1 with the system's default handler.
        OpenDocument(Me.TextBox1.Text)

    End Sub

    '****************************************************************************
    Private Sub DirListBox1_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DirListBox1.SelectedIndexChanged

        ' Chain: this write raises TextBox1_TextChanged, which clears the list and Label1, and
        ' Label1_TextChanged then disables the copy and save buttons.
        TextBox1.Text = DirListBox1.Path

    End Sub

    '****************************************************************************
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        ' Clearing Label1 would disable both buttons through Label1_TextChanged as well; they are
        ' disabled here directly.
        ListBox1.Items.Clear()
        Label1.Text = ""
        Button2.Enabled = False
        Button5.Enabled = False

    End Sub

    '****************************************************************************
    Private Sub Form1_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize

    End Sub

    '****************************************************************************
    Private Sub ListBox1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListBox1.DragDrop

    End Sub

    '****************************************************************************
    Private Sub ListBox1_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListBox1.DragOver

    End Sub

    '****************************************************************************
    Private Sub ListBox1_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseDoubleClick
        If ListBox1.SelectedItem Is Nothing Then Exit Sub

        ' Example: TextBox1 "C:\Daten" and entry "..\Bilder\a.jpg" give "C:\Daten\Bilder\a.jpg".
        ' Entries that are full paths already (folder structure, drive searches) are taken as they are.
        Dim D As String = If(IO.Path.IsPathRooted(ListBox1.SelectedItem), ListBox1.SelectedItem, TextBox1.Text & ListBox1.SelectedItem.replace("..", ""))

        ' Failures such as a missing file or no program registered for it are shown with the path
        ' that was tried.
        Try
            OpenDocument(D)
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & D, , " Fehler")
        End Try

    End Sub

    '****************************************************************************
    Private Sub ListBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseMove

    End Sub

    '****************************************************************************
    Public Function IndexUnderCursor(ByVal sender As System.Windows.Forms.ListBox, ByVal e As System.Windows.Forms.MouseEventArgs) As Integer
        Dim pt As System.Drawing.Point
        pt.X = e.X
        pt.Y = e.Y
        ' IndexFromPoint returns ListBox.NoMatches (-1) when no item lies under the point.
        Return sender.IndexFromPoint(pt)
    End Function

    '****************************************************************************
    Private Sub ZeileKopierenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZeileKopierenToolStripMenuItem.Click
        ' The clipboard is cleared before the selection check, so with nothing selected it ends up
        ' empty.
        Clipboard.Clear()
        If ListBox1.SelectedItem Is Nothing Then Exit Sub
        ' Rebuilds the full path in the same way as ListBox1_MouseDoubleClick.
        Clipboard.SetText(If(IO.Path.IsPathRooted(ListBox1.SelectedItem), ListBox1.SelectedItem, TextBox1.Text & ListBox1.SelectedItem.replace("..", "")))

    End Sub

    '****************************************************************************
    Private Sub ZeileÖffnenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZeileÖffnenToolStripMenuItem.Click
        If ListBox1.SelectedItem Is Nothing Then Exit Sub
        OpenDocument(If(IO.Path.IsPathRooted(ListBox1.SelectedItem), ListBox1.SelectedItem, TextBox1.Text & ListBox1.SelectedItem.replace("..", "")))

    End Sub

    '****************************************************************************
    Private Sub SuchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuchToolStripMenuItem.Click

        With Me.SaveFileDialog1

            .Filter = "Textdateien *.txt|*.txt"
            .DefaultExt = "*.txt"

            Dim DR As DialogResult = .ShowDialog()

            If (DR = Windows.Forms.DialogResult.Cancel) Then
                ' da ging anscheinend was schief
                Exit Sub
            Else
                ' nun wurde ein OK ausgelöst und der
                ' Dateiname ausgelesen
                FN = .FileName
            End If

        End With

        ' This save writes the header and the hits and overwrites the chosen file, unlike Button5,
        ' which saves the hits alone.
        Dim T As String = ListBoxItemsToText()

        My.Computer.FileSystem.WriteAllText(FN, T, False)

    End Sub

    '****************************************************************************
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Sorting on sorts the existing items and keeps later additions in order; turning it off
        ' leaves the current order unchanged.
        ListBox1.Sorted = CheckBox1.Checked
    End Sub


    '****************************************************************************
    Private Sub Label1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.TextChanged
        ' Runs whenever the count changes during a search, so the buttons follow it live; same 1
        ' to 5000 limit as in Button1_Click.
        Button2.Enabled = Val(Label1.Text) > 0 AndAlso Val(Label1.Text) <= 5000
        Button5.Enabled = Val(Label1.Text) > 0
    End Sub


    '****************************************************************************
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        With Me.SaveFileDialog1

            .Filter = "Textdateien *.txt|*.txt"
            .DefaultExt = "*.txt"

            Dim DR As DialogResult = .ShowDialog()

            If (DR = Windows.Forms.DialogResult.Cancel) Then
                ' da ging anscheinend was schief
            Else
                ' nun wurde ein OK ausgelöst und der
                ' Dateiname ausgelesen
                SaveListBoxLines(.FileName, ListBox1)

            End If

        End With

    End Sub


    '****************************************************************************
    Private Sub RadioButton5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged, RadioButton6.CheckedChanged

        ' The pattern box is used only by the file search.
        ComboBox1.Visible = RadioButton5.Checked

        ' Results from the other mode are removed so file hits and folder names never mix.
        ListBox1.Items.Clear()

    End Sub

    '****************************************************************************
    Private Sub ListeKopierenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListeKopierenToolStripMenuItem.Click

        Clipboard.Clear()
        Clipboard.SetText(ListBoxItemsToText())

    End Sub


    '****************************************************************************
    Private Sub Btn_INfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_INfo.Click
        ' The same toggle as F1 through InfoShow.
        Tb1.Visible = Not Tb1.Visible
    End Sub

    '****************************************************************************
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The form gets F1 even while a child control has focus, because CreateInfoBox sets
        ' KeyPreview.
        If e.KeyCode = Keys.F1 Then InfoShow()
    End Sub

    '****************************************************************************
    Private Sub TB1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles Tb1.LinkClicked

        ' Links are recognised because DetectUrls is set in CreateInfoBox; Process.Start opens
        ' them with the system's default handler.
        Process.Start(e.LinkText)

    End Sub


    '****************************************************************************
    Public Sub CreateInfoBox()

        With Tb1

            .Multiline = True
            .ScrollBars = RichTextBoxScrollBars.Vertical

            .ReadOnly = True
            .DetectUrls = True

            ' Puts the box below the info button with a gap equal to the button's top margin: Top
            ' 5 and Height 30 give 40.
            .Top = 2 * Btn_INfo.Top + Btn_INfo.Height
            .Left = 0
            .Height = Me.ClientSize.Height - .Top
            .Width = Me.ClientSize.Width
            .Text = InfoText()
            .Font = New Font("Arial", 14)
            .BackColor = Color.Bisque
            .SelectionStart = 0


        End With

        ' Added last and brought to the front, so it lies over all other controls while visible.
        Me.Controls.Add(Tb1)
        Me.KeyPreview = True

        Tb1.BringToFront()

    End Sub


    '****************************************************************************
    Sub InfoShow()
        Tb1.Visible = Not Tb1.Visible
    End Sub


    '****************************************************************************
    Function InfoText() As String

        Dim Text As String

        Text = " Dieses Infofenster schließen und öffnen Sie mit [F1]" & _
        " bzw. dem Fragezeichen-Button oben."
        Text = Text & vbCrLf
        Text = Text & vbCrLf
        Text = Text & vbCrLf & "  KURZINFO"
        Text = Text & vbCrLf & " "
        Text = Text & vbCrLf & "  Der FileFinder erleichtert Ihnen "
        Text = Text & vbCrLf
        Text = Text & vbCrLf & "   •  die Suche nach bestimmten Dateien oder Ordnern,"
        Text = Text & vbCrLf & "   •  die Ermittlung der Ordnerstruktur eines bestimmten Ordners,"
        Text = Text & vbCrLf & "   •  den Vergleich von Struktur und Inhalt zweier Ordner."

        Text = Text & vbCrLf
        Text = Text & vbCrLf


        ' The reference lines and their hint appear only when at least one guide PDF is present in
        ' the current directory.
        If System.IO.File.Exists("Kurzanleitung zum FileFinder.pdf") _
            Or System.IO.File.Exists("Kurzanleitung für WordPress.pdf") Then

            Text = Text & vbCrLf & "  Weitergehende Infos erhalten Sie in "
        End If

        ' Each guide is listed only if its own file exists; the WordPress guide comes first.
        If System.IO.File.Exists("Kurzanleitung für WordPress.pdf") Then _
            Text = Text & vbCrLf & "   •  Kurzanleitung für WordPress "

        If System.IO.File.Exists("Kurzanleitung zum FileFinder.pdf") Then _
            Text = Text & vbCrLf & "   •  Kurzanleitung zum FileFinder "

        If System.IO.File.Exists("Kurzanleitung zum FileFinder.pdf") _
            Or System.IO.File.Exists("Kurzanleitung für WordPress.pdf") Then

            Text = Text & vbCrLf & _
            " Sie finden diese über das Kontextmenü " & _
            "zum Fragezeichen oben rechts!"

        End If

        Return Text

    End Function

    '****************************************************************************
    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        Me.Close()
    End Sub

    '****************************************************************************
    Private Sub MEN_InhalteVergleichen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MEN_InhalteVergleichen.Click
        Form2.Show()
        Form2.BringToFront()

        ' Form2_Fuellen fills whichever side of Form2 is active; with no hits Form2 keeps its
        ' lists.
        If ListBox1.Items.Count > 0 Then Form2_Fuellen()

    End Sub

    '****************************************************************************
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Hits are relative to this root, so they are cleared whenever it changes, also when a
        ' scope button writes its description.
        ListBox1.Items.Clear()
        Label1.Text = ""
    End Sub

    '****************************************************************************
    Private Sub Kurzanleitung_01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Kurzanleitung_01.Click

        ' Guides are opened from the program folder.
        OpenDocument(PathComplete(Application.StartupPath) & "Kurzanleitung für WordPress.pdf")

    End Sub


    '****************************************************************************
    Public Function PathComplete(ByVal P As String) As String

        ' Adds a trailing backslash if there is none: "C:\Daten" gives "C:\Daten\", "C:\" is
        ' unchanged. P must not be empty, since Substring(-1) throws.
        Return IIf(P.Substring(P.Length - 1) <> "\", P & "\", P)

    End Function

    '****************************************************************************
    Sub OpenDocument(ByVal D As String)

        ' Mono's Process.Start does not pass a document, folder or address on to the desktop's
        ' opener, so on Unix the opener is started by name.
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            ' The quotes keep a path with spaces together as one argument, for example "/home/a
            ' b.txt".
            Process.Start("xdg-open", """" & D & """")
        Else
            Process.Start(D)
        End If

    End Sub

    '****************************************************************************
    Private Sub ContextMenuStrip2_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip2.Opening
        ' Each guide's menu item is shown only if its file exists, checked again every time the
        ' menu opens.
        KurzAnleitung_02.Visible = System.IO.File.Exists("Kurzanleitung zum FileFinder.pdf")
        Kurzanleitung_01.Visible = System.IO.File.Exists("Kurzanleitung für WordPress.pdf")
    End Sub

    '****************************************************************************
    Private Sub KurzAnleitung_02_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KurzAnleitung_02.Click

        OpenDocument(PathComplete(Application.StartupPath) & "Kurzanleitung zum FileFinder.pdf")

    End Sub

    '****************************************************************************
    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click

        ' Opens the magazine homepage in the default browser.
        OpenDocument("http://www.pc-magazin.de/")

    End Sub


End Class

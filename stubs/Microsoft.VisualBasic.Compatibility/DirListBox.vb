' Stand-in for the VB6 compatibility library's DirListBox, which is not to be had here.
' Only the members that Form1 uses, working on the real file system.
Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Class DirListBox
        Inherits System.Windows.Forms.ListBox

        Private mPath As String = System.Environment.CurrentDirectory
        ' The folder's ancestors from the root down to it, then its subfolders.
        Private mList As New System.Collections.Generic.List(Of String)
        Private mLevels As Integer

        ''' <summary>
        ''' The current folder. Setting it refills the list and selects the folder's entry; a
        ''' folder that can't be read throws and leaves everything as it was.
        ''' </summary>
        Public Property Path() As String
            Get
                Return mPath
            End Get
            Set(ByVal value As String)
                Dim P As String = System.IO.Path.GetFullPath(value)
                If P.Length > System.IO.Path.GetPathRoot(P).Length Then P = P.TrimEnd(System.IO.Path.DirectorySeparatorChar)

                Dim SubDirs As String() = System.IO.Directory.GetDirectories(P)
                System.Array.Sort(SubDirs, System.StringComparer.OrdinalIgnoreCase)

                mList.Clear()
                Dim D As New System.IO.DirectoryInfo(P)
                Do While D IsNot Nothing
                    mList.Insert(0, D.FullName)
                    D = D.Parent
                Loop
                mLevels = mList.Count
                mList.AddRange(SubDirs)
                mPath = P

                BeginUpdate()
                Items.Clear()
                For A As Integer = 0 To mList.Count - 1
                    Items.Add(Space(2 * System.Math.Min(A, mLevels)) & New System.IO.DirectoryInfo(mList(A)).Name)
                Next
                EndUpdate()
                SelectedIndex = mLevels - 1
            End Set
        End Property

        ''' <summary>
        ''' An entry's full path: -1 is the current folder, -2 its parent and so on up to the
        ''' root; 0, 1, ... are its subfolders.
        ''' </summary>
        Public ReadOnly Property DirList(ByVal Index As Integer) As String
            Get
                Return mList(Index + mLevels)
            End Get
        End Property

        ''' <summary>The selected entry, numbered as in DirList.</summary>
        Public ReadOnly Property DirListIndex() As Integer
            Get
                Return SelectedIndex - mLevels
            End Get
        End Property

        ' Enter belongs to the list (the caller's KeyDown opens the entry), not to the form's AcceptButton.
        Protected Overrides Function IsInputKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
            Return keyData = System.Windows.Forms.Keys.Enter OrElse MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnHandleCreated(ByVal e As System.EventArgs)
            MyBase.OnHandleCreated(e)
            Path = mPath
        End Sub

    End Class

End Namespace

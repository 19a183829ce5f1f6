' Stand-in for the VB6 compatibility library's DriveListBox, which is not to be had here.
' Only the members that Form1 uses, working on the machine's real drives.
Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Class DriveListBox
        Inherits System.Windows.Forms.ComboBox

        ' The folder last given to Drive: as in VB6, a drive stands for its current folder.
        Private mFolder As String

        Public Sub New()
            DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            For Each D As System.IO.DriveInfo In System.IO.DriveInfo.GetDrives()
                Items.Add(D.Name)
            Next
            SelectedIndex = Items.IndexOf(DriveOf(System.Environment.CurrentDirectory))
        End Sub

        ''' <summary>
        ''' Get gives the selected drive's root, or the folder last set when it lies on that
        ''' drive; set selects the drive that the given path lies on.
        ''' </summary>
        Public Property Drive() As String
            Get
                If mFolder IsNot Nothing AndAlso DriveOf(mFolder) = SelectedItem Then Return mFolder
                Return SelectedItem
            End Get
            Set(ByVal value As String)
                mFolder = value
                SelectedIndex = Items.IndexOf(DriveOf(value))
            End Set
        End Property

        ' The listed drive with the longest root that the path lies on.
        Private Function DriveOf(ByVal P As String) As String
            Dim Best As String = Nothing
            Dim Sep As Char = System.IO.Path.DirectorySeparatorChar
            P = System.IO.Path.GetFullPath(P)
            For Each Root As String In Items
                If (P & Sep).StartsWith(Root.TrimEnd(Sep) & Sep, System.StringComparison.OrdinalIgnoreCase) _
                    AndAlso (Best Is Nothing OrElse Root.Length > Best.Length) Then Best = Root
            Next
            Return Best
        End Function

    End Class

End Namespace

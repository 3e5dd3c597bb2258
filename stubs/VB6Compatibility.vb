' Stand-in for the parts of Microsoft.VisualBasic.Compatibility.VB6 that this program uses
' (control arrays, CopyArray, DirListBox, DriveListBox). It is a stand-in written for this
' program, not the real library.

Namespace Global.Microsoft.VisualBasic.Compatibility.VB6

    ''' <summary>Module members that the program calls as VB6.CopyArray.</summary>
    Public Module VB6
        ''' <summary>Returns a copy of the array (same bounds, same elements).</summary>
        Public Function CopyArray(ByVal source As System.Array) As System.Array
            Return CType(source.Clone(), System.Array)
        End Function
    End Module

    ''' <summary>A VB6-style control array: controls found by their Short index.</summary>
    Public Class ControlArrayBase(Of T As Control)
        Inherits System.ComponentModel.Component
        Implements System.ComponentModel.ISupportInitialize, IEnumerable

        Private ReadOnly controls As New SortedDictionary(Of Short, T)

        Public Sub New(ByVal container As System.ComponentModel.IContainer)
            container.Add(Me)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Public Sub SetIndex(ByVal control As T, ByVal index As Short)
            controls(index) = control
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Short) As T
            Get
                Return controls(index)
            End Get
        End Property

        ''' <summary>The controls in index order.</summary>
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return controls.Values.GetEnumerator()
        End Function
    End Class

    Public Class LabelArray
        Inherits ControlArrayBase(Of Label)
        Public Sub New(ByVal container As System.ComponentModel.IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class ComboBoxArray
        Inherits ControlArrayBase(Of ComboBox)
        Public Sub New(ByVal container As System.ComponentModel.IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class TextBoxArray
        Inherits ControlArrayBase(Of TextBox)
        Public Sub New(ByVal container As System.ComponentModel.IContainer)
            MyBase.New(container)
        End Sub
    End Class

    ''' <summary>
    ''' A folder list as in VB6: the folders from the root down to the open folder, then the open
    ''' folder's subfolders. DirListIndex -1 is the open folder, the folders above it are -2, -3,
    ''' ... and the subfolders 0, 1, 2, ...
    ''' </summary>
    Public Class DirListBox
        Inherits ListBox

        Private openPath As String = ""
        ' Full path of every entry, in list order.
        Private entryPaths As New List(Of String)
        ' Number of entries from the root down to the open folder (the open folder included).
        Private chainCount As Integer

        Public Property Path() As String
            Get
                Return openPath
            End Get
            Set(ByVal value As String)
                Dim full As String = System.IO.Path.GetFullPath(value)
                If full.Length > 1 Then full = full.TrimEnd("/"c)
                If full = "" Then full = "/"
                ' Read the folder first: an unreadable folder raises an error and changes nothing.
                Dim subDirs As String() = System.IO.Directory.GetDirectories(full)
                Array.Sort(subDirs, StringComparer.OrdinalIgnoreCase)

                Dim chain As New List(Of String)
                Dim p As String = full
                Do While p IsNot Nothing
                    chain.Insert(0, p)
                    p = System.IO.Path.GetDirectoryName(p)
                Loop

                ' The new entries are in place before the list changes, so a SelectedIndexChanged
                ' handler that reads DirList meanwhile gets the new folder.
                Dim paths As New List(Of String)(chain)
                paths.AddRange(subDirs)
                openPath = full
                chainCount = chain.Count
                entryPaths = paths
                BeginUpdate()
                Items.Clear()
                For i As Integer = 0 To paths.Count - 1
                    Items.Add(New String(" "c, 2 * Math.Min(i, chainCount)) & EntryName(paths(i)))
                Next
                EndUpdate()
                SelectedIndex = chainCount - 1
            End Set
        End Property

        ''' <summary>The highlighted entry, numbered as in VB6 (-1 is the open folder).</summary>
        Public ReadOnly Property DirListIndex() As Integer
            Get
                If SelectedIndex < 0 Then Return -1
                Return SelectedIndex - chainCount
            End Get
        End Property

        ''' <summary>The full path of the entry with that DirListIndex number.</summary>
        Public ReadOnly Property DirList(ByVal index As Integer) As String
            Get
                Return entryPaths(index + chainCount)
            End Get
        End Property

        ' Double-click opens the entry, as in VB6.
        Protected Overrides Sub OnDoubleClick(ByVal e As EventArgs)
            MyBase.OnDoubleClick(e)
            If SelectedIndex >= 0 Then Path = entryPaths(SelectedIndex)
        End Sub

        Private Shared Function EntryName(ByVal fullPath As String) As String
            If fullPath = "/" Then Return "/"
            Return System.IO.Path.GetFileName(fullPath)
        End Function
    End Class

    ''' <summary>A list of this machine's drives (on Unix, its mount points).</summary>
    Public Class DriveListBox
        Inherits ComboBox

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
            For Each d As System.IO.DriveInfo In System.IO.DriveInfo.GetDrives()
                Items.Add(d.Name)
            Next
            Drive = System.IO.Directory.GetCurrentDirectory()
        End Sub

        ''' <summary>
        ''' Read: the selected drive. Set: selects the drive the given path lies on, that is the
        ''' longest drive name the path starts with.
        ''' </summary>
        Public Property Drive() As String
            Get
                Return CStr(SelectedItem)
            End Get
            Set(ByVal value As String)
                Dim best As Integer = -1
                For i As Integer = 0 To Items.Count - 1
                    Dim root As String = CStr(Items(i))
                    Dim rootSlash As String = If(root.EndsWith("/"), root, root & "/")
                    If value = root OrElse value.StartsWith(rootSlash) Then
                        If best < 0 OrElse root.Length > CStr(Items(best)).Length Then best = i
                    End If
                Next
                SelectedIndex = best
            End Set
        End Property
    End Class

End Namespace

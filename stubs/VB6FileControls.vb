' Stand-ins for the VB6 compatibility library's DriveListBox, DirListBox and FileListBox
' (Microsoft.VisualBasic.Compatibility), which is not to be had here. Only what Form1 uses.
Namespace Global.Microsoft.VisualBasic.Compatibility.VB6
    ''' <summary>
    ''' The machine's drives, the current one selected. Drive picks the drive that begins with
    ''' the value's first character, and throws when there is none.
    ''' </summary>
    Public Class DriveListBox
        Inherits ComboBox

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
            ' The drive list holds the strings GetLogicalDrives returns, unlike the VB6 drive
            ' list, which shows each drive letter with its volume label; Drive therefore returns
            ' that full string.
            Items.AddRange(IO.Directory.GetLogicalDrives())
            Drive = IO.Directory.GetCurrentDirectory()
        End Sub

        Public Property Drive() As String
            Get
                Return Text
            End Get
            Set(ByVal value As String)
                For i As Integer = 0 To Items.Count - 1
                    If value <> "" AndAlso String.Compare(Items(i).ToString, 0, value, 0, 1, True) = 0 Then
                        If SelectedIndex <> i Then SelectedIndex = i
                        Exit Property
                    End If
                Next
                Throw New IO.IOException("Device unavailable: " & value)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A folder with its parents and its subfolders; a double-click opens one. Each change of
    ''' Path raises Change.
    ''' </summary>
    Public Class DirListBox
        Inherits ListBox

        Private mPath As String
        Private mPaths As New List(Of String)

        Public Event Change As EventHandler

        Public Sub New()
            Path = IO.Directory.GetCurrentDirectory()
        End Sub

        Public Property Path() As String
            Get
                Return mPath
            End Get
            Set(ByVal value As String)
                If Not IO.Directory.Exists(value) Then Throw New IO.DirectoryNotFoundException(value)
                value = IO.Path.GetFullPath(value)
                If value = mPath Then Exit Property
                mPath = value
                Items.Clear()
                mPaths.Clear()
                Dim parents As New List(Of IO.DirectoryInfo)
                Dim folder As New IO.DirectoryInfo(value)
                Do While folder IsNot Nothing
                    parents.Insert(0, folder)
                    folder = folder.Parent
                Loop
                For Each parent As IO.DirectoryInfo In parents
                    AddFolder(parent, mPaths.Count)
                Next
                SelectedIndex = mPaths.Count - 1
                Try
                    For Each subFolder As String In IO.Directory.GetDirectories(value)
                        AddFolder(New IO.DirectoryInfo(subFolder), parents.Count)
                    Next
                Catch ex As UnauthorizedAccessException
                End Try
                RaiseEvent Change(Me, EventArgs.Empty)
            End Set
        End Property

        Private Sub AddFolder(ByVal folder As IO.DirectoryInfo, ByVal depth As Integer)
            Items.Add(New String(" "c, 2 * depth) & folder.Name)
            mPaths.Add(folder.FullName)
        End Sub

        Protected Overrides Sub OnDoubleClick(ByVal e As EventArgs)
            MyBase.OnDoubleClick(e)
            If SelectedIndex >= 0 Then Path = mPaths(SelectedIndex)
        End Sub
    End Class

    ''' <summary>
    ''' The files of Path that match Pattern (several patterns separated by ";").
    ''' </summary>
    Public Class FileListBox
        Inherits ListBox

        Private mPath As String = IO.Directory.GetCurrentDirectory()
        Private mPattern As String = "*.*"

        Public Property Path() As String
            Get
                Return mPath
            End Get
            Set(ByVal value As String)
                mPath = value
                Refill()
            End Set
        End Property

        Public Property Pattern() As String
            Get
                Return mPattern
            End Get
            Set(ByVal value As String)
                mPattern = value
                Refill()
            End Set
        End Property

        Public ReadOnly Property FileName() As String
            Get
                If SelectedIndex < 0 Then Return ""
                Return SelectedItem.ToString
            End Get
        End Property

        Private Sub Refill()
            Items.Clear()
            Dim names As New SortedSet(Of String)
            For Each filePattern As String In mPattern.Split(";"c)
                If filePattern.Trim <> "" Then
                    For Each file As String In IO.Directory.GetFiles(mPath, filePattern.Trim)
                        names.Add(IO.Path.GetFileName(file))
                    Next
                End If
            Next
            For Each name As String In names
                Items.Add(name)
            Next
        End Sub
    End Class
End Namespace

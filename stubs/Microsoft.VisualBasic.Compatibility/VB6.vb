' Stand-in for the VB6 compatibility library (Microsoft.VisualBasic.Compatibility.VB6), which is not
' to be had here: a small working replacement for the three file-system controls that Drive uses,
' with only the members Drive calls. A Drive or Path that names no drive or folder on this machine
' leaves the control as it was.
Namespace VB6

    ''' <summary>
    ''' Lists the files of the folder Path that match Pattern.
    ''' </summary>
    Public Class FileListBox
        Inherits ListBox

        Private FolderPath As String = ""

        Public Property Pattern As String = "*.*"

        Public Property Path As String
            Get
                Return FolderPath
            End Get
            Set(ByVal value As String)
                If Not Directory.Exists(value) Then Return
                FolderPath = value
                Items.Clear()
                For Each FileName As String In Directory.GetFiles(value, Pattern)
                    Items.Add(System.IO.Path.GetFileName(FileName))
                Next
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Lists the machine's drives; Drive is the chosen one, and choosing raises SelectedIndexChanged.
    ''' </summary>
    Public Class DriveListBox
        Inherits ComboBox

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
            Items.AddRange(Directory.GetLogicalDrives())
        End Sub

        Public Property Drive As String
            Get
                Return Text
            End Get
            Set(ByVal value As String)
                For No As Integer = 0 To Items.Count - 1
                    If String.Equals(Items(No), value, StringComparison.OrdinalIgnoreCase) Or String.Equals(Items(No), value & "\", StringComparison.OrdinalIgnoreCase) Then
                        SelectedIndex = No
                    End If
                Next
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Lists the subfolders of the folder Path, raising Change when Path changes; a double click
    ''' enters the chosen folder.
    ''' </summary>
    Public Class DirListBox
        Inherits ListBox

        Private FolderPath As String = ""

        Public Event Change As EventHandler

        Public Sub New()
            Path = Directory.GetCurrentDirectory()
        End Sub

        Public Property Path As String
            Get
                Return FolderPath
            End Get
            Set(ByVal value As String)
                If Not Directory.Exists(value) Then Return
                FolderPath = value
                Items.Clear()
                Items.AddRange(Directory.GetDirectories(value))
                RaiseEvent Change(Me, EventArgs.Empty)
            End Set
        End Property

        Protected Overrides Sub OnDoubleClick(ByVal e As EventArgs)
            MyBase.OnDoubleClick(e)
            If SelectedIndex >= 0 Then Path = SelectedItem
        End Sub
    End Class

End Namespace

' Stand-in for the FileListBox of the VB6 compatibility library, which is not to be had here: a ListBox
' of the bare names of the files in Path that match Pattern, in name order, with just what frmMain uses.
Namespace Global.Microsoft.VisualBasic.Compatibility.VB6

    Public Class FileListBox
        Inherits System.Windows.Forms.ListBox

        Private mPath As String = System.IO.Directory.GetCurrentDirectory()
        Private mPattern As String = "*.*"

        Public Property Path() As String
            Get
                Return mPath
            End Get
            Set(ByVal Value As String)
                mPath = Value
                Refresh()
            End Set
        End Property

        Public Property Pattern() As String
            Get
                Return mPattern
            End Get
            Set(ByVal Value As String)
                mPattern = Value
                Refresh()
            End Set
        End Property

        ' Reloads the list; a folder that does not exist gives an empty one. Matching ignores case, as
        ' on Windows, and "*.*" takes names without a dot too.
        Public Overrides Sub Refresh()
            Dim sFile As String
            Dim sNames As New System.Collections.Generic.List(Of String)
            Dim reMatch As New System.Text.RegularExpressions.Regex("^" & _
                System.Text.RegularExpressions.Regex.Escape(mPattern).Replace("\*", ".*").Replace("\?", ".") & "$", _
                System.Text.RegularExpressions.RegexOptions.IgnoreCase)

            If System.IO.Directory.Exists(mPath) Then
                For Each sFile In System.IO.Directory.GetFiles(mPath)
                    sFile = System.IO.Path.GetFileName(sFile)
                    If mPattern = "*.*" OrElse reMatch.IsMatch(sFile) Then sNames.Add(sFile)
                Next
            End If
            sNames.Sort(System.StringComparer.OrdinalIgnoreCase)

            Items.Clear()
            Items.AddRange(sNames.ToArray())
            MyBase.Refresh()
        End Sub

    End Class

End Namespace

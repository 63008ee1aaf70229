' Clicking the button walks a fixed folder tree depth first, and each folder visited appends the
' same text to a file inside that tree. Dir keeps a single shared enumeration, so each call of
' ForEachSubPath gathers all of its subfolder names before it recurses into any of them.
Partial Public Class Form1

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ForEachSubPath("C:\psordner")
    End Sub

    Public Sub ForEachSubPath(ByVal StartFolder As String)

        Dim Folders() As String

        Dim iLen As Integer

        ' A trailing backslash lets folder and item names be joined by plain concatenation.
        If Microsoft.VisualBasic.Right(StartFolder, 1) <> "\" Then
            StartFolder = StartFolder + "\"
        End If

        Dim CurrentItem As String = Dir(StartFolder & "*.*", FileAttribute.Normal)
        Do While Len(CurrentItem) > 0
            Dim CurrentPath As String = StartFolder & CurrentItem

            CurrentItem = Dir()
        Loop

        iLen = 0
        ' This Dir call also returns files and the dot entries, so each name is filtered by its
        ' attributes below.
        CurrentItem = Dir(StartFolder, FileAttribute.Directory)
        Do While Len(CurrentItem) > 0
            If (CurrentItem <> ".") And _
               (CurrentItem <> "..") And _
               (IO.File.GetAttributes(StartFolder & CurrentItem) And IO.FileAttributes.Directory) = IO.FileAttributes.Directory Then
                ' Add to the subfolder list.
                iLen = iLen + 1
                ' This leaves one spare slot, so two folders give three slots, and only indices 0
                ' to iLen - 1 are filled.
                ReDim Preserve Folders(iLen)
                Folders(iLen - 1) = CurrentItem
            End If
            CurrentItem = Dir()
        Loop

        ' The text is appended with no separator, once for every folder visited.
        My.Computer.FileSystem.WriteAllText( _
            "C:\psordner\psfiles.txt", _
            "This is new text to be added.", _
            True)

        Dim i As Integer

        ' Recursing only here keeps the nested Dir calls from restarting this folder's
        ' enumeration, and an iLen of zero skips the loop.
        For i = 0 To iLen - 1
            Dim subfolder As String = StartFolder & Folders(i) & "\"
            ForEachSubPath(subfolder)
        Next

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

End Class

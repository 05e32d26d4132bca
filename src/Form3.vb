' Lets the user recover files that are gone from the SFolder directory but still have saved
' versions in GFolder, where each subfolder is named after one file and holds that file's
' versions. On load, FileList shows only the subfolders whose matching SFolder file is missing.
' Clicking one fills Genlist with its version files, and picking a version enables restore.
' Restore copies the chosen version back into SFolder, and the purge button deletes every such
' subfolder; both report through Form1's log and status bar and then close the form.
Imports System.IO

Public Class Form3
    Private Sub Form3_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SalvageExec.Enabled = False
        Genlist.Rows.Clear()
        FileList.Rows.Clear()
        Dim Folders = Directory.GetDirectories(Form1.myAppl.AppPath & Form1.GFolder, "*")
        For Each listData In Folders
            Dim pathParts = listData.Split(Path.DirectorySeparatorChar)
            Dim FolderName = pathParts(pathParts.Length - 1)
            Dim SourceExist = File.Exists(Path.Combine(Form1.myAppl.AppPath, Form1.SFolder, FolderName))
            If Not SourceExist Then
                FileList.Rows.Add(FolderName)
            End If
        Next
        If FileList.Rows.Count = 0 Then
            TrashAllClear.Enabled = False
            SalvageExec.Enabled = False
            Message.Text = "復旧可能なファイルはありません"
        Else
            TrashAllClear.Enabled = True
            ' Restoring waits until a file is clicked and its versions are listed.
            SalvageExec.Enabled = False
            Message.Text = "復活させるファイルと世代を選択してください"
        End If
    End Sub

    Private Sub CancelCmd_Click(sender As Object, e As EventArgs) Handles CancelCmd.Click
        Me.Close()
    End Sub

    Private Sub FileList_Click(sender As Object, e As EventArgs) Handles FileList.Click
        If FileList.SelectedRows.Count <> 0 Then
            Genlist.Rows.Clear()
            SalvageExec.Enabled = False
            ' SelectedCells(0) holds the folder name of the selected FileList row, and each file
            ' inside that folder is one stored version.
            Dim Files = Directory.GetFiles(Path.Combine(Form1.myAppl.AppPath, Form1.GFolder, FileList.SelectedCells(0).Value), "*")
            For Each listData In Files
                Dim pathParts = listData.Split(Path.DirectorySeparatorChar)
                Dim GenerationName = pathParts(pathParts.Length - 1)
                ' The name goes into both columns, and restore reads column 1 as the file name to
                ' copy.
                Genlist.Rows.Add(GenerationName, GenerationName)
            Next
        End If
    End Sub

    Private Sub Genlist_Click(sender As Object, e As EventArgs) Handles Genlist.Click
        SalvageExec.Enabled = True
    End Sub

    Private Sub SalvageExec_Click(sender As Object, e As EventArgs) Handles SalvageExec.Click
        If MsgBox(FileList.SelectedCells(0).Value + "を復旧しますか？", vbOKCancel, "確認") = vbOK Then
            Dim SourceFile As String = Path.Combine(Form1.myAppl.AppPath, Form1.SFolder, FileList.SelectedCells(0).Value)
            Dim GenerationFile As String = Path.Combine(Form1.myAppl.AppPath, Form1.GFolder, FileList.SelectedCells(0).Value, Genlist.SelectedCells(1).Value)
            Try
                Form1.Wlog("copy " & GenerationFile & " to " & SourceFile, 15)
                ' File.Copy without overwrite throws if a file of that name has reappeared in
                ' SFolder, so that case lands in the Catch and is reported as a failure.
                File.Copy(GenerationFile, SourceFile)
                Form1.SetStatus4(FileList.SelectedCells(0).Value + "を復旧しました", 0)
            Catch ex As Exception
                Form1.SetStatus4(FileList.SelectedCells(0).Value + "の復旧に失敗しました", 0)
                Form1.Wlog(ex.Message, 15)
            End Try
            ' Runs whether or not the copy worked, so Form1 reloads its folder view either way.
            Form1.ReadFolders()
        End If
        ' The form closes even when the confirmation is cancelled.
        Me.Close()
    End Sub

    Private Sub TrashAllClear_Click(sender As Object, e As EventArgs) Handles TrashAllClear.Click
        If MsgBox("復活可能なファイルすべてを完全削除してもよいですか？", vbOKCancel, "確認") = vbOK Then
            Form1.Wlog("TrashAllClear_Click", 15)
            Try
                ' Repeats the load-time filter so that only folders whose SFolder file is still
                ' missing are removed; an exception stops the loop, and folders already deleted
                ' stay deleted.
                Dim Folders = Directory.GetDirectories(Form1.myAppl.AppPath & Form1.GFolder, "*")
                For Each listData In Folders
                    Dim pathParts = listData.Split(Path.DirectorySeparatorChar)
                    Dim DeletePath As String = Path.Combine(Form1.myAppl.AppPath, Form1.GFolder, pathParts(pathParts.Length - 1))
                    Dim SourceExist = File.Exists(Path.Combine(Form1.myAppl.AppPath, Form1.SFolder, pathParts(pathParts.Length - 1)))
                    If Not SourceExist Then
                        Form1.Wlog("Delete " & DeletePath, 15)
                        ' Recursive delete removes the folder together with all of its versions.
                        Directory.Delete(DeletePath, True)
                    End If
                Next
                Form1.SetStatus4("削除済ファイルは完全削除されました", 0)
            Catch ex As Exception
                Form1.Wlog("Delete " & ex.Message, 15)
                Form1.SetStatus4("削除済ファイルの完全削除に失敗しました", 0)
            End Try
            Me.Close()
        End If
    End Sub

    Private Sub Genlist_SelectionChanged(sender As Object, e As EventArgs) Handles Genlist.SelectionChanged
        ' Enables restore on any selection change, such as keyboard moves, not only on mouse
        ' clicks.
        SalvageExec.Enabled = True
    End Sub
End Class

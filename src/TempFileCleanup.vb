Imports System.IO
Public Class TempFileCleanup

    ''' <summary>
    ''' Best effort: every failure is swallowed, so a locked or missing item is skipped until the
    ''' next run.
    ''' </summary>
    Public Sub TempDirCleanup()
        Try
            Dim dir As String = My.Settings.TempDir
            If Directory.Exists(dir) Then
                Dim directories As String() = Directory.GetDirectories(dir)
                For Each subDir As String In directories
                    ' Get fileinfo for all files in the subdirectory
                    Dim d As New DirectoryInfo(subDir)
                    Dim Files = d.GetFiles("*.*")
                    ' Retrieve newest fileinfo
                    Dim FileList As List(Of FileInfo) = (From fc In Files Order By fc.CreationTime Descending).Take(1).ToList
                    ' If no files exist remove dir, re-loop
                    If Not FileList.Count > 0 Then
                        Try
                            ' A non-recursive delete only succeeds on an empty folder, so a folder
                            ' holding only subfolders stays.
                            Directory.Delete(subDir)
                        Catch ex As Exception
                        End Try
                    Else
                        For Each newestFile In FileList
                            ' if newest fileinfo was last accessed more than 5 minutes ago then delete whole directory with files
                            Dim mc As Long = DateDiff(DateInterval.Minute, newestFile.LastAccessTime, Now)
                            ' A folder is kept while its newest-created file was accessed
                            ' recently; an access seven minutes ago gives 7, so the folder goes.
                            If mc > 5 Then
                                Try
                                    Directory.Delete(subDir, True)
                                Catch ex As Exception

                                End Try

                            End If
                        Next
                    End If
                Next
            End If

        Catch ex As Exception

        End Try

        ' Now purge excess temp files from root temp dir
        Try
            Dim dir As String = My.Settings.TempDir
            ' Get fileinfo for all files in dir
            Dim d As New DirectoryInfo(dir)
            Dim Files = d.GetFiles("*.*")
            ' Retrieve the 100 newest fileinfos
            Dim FileList As List(Of FileInfo) = (From fc In Files Order By fc.CreationTime Descending).Take(100).ToList

            ' Only the 100 most recently created root files are checked per run; older ones are
            ' reached once newer ones are gone.
            For Each tempFile In FileList
                ' if the file was last accessed more than 5 minutes ago then delete it

                Dim mc As Long = DateDiff(DateInterval.Minute, tempFile.LastAccessTime, Now)
                If mc > 5 Then
                    Try
                        File.Delete(tempFile.FullName)
                    Catch ex As Exception

                    End Try

                End If
            Next
        Catch ex As Exception

        End Try


    End Sub
End Class

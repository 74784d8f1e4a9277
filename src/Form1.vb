' Lists the files and folders under a chosen folder in two list views and renames them, passing
' each name through unichar.UnicodeStrings.LatinToAscii and optionally replacing spaces with dots
' or underscores. Button2 puts the chosen folder in TextBox1. Button1 fills ListView1 with
' folders, the chosen one first, and ListView2 with files, either one level deep or recursively
' through the Recursive overloads. Button3 renames from those lists and then clicks Button1 to
' rebuild them. The two lists are the shared state, so Button3 acts only on what the last listing
' put there.
Imports System.IO

Public Class Form1



    ''' <summary>
    ''' Starts a listing at strPath. That folder's files go to ListView2, and each subfolder goes to
    ''' ListView1 and is then walked by the DirectoryInfo overload with level 1. The folder itself
    ''' is not added here because Button1 adds it first. ListView1 therefore lists every parent
    ''' before its descendants, and the folder pass in Button3 depends on that order.
    ''' </summary>
    Private Function Recursive(ByVal strPath As String)
        Dim objDir As New System.IO.DirectoryInfo(strPath)
        Dim aryFI() As System.IO.FileInfo = objDir.GetFiles
        Dim idx As Integer
        For idx = 0 To aryFI.Length - 1
            ListView2.Items.Add(aryFI(idx).FullName)
        Next
        Dim aryDI() As System.IO.DirectoryInfo
        aryDI = objDir.GetDirectories
        For idx = 0 To aryDI.Length - 1
            ListView1.Items.Add(aryDI(idx).FullName)
            Recursive(aryDI(idx), 1)
        Next
    End Function

    ''' <summary>
    ''' Walks depth-first, so a subfolder's whole subtree is listed before its next sibling. An
    ''' exception from GetFiles or GetDirectories goes up to Button1's Catch, and the entries added
    ''' so far stay in the lists.
    ''' </summary>
    Private Function Recursive(ByVal oDir As System.IO.DirectoryInfo, ByVal intLevel As Integer)
        Dim idx As Integer
        Dim aryFI() As System.IO.FileInfo = oDir.GetFiles
        For idx = 0 To aryFI.Length - 1
            ListView2.Items.Add(aryFI(idx).FullName)
        Next
        Dim aryDI() As System.IO.DirectoryInfo
        aryDI = oDir.GetDirectories
        For idx = 0 To aryDI.Length - 1
            ListView1.Items.Add(aryDI(idx).FullName)
            Recursive(aryDI(idx), intLevel + 1)
        Next
    End Function

 


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ListView1.Items.Clear()
        ListView2.Items.Clear()
        GroupBox4.Text = "RESULT:"
        FolderBrowserDialog1.ShowDialog()
        ' An empty SelectedPath, as after cancelling with nothing chosen, leaves TextBox1
        ' unchanged.
        If FolderBrowserDialog1.SelectedPath.Length > 1 Then
            TextBox1.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If TextBox1.ToString.Length > 1 Then
            ListView1.Items.Clear()
            ListView2.Items.Clear()
            GroupBox4.Text = "RESULT:"
            If TextBox1.Text.Length < 1 Then
                MessageBox.Show("Make sure to enter path!")
            Else
                ' The chosen folder is always ListView1's first item, so the result text counts
                ' it. For example, a one-level listing of 5 files reads "RESULT: 1 Folders
                ' containing 5 Files".
                ListView1.Items.Add(TextBox1.Text)
                Label7.Visible = True
                GroupBox1.Enabled = False
                GroupBox3.Enabled = False
                GroupBox4.Enabled = False
                Try
                    If CheckBox3.Checked = False Then
                        ' Only files directly in the folder are listed, and no subfolders are
                        ' added in this mode.
                        Dim Files() As String = Directory.GetFiles(TextBox1.Text)
                        Dim sFile As String
                        For Each sFile In Files
                            ListView2.Items.Add(sFile)
                        Next
                        GroupBox1.Enabled = True
                        GroupBox3.Enabled = True
                        GroupBox4.Enabled = True
                        Label7.Visible = False
                        GroupBox4.Text = "RESULT: " & Me.ListView1.Items.Count.ToString & " Folders containing " & Me.ListView2.Items.Count.ToString & " Files"
                    Else
                        Recursive(TextBox1.Text)
                        GroupBox1.Enabled = True
                        GroupBox3.Enabled = True
                        GroupBox4.Enabled = True
                        Label7.Visible = False
                        GroupBox4.Text = "RESULT: " & Me.ListView1.Items.Count.ToString & " Folders containing " & Me.ListView2.Items.Count.ToString & " Files"
                    End If
                Catch ex As Exception
                    ' A path that does not exist or a folder that cannot be read stops the list.
                    GroupBox1.Enabled = True
                    GroupBox3.Enabled = True
                    GroupBox4.Enabled = True
                    Label7.Visible = False
                    MessageBox.Show(ex.Message)
                End Try
            End If
            ' Runs after both a finished listing and a failed one, so the columns also fit partial
            ' lists.
            AutoSizeColumns(ListView1)
            AutoSizeColumns(ListView2)
        Else
            MessageBox.Show("Path Not Entered!")
        End If
    End Sub

    ''' <summary>
    ''' Sets each column to its widest item plus 10 pixels. If that is narrower than the header text
    ''' plus 10, the column is sized to fit the header instead.
    ''' </summary>
    Public Sub AutoSizeColumns(ByVal objListView As ListView)
        Dim objColumn As ColumnHeader
        For Each objColumn In objListView.Columns
            With objColumn
                ' In WinForms a width of -1 sizes the column to its longest item, and -2 sizes it
                ' to fit the header as well.
                .Width = -1
                .Width += 10
                Using objGraphics = objListView.CreateGraphics
                    If .Width < objGraphics.MeasureString(.Text, objListView.Font).Width + 10 Then
                        .Width = -2
                    End If
                End Using
            End With
        Next
    End Sub


    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If TextBox1.Text.Length < 1 Then
            MessageBox.Show("Path Not Selected!")
        Else
            Dim i As Integer = 0
            Dim lngIDX As Integer
            Dim lngIDX2 As Integer
            ' The last indexes are fixed before the loops because the folder pass changes item
            ' text but never the item count.
            lngIDX = ListView2.Items.Count - 1
            lngIDX2 = ListView1.Items.Count - 1

            ' PROCCESS LIST VIEW #2 -- FILES
            If ListView2.Items.Count > 0 Then
                Label7.Visible = True
                GroupBox1.Enabled = False
                GroupBox3.Enabled = False
                GroupBox4.Enabled = False
                For i = 0 To lngIDX
                    If CheckBox2.Checked = True Then
                        Dim strNewFile As String
                        Dim strFileName As String
                        Dim strFolder As String
                        strFileName = getFileNameFromPath(ListView2.Items(i).Text)
                        ' Directory part including the trailing backslash, e.g. "C:\a\b c.txt"
                        ' gives strFileName "b c.txt" and strFolder "C:\a\".
                        strFolder = ListView2.Items(i).Text.Substring(0, ListView2.Items(i).Text.Length - strFileName.Length)
                        ' Example: with "With Dots [ . ]", "b c.txt" becomes "b.c.txt" (after
                        ' LatinToAscii) and strNewFile becomes "C:\a\b.c.txt".
                        strNewFile = unichar.UnicodeStrings.LatinToAscii(strFileName)
                        If ComboBox2.Text = "With Dots [ . ]" Then
                            strNewFile = strNewFile.Replace(" ", ".")
                        End If
                        If ComboBox2.Text = "With Underscores [ _ ]" Then
                            strNewFile = strNewFile.Replace(" ", "_")
                        End If
                        ' Both paths given to Rename are full paths in the same folder, so the
                        ' file is renamed in place.
                        strNewFile = strFolder & strNewFile
                        Try
                            ' A file that cannot be renamed, e.g. when the new name is taken (Mono
                            ' counts the file's own unchanged name as taken), is left as it is and
                            ' the loop goes on.
                            Rename(ListView2.Items(i).Text, strNewFile)
                        Catch ex As Exception
                        End Try
                    End If

                Next
                GroupBox1.Enabled = True
                GroupBox3.Enabled = True
                GroupBox4.Enabled = True
                Label7.Visible = False
            Else
                MessageBox.Show("Select the path and create the list first!")
            End If
            Dim ii As Integer = 0

            ' PROCESS FOLDERS
            If ListView1.Items.Count > 0 Then
                If CheckBox1.Checked = True Then
                    For i = 0 To lngIDX2
                        Dim OldWord As String
                        Dim NewWord As String
                        Dim OldWord2 As String
                        Dim NewWord2 As String
                        OldWord2 = ListView1.Items(i).Text
                        OldWord = getfinalfolder(OldWord2)
                        NewWord = unichar.UnicodeStrings.LatinToAscii(OldWord)
                        If ComboBox2.Text = "With Dots [ . ]" Then
                            NewWord = NewWord.Replace(" ", ".")
                        End If
                        If ComboBox2.Text = "With Underscores [ _ ]" Then
                            NewWord = NewWord.Replace(" ", "_")
                        End If
                        ' New full path of this folder, used to rewrite the stored paths; it is
                        ' built by replacing the final folder name, not from the file system.
                        NewWord2 = OldWord2.Substring(0, OldWord2.Length - OldWord.Length) & NewWord
                        ' Item 0 is the chosen folder, which is renamed too. TextBox1 follows its
                        ' new path so the rescan at the end finds it.
                        If i = 0 Then
                            TextBox1.Text = NewWord2
                        End If
                        Try
                            ' RenameDirectory takes only the new name, not a path, so NewWord is
                            ' passed here. A failed rename leaves the stored paths and TextBox1 as
                            ' they were and the loop goes on.
                            My.Computer.FileSystem.RenameDirectory(OldWord2, NewWord)
                        Catch ex As Exception
                            ' Setting NewWord2 back to the old path makes the rewrite loop below
                            ' leave every item unchanged.
                            NewWord2 = OldWord2
                            If i = 0 Then
                                TextBox1.Text = OldWord2
                            End If
                        End Try


                        For ii = 0 To lngIDX2
                            ' The separator is appended to both sides so that "C:\r\ab" is not
                            ' treated as inside "C:\r\a". The loop also rewrites item i itself.
                            If (ListView1.Items(ii).Text & IO.Path.DirectorySeparatorChar).StartsWith(OldWord2 & IO.Path.DirectorySeparatorChar, StringComparison.Ordinal) Then
                                ListView1.Items(ii).Text = NewWord2 & ListView1.Items(ii).Text.Substring(OldWord2.Length)
                            End If
                        Next

                    Next

                End If
                ' Rebuilds both lists from TextBox1, using the current CheckBox3 setting. Without
                ' this, ListView2 would still hold the old file paths.
                Button1.PerformClick()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Example: "C:\a\b c.txt" splits into "C:", "a" and "b c.txt", and the last part is returned.
    ''' A path ending in a separator gives "".
    ''' </summary>
    Function getFileNameFromPath(ByVal pathAndFile As String) As String

        Dim aryParts() As String = Split(pathAndFile, IO.Path.DirectorySeparatorChar)
        Return aryParts(UBound(aryParts))
    End Function

    ''' <summary>
    ''' Splits only at "\" and cuts at the first dot, so "C:\a\my.file.txt" gives "my".
    ''' </summary>
    Function GetFileName(ByVal flname As String) As String
        Dim Pth As String
        Dim cntr As Integer
        cntr = 0
        For i = 1 To Len(flname)
            If Mid$(flname, i, 1) = "\" Then
                cntr = i
            End If
        Next i
        Pth = Strings.Right(flname, Len(flname) - cntr)
        cntr = InStr(Pth, ".")
        If Not cntr = 0 Then
            Pth = Strings.Left(Pth, cntr - 1)
        End If
        Return Pth
    End Function

    ''' <summary>
    ''' Example: in "C:\a\b", InStrRev finds the last separator at position 5, and Mid from position
    ''' 6 returns "b".
    ''' </summary>
    Function getfinalfolder(ByVal path As String) As String
        ' Text after the last directory separator. With no separator it returns the whole string, and
        ' with a trailing separator it returns "".
        Return Mid(path, InStrRev(path, IO.Path.DirectorySeparatorChar) + 1)
    End Function

End Class

''' <summary>
''' The jobs through Form1, shown as the program shows it. The form's modal dialogs are answered
''' by a timer that presses their accept button and keeps what they said.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own form, and xUnit makes a fresh class instance per test, so no state
    ''' carries between tests.
    ''' </summary>
    Private ReadOnly frm As New Form1
    ''' <summary>
    ''' A random folder under the temp path that Make creates when first called and Dispose deletes
    ''' with everything in it.
    ''' </summary>
    Private ReadOnly strRoot As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Public Sub New()
        frm.Show()
        ' Processes the queued window messages so the shown form is ready before any button is
        ' pressed.
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        frm.Close()
        If Directory.Exists(strRoot) Then Directory.Delete(strRoot, True)
    End Sub

    ''' <summary>
    ''' Presses btn and answers every dialog it opens, returning their texts in order. A click that
    ''' opens no dialog gives an empty list.
    ''' </summary>
    Private Function Answered(ByVal btn As Button) As List(Of String)
        Dim lst As New List(Of String)
        Dim tmr As New Timer With {.Interval = 200}
        ' The handler can run while PerformClick is still inside a modal dialog, because the
        ' dialog's message loop keeps dispatching the ticks. Each tick answers at most one window.
        AddHandler tmr.Tick, Sub()
                                 For Each f As Form In Application.OpenForms
                                     If f IsNot frm AndAlso f.Visible Then
                                         ' Mono's message box draws its text from this field.
                                         Dim fld = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                                         ' Where that field does not exist, the dialog's own Text
                                         ' is recorded instead.
                                         lst.Add(If(fld Is Nothing, f.Text, fld.GetValue(f)))
                                         f.AcceptButton.PerformClick()
                                         Exit For
                                     End If
                                 Next
                             End Sub
        tmr.Start()
        btn.PerformClick()
        ' Stopped once the click returns, so later clicks are not answered by this timer.
        tmr.Stop()
        Return lst
    End Function

    ''' <summary>
    ''' Paths ending in "/" become folders and the rest become empty files. A folder must come
    ''' before anything inside it, because WriteAllText does not create missing folders. With no
    ''' arguments it only creates the root.
    ''' </summary>
    Private Function Make(ByVal ParamArray aryPaths() As String) As String
        Directory.CreateDirectory(strRoot)
        For Each strPath As String In aryPaths
            strPath = Path.Combine(strRoot, strPath)
            If strPath.EndsWith("/") Then
                Directory.CreateDirectory(strPath)
            Else
                File.WriteAllText(strPath, "")
            End If
        Next
        Return strRoot
    End Function

    Private Function Items(ByVal lv As ListView) As String()
        ' Cuts off the root so the root item reads as "". Ordinal order puts "/top.txt" before
        ' "/Été dir" because 't' is U+0074 and 'É' is U+00C9.
        Return lv.Items.Cast(Of ListViewItem).Select(Function(it) it.Text.Substring(strRoot.Length)).OrderBy(Function(s) s, StringComparer.Ordinal).ToArray
    End Function

    <Fact>
    Public Sub StartShowsThreeGroupsAndIcon()
        Assert.Same(GetType(Form1), GetType(Form1).Assembly.EntryPoint.DeclaringType)
        ' The controls must appear in exactly this order.
        Assert.Equal({"RESULT: ", "Step #1 - Select Directory", "Other Settings"}, frm.Controls.Cast(Of Control).Select(Function(c) c.Text))
        Assert.Equal(16, frm.Icon.Width)
    End Sub

    <Fact>
    Public Sub BrowseButtonPutsPickedFolderInPathBox()
        frm.FolderBrowserDialog1.SelectedPath = Make()
        ' The folder dialog must appear exactly once and is accepted with the preset path.
        Assert.Single(Answered(frm.Button2))
        Assert.Equal(strRoot, frm.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub CreateListListsFoldersAndFiles()
        frm.TextBox1.Text = Make("Été dir/", "Été dir/sous/", "Été dir/sous/b.txt", "Été dir/a.txt", "top.txt")
        frm.Button1.PerformClick()
        Assert.Equal("", frm.ListView1.Items(0).Text.Substring(strRoot.Length))
        Assert.Equal({"", "/Été dir", "/Été dir/sous"}, Items(frm.ListView1))
        Assert.Equal({"/top.txt", "/Été dir/a.txt", "/Été dir/sous/b.txt"}, Items(frm.ListView2))
        ' The root counts as one of the three folders.
        Assert.Equal("RESULT: 3 Folders containing 3 Files", frm.GroupBox4.Text)

        ' With the box cleared, only the root and its own files are listed.
        frm.CheckBox3.Checked = False
        frm.Button1.PerformClick()
        Assert.Equal({""}, Items(frm.ListView1))
        Assert.Equal({"/top.txt"}, Items(frm.ListView2))
        Assert.Equal("RESULT: 1 Folders containing 1 Files", frm.GroupBox4.Text)
    End Sub

    <Fact>
    Public Sub RunRenamesToAccentFreeNamesAndListsAgain()
        ' "Été dir 2" and "Été dir 2 b" begin with a sibling's name. Ou and Nu.txt take the names
        ' that Où and Ñu.txt would get, so those two stay as they are.
        frm.TextBox1.Text = Make("Café au lait.txt", "plain.txt", "Été dir/", "Été dir/naïve.doc", "Été dir 2 b/", "Été dir 2/", "Où/", "Où/Là/", "Ou/", "Ñu.txt", "Nu.txt")
        frm.Button1.PerformClick()
        frm.ComboBox2.Text = "With Underscores [ _ ]"
        frm.Button3.PerformClick()
        Assert.True(File.Exists(Path.Combine(strRoot, "Cafe_au_lait.txt")))
        Assert.True(File.Exists(Path.Combine(strRoot, "plain.txt")))
        Assert.True(File.Exists(Path.Combine(strRoot, "Ete_dir/naive.doc")))
        Assert.False(Directory.Exists(Path.Combine(strRoot, "Été dir")))
        ' The seven folders are the root, three renamed "Ete" folders, "Ou" and "Où", and "Où/Là"
        ' renamed to "Où/La". "/Ou" sorts before "/Où" because 'u' comes before 'ù'.
        Assert.Equal({"", "/Ete_dir", "/Ete_dir_2", "/Ete_dir_2_b", "/Ou", "/Où", "/Où/La"}, Items(frm.ListView1))
        Assert.Equal({"/Cafe_au_lait.txt", "/Ete_dir/naive.doc", "/Nu.txt", "/plain.txt", "/Ñu.txt"}, Items(frm.ListView2))
        Assert.Equal("RESULT: 7 Folders containing 5 Files", frm.GroupBox4.Text)

        ' A path typed with a trailing separator has no final folder name to rename.
        frm.TextBox1.Text = strRoot & "/"
        frm.Button1.PerformClick()
        frm.Button3.PerformClick()
        ' The counts match the earlier run, so nothing was renamed a second time.
        Assert.Equal("RESULT: 7 Folders containing 5 Files", frm.GroupBox4.Text)
    End Sub

    <Fact>
    Public Sub MistakesShowTheirMessages()
        frm.TextBox1.Text = ""
        Assert.Equal({"Make sure to enter path!"}, Answered(frm.Button1))
        Assert.Equal({"Path Not Selected!"}, Answered(frm.Button3))
        frm.TextBox1.Text = Make("Été/")
        ' Run is refused because no list was made for this path, so "Été" keeps its name.
        Assert.Equal({"Select the path and create the list first!"}, Answered(frm.Button3))
        Assert.True(Directory.Exists(Path.Combine(strRoot, "Été")))
        frm.TextBox1.Text = Path.Combine(strRoot, "none")
        ' A folder that does not exist gives a single message.
        Assert.Single(Answered(frm.Button1))
        ' After the failure the form is left usable.
        Assert.True(frm.GroupBox1.Enabled AndAlso Not frm.Label7.Visible)
    End Sub

End Class

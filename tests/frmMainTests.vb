<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Each job of frmMain, driven as a user would: the form is shown so that frmMain_Load runs, controls are
' set and buttons and menus pressed. The remembered folder and the current folder are shared, so the
' tests run one at a time, and the remembered folder is put back afterwards.
Public Class frmMainTests
    Implements IDisposable

    ''' <summary>
    ''' Read when the instance is built, which xUnit does once per test, so Dispose can write the
    ''' user's remembered folder back after a test overwrites it.
    ''' </summary>
    Private ReadOnly mRemembered As String = GetSetting("Renamer", "FN", "Folder", "")
    ''' <summary>
    ''' Every temporary folder and form a test creates is recorded here so Dispose can remove it,
    ''' even when an assertion fails part way through.
    ''' </summary>
    Private ReadOnly mFolders As New List(Of String)
    Private ReadOnly mForms As New List(Of System.Windows.Forms.Form)

    Private Function NewFolder(ByVal ParamArray Files() As String) As String
        ' A GUID in the name keeps each test's folder apart from the others and from leftovers of
        ' earlier runs.
        Dim sFolder As String = IO.Path.Combine(IO.Path.GetTempPath(), "FileRenameTests-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(sFolder)
        For Each sFile As String In Files
            ' Each file holds its own name as content, so a file with a given name is never empty.
            IO.File.WriteAllText(IO.Path.Combine(sFolder, sFile), sFile)
        Next
        mFolders.Add(sFolder)
        Return sFolder
    End Function

    Private Function Shown(Of T As {System.Windows.Forms.Form, New})() As T
        Dim frm As New T
        ' The form is recorded before Show, so Dispose still frees it if showing throws.
        mForms.Add(frm)
        frm.Show()
        Return frm
    End Function

    ' Opens frmMain on Folder as the user would: typed into txtFolder.
    Private Function OpenIn(ByVal Folder As String) As frmMain
        Dim frm As frmMain = Shown(Of frmMain)()
        ' Setting Text stands in for typing; the later assertions expect the list, the extension
        ' choices and the remembered folder to follow from this change alone.
        frm.txtFolder.Text = Folder
        Return frm
    End Function

    Private Shared Function OnDisk(ByVal Folder As String) As String()
        Dim sNames As String() = IO.Directory.GetFiles(Folder).Select(Function(s) IO.Path.GetFileName(s)).ToArray()
        ' Ordinal order puts capitals first, so "B.001" sorts before "a.000" on disk, unlike the
        ' case-insensitive order of the list.
        Array.Sort(sNames, StringComparer.Ordinal)
        Return sNames
    End Function

    Private Shared Function Listed(ByVal frm As frmMain) As String()
        ' The items are the bare file names, in the order the list holds them.
        Return frm.flstMain.Items.Cast(Of String)().ToArray()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each frm As System.Windows.Forms.Form In mForms
            frm.Dispose()
        Next
        ' The current folder is moved away first, because Windows cannot delete a folder that is a
        ' process's current directory.
        IO.Directory.SetCurrentDirectory(IO.Path.GetTempPath())
        For Each sFolder As String In mFolders
            ' The recursive delete also removes the files, including any the renames produced.
            IO.Directory.Delete(sFolder, True)
        Next
        SaveSetting("Renamer", "FN", "Folder", mRemembered)
    End Sub

    <Fact>
    Public Sub Start_ListsTheCurrentFolder_OrTheRememberedOneWhenItExists()
        Dim sCurrent As String = NewFolder("b.txt", "a.txt")
        Dim sRemembered As String = NewFolder("c.dat")
        IO.Directory.SetCurrentDirectory(sCurrent)

        ' The remembered folder points at a missing subfolder, so the form is expected to fall
        ' back to the current folder.
        SaveSetting("Renamer", "FN", "Folder", IO.Path.Combine(sRemembered, "gone"))
        Dim frm As frmMain = Shown(Of frmMain)()
        Assert.Equal(sCurrent, frm.txtFolder.Text)
        ' Files are listed by name, not in the order they were created.
        Assert.Equal({"a.txt", "b.txt"}, Listed(frm))

        SaveSetting("Renamer", "FN", "Folder", sRemembered)
        frm = Shown(Of frmMain)()
        Assert.Equal(sRemembered, frm.txtFolder.Text)
        Assert.Equal({"c.dat"}, Listed(frm))
    End Sub

    <Fact>
    Public Sub TypedFolder_ReloadsTheList_OffersEachExtensionOnce_AndIsRemembered()
        Dim sFolder As String = NewFolder("a.txt", "B.TXT", "c.tar.gz")
        Dim frm As frmMain = OpenIn(sFolder)

        Assert.Equal({"a.txt", "B.TXT", "c.tar.gz"}, Listed(frm))
        ' "txt" and "TXT" give one choice, "c.tar.gz" gives only "gz" from its last dot, and "*"
        ' stands for every file.
        Assert.Equal({"*", "gz", "txt"}, frm.cboExtensions.Items.Cast(Of String)().ToArray())
        Assert.Equal(sFolder, GetSetting("Renamer", "FN", "Folder", ""))

        ' A folder that does not exist gives an empty list rather than an error.
        frm.txtFolder.Text = IO.Path.Combine(sFolder, "missing")
        Assert.Empty(Listed(frm))
    End Sub

    <Fact>
    Public Sub FilterByExtension_ListsAndRenamesOnlyThoseFiles()
        Dim sFolder As String = NewFolder("a.txt", "B.TXT", "c.dat")
        Dim frm As frmMain = OpenIn(sFolder)

        frm.cboExtensions.SelectedItem = "txt"
        Assert.Equal({"a.txt", "B.TXT"}, Listed(frm))

        frm.btnRename.PerformClick()
        ' Only the filtered files are renamed, numbered in list order: a.txt becomes a.000 and
        ' B.TXT becomes B.001.
        Assert.Equal({"B.001", "a.000", "c.dat"}, OnDisk(sFolder))

        frm.cboExtensions.SelectedItem = "*"
        Assert.Equal({"a.000", "B.001", "c.dat"}, Listed(frm))

        frm.cboExtensions.SelectedItem = "dat"
        frm.txtFolder.Text = NewFolder("x.txt", "y.doc")
        ' The "dat" filter is still selected, yet both files are expected, so typing a new folder
        ' lists every file.
        Assert.Equal({"x.txt", "y.doc"}, Listed(frm))
    End Sub

    <Fact>
    Public Sub ExtensionSettings_NumberedCustomOrUnchanged_AndThePreviewFollows()
        Dim frm As frmMain = OpenIn(NewFolder())

        ' By default the name is kept and the extension becomes the counter in three digits, so 4
        ' gives "004".
        Assert.Equal("OriginalFilename.000", frm.lblExample.Text)
        Assert.Equal("photo.004", frm.GetNewFilename("photo.jpg", 4))

        frm.txtExtention.Text = "bak"
        frm.rbCustom.Checked = True
        Assert.True(frm.txtExtention.Visible)
        Assert.Equal("OriginalFilename.bak", frm.lblExample.Text)
        Assert.Equal("photo.bak", frm.GetNewFilename("photo.jpg", 4))

        ' rbNone keeps each file's own extension, and the counter is not used at all.
        frm.rbNone.Checked = True
        Assert.False(frm.txtExtention.Visible)
        Assert.Equal("OriginalFilename.ORG (original extention)", frm.lblExample.Text)
        Assert.Equal("photo.jpg", frm.GetNewFilename("photo.jpg", 4))
    End Sub

    <Fact>
    Public Sub FilenameSettings_BuildPrefixMainAndSuffix_AndThePreviewFollows()
        Dim frm As frmMain = OpenIn(NewFolder())

        frm.rbFileCustom.Checked = True
        Assert.True(frm.cboPrefix.Visible)
        Assert.Equal("OriginalFilename.000", frm.lblExample.Text)
        Assert.Equal("photo.004", frm.GetNewFilename("photo.jpg", 4))

        frm.txtPrefix.Text = "pre_"
        frm.cboPrefix.SelectedIndex = 3
        frm.cboMain.SelectedIndex = 1
        ' Judging by the expected names, these choices take the prefix from txtPrefix, keep the
        ' original name as the main part and append the counter as the suffix.
        frm.cboPostFix.SelectedIndex = 2
        Assert.True(frm.txtPrefix.Visible)
        Assert.Equal("pre_OriginalFilename000.000", frm.lblExample.Text)
        Assert.Equal("pre_photo004.004", frm.GetNewFilename("photo.jpg", 4))

        frm.rbFileNone.Checked = True
        Assert.False(frm.cboPrefix.Visible)
        Assert.Equal("photo.004", frm.GetNewFilename("photo.jpg", 4))
    End Sub

    <Fact>
    Public Sub ReplacePartOfFilename_IgnoresCase_AndTouchesTheNameOnly()
        Dim frm As frmMain = OpenIn(NewFolder())
        frm.rbNone.Checked = True
        frm.txtFind.Text = "ABC"
        frm.txtReplace.Text = "x"
        frm.chkReplace.Checked = True
        frm.rbFileCustom.Checked = True
        frm.txtPrefix.Text = "abc_"
        frm.cboPrefix.SelectedIndex = 3
        frm.cboMain.SelectedIndex = 1

        ' "abc" and "Abc" are both replaced, but only in the main name; the prefix and the ".abc"
        ' extension stay as they are.
        Assert.Equal("abc_x-x.abc", frm.GetNewFilename("abc-Abc.abc", 0))
    End Sub

    <Fact>
    Public Sub Rename_FromTheButtonAndTheMenu_RenamesOnDiskInListOrder()
        Dim sFolder As String = NewFolder("b.txt", "a.txt", "noext", "c.tar.gz")
        Dim frm As frmMain = OpenIn(sFolder)

        frm.btnRename.PerformClick()
        ' A name without a dot gets the counter appended, and "c.tar.gz" loses only its last
        ' extension.
        Assert.Equal({"a.000", "b.001", "c.tar.002", "noext.003"}, OnDisk(sFolder))
        Assert.Equal({"a.000", "b.001", "c.tar.002", "noext.003"}, Listed(frm))

        frm.rbCustom.Checked = True
        frm.mnuActionsRename.PerformClick()
        ' txtExtention is never set in this test, so the expected ".abc" is the text that box
        ' holds when the form opens.
        Assert.Equal({"a.abc", "b.abc", "c.tar.abc", "noext.abc"}, OnDisk(sFolder))
    End Sub

    <Fact>
    Public Sub About_ShowsTheVersion_AndOKClosesIt()
        Dim frm As frmAbout = Shown(Of frmAbout)()
        Assert.Equal(GetVersion(), frm.lblVersion.Text)
        ' The label is expected to read "Version " followed by at least a major and a minor
        ' number.
        Assert.Matches("^Version \d+\.\d+", frm.lblVersion.Text)

        frm.btnOK.PerformClick()
        Assert.False(frm.Visible)
    End Sub

    <Fact>
    Public Sub Exit_FromTheButtonAndTheMenu_ClosesTheWindow()
        Dim sFolder As String = NewFolder()
        Dim frm As frmMain = OpenIn(sFolder)
        frm.btnExit.PerformClick()
        ' Closing a modeless form disposes it, so IsDisposed shows that Exit actually closed the
        ' window.
        Assert.True(frm.IsDisposed)

        frm = OpenIn(sFolder)
        frm.mnuFileExit.PerformClick()
        Assert.True(frm.IsDisposed)
    End Sub

    <Fact>
    Public Sub ExtensionAndFolderRules_AsTheJobsCallThem()
        Dim sFolder As String = NewFolder("a.txt")

        Assert.Equal("gz", GetExtension("c.tar.gz"))
        Assert.Equal("README", RightOf("README", "."))

        Assert.True(DirExists(sFolder))
        Assert.True(DirExists(sFolder & "\"))
        Assert.False(DirExists(IO.Path.Combine(sFolder, "missing")))
        Assert.False(DirExists(""))

        ' GetPath is expected to return the folder of the assembly holding frmMain, ending in a
        ' separator.
        Assert.Equal(IO.Path.GetDirectoryName(GetType(frmMain).Assembly.Location) & IO.Path.DirectorySeparatorChar, GetPath())
    End Sub

End Class

' Renames every file shown in the folder file list to a name built from user-chosen parts. Setting
' the folder text box drives everything downstream: it repoints the file list, rebuilds the
' extension filter and saves the folder in settings. The extension radio buttons and the prefix,
' main and postfix combos feed two paths. BuildFilename writes a preview into a label, and
' GetNewFilename applies the same rules to real names with a running counter during Rename. The
' Loading flag must stay set through startup so the initial folder assignments don't overwrite the
' stored folder.
Option Explicit On 
Public Class frmMain

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub btnFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFolder.Click
        SelectFolder()

    End Sub

    ''' <summary>
    ''' If the dialog is cancelled, the folder is left as it was. Otherwise the text assignment
    ''' raises txtFolder_TextChanged, which does the rest of the work.
    ''' </summary>
    Public Sub SelectFolder()

        If Me.fldBrowse.ShowDialog() = DialogResult.Cancel Then Exit Sub

        Me.txtFolder.Text = Me.fldBrowse.SelectedPath

    End Sub

    ''' <summary>
    ''' This runs on every text change, including each keystroke when the folder is typed in, so the
    ''' file list and extension combo are rebuilt each time.
    ''' </summary>
    Private Sub txtFolder_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFolder.TextChanged
        flstMain.Path = Me.txtFolder.Text
        Me.ttMain.SetToolTip(Me.txtFolder, Me.txtFolder.Text)

        UpdateExtensions()

        ' The save is skipped during load so that startup assignments don't replace the stored
        ' folder before it has been read.
        If Loading = False Then
            SaveSetting("Renamer", "FN", "Folder", Me.txtFolder.Text)
        End If

    End Sub

    ''' <summary>
    ''' True only while frmMain_Load runs; txtFolder_TextChanged checks it to suppress the settings
    ''' write.
    ''' </summary>
    Dim Loading As Boolean
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sDir As String
        Loading = True
        ' Assigning the list's current path first fills the extension combo even when no saved
        ' folder exists.
        Me.txtFolder.Text = flstMain.Path


        ' Prefix index 1 means the original name in GetComboName, and main and postfix start at
        ' index 0, which means empty. So the default renaming keeps each name, e.g. "photo.jpg"
        ' becomes "photo" plus the new extension.
        Me.cboPrefix.SelectedIndex = 1
        Me.cboMain.SelectedIndex = 0
        Me.cboPostFix.SelectedIndex = 0

        sDir = GetSetting("Renamer", "FN", "Folder", "")
        ' A saved folder is used only if it still exists; otherwise the list's default path stays.
        If DirExists(sDir) = True Then Me.txtFolder.Text = sDir

        Loading = False
    End Sub

    Private Sub mnuFileExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileExit.Click
        'Close

        Me.Close()

    End Sub

    ''' <summary>
    ''' Gathers the lowercased extension of each listed file, keeping one entry per extension. "*"
    ''' is put first, and the other entries follow hashtable key order, not file order. A file whose
    ''' extension lookup throws is skipped.
    ''' </summary>
    Public Sub UpdateExtensions()
        Dim s As String, sFile As String
        Dim hash As New Hashtable

        Me.cboExtensions.Items.Clear()

        For Each sFile In flstMain.Items

            Try
                s = LCase$(GetExtension(sFile))

                'We want ONLY unique extensions
                If hash.ContainsValue(s) = False Then
                    ' Key and value are the same, so ContainsValue acts as a key check and Add
                    ' never meets a duplicate key.
                    hash.Add(s, s)
                End If
            Catch ex As Exception

            End Try

        Next sFile

        Me.cboExtensions.Items.Add("*")

        For Each s In hash.Keys
            Me.cboExtensions.Items.Add(s)

        Next s

        ' Selecting "*" raises cboExtensions_SelectedIndexChanged, which resets the list pattern
        ' to "*.*".
        Me.cboExtensions.SelectedItem = "*"

    End Sub

    Private Sub cboExtensions_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboExtensions.SelectedIndexChanged
        Dim sPattern As String

        ' For example, "txt" gives "*.txt" and "*" gives "*.*".
        sPattern = CStr("*." & Me.cboExtensions.SelectedItem)

        flstMain.Pattern = sPattern
        flstMain.Refresh()

    End Sub
    ''' <summary>
    ''' The custom extension box is visible only for the custom option; the preview is rebuilt
    ''' either way.
    ''' </summary>
    Public Sub ExtentionSelect()

        If rbCustom.Checked = True Then
            txtExtention.Visible = True
        Else
            txtExtention.Visible = False
        End If

        BuildFilename()

    End Sub

    Private Sub rbCustom_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbCustom.CheckedChanged
        ExtentionSelect()
    End Sub

    Private Sub rbNumbered_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbNumbered.CheckedChanged
        ExtentionSelect()
    End Sub

    Private Sub rbNone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbNone.CheckedChanged
        ExtentionSelect()
    End Sub

    ''' <summary>
    ''' Everything is hidden first; the combos come back only in custom name mode, and ComboSelect
    ''' then decides the text boxes.
    ''' </summary>
    Public Sub FileNameSelect()
        'Toggle visible/invisible textboxes

        txtPostFix.Visible = False
        txtPrefix.Visible = False
        txtMain.Visible = False
        cboPrefix.Visible = False
        cboPostFix.Visible = False
        cboMain.Visible = False

        If rbFileCustom.Checked = True Then
            txtPostFix.Visible = False
            txtPrefix.Visible = False
            txtMain.Visible = False
            cboPrefix.Visible = True
            cboPostFix.Visible = True
            cboMain.Visible = True
        End If


        ComboSelect()

    End Sub

    Public Sub ComboSelect()

        ' Index 3 is the custom-text choice in GetComboName, so a text box is shown only when its
        ' combo is set to it.
        Me.txtPrefix.Visible = (cboPrefix.SelectedIndex = 3)
        Me.txtPostFix.Visible = (cboPostFix.SelectedIndex = 3)
        Me.txtMain.Visible = (cboMain.SelectedIndex = 3)


        BuildFilename()

    End Sub

    ''' <summary>
    ''' The preview uses placeholder text and GetComboName's default count of 0. For example, prefix
    ''' as original, main as numbered and the numbered extension give "OriginalFilename000.000".
    ''' </summary>
    Public Sub BuildFilename()
        Dim sExtention As String
        Dim sFilename As String

        'Example: OriginalFilename.000 ( if the ReNumber is on. )

        sExtention = "000"
        If rbCustom.Checked = True Then sExtention = txtExtention.Text
        If rbNone.Checked = True Then sExtention = "ORG (original extention)"

        'Filename
        sFilename = "OriginalFilename"
        If rbFileCustom.Checked = True Then
            sFilename = ""
            sFilename = sFilename & GetComboName(cboPrefix, txtPrefix.Text)
            sFilename = sFilename & GetComboName(cboMain, txtMain.Text)
            sFilename = sFilename & GetComboName(cboPostFix, txtPostFix.Text)
        End If

        Me.lblExample.Text = sFilename & "." & sExtention
    End Sub
    ''' <summary>
    ''' With an extension found, the name is cut by the extension's length plus one for the dot. For
    ''' example, "a.b.jpg" with sExt "jpg" gives 7 - 3 - 1 = 3 characters, "a.b".
    ''' </summary>
    Public Function GetNewFilename(ByVal OriginalFilename As String, ByVal Count As Long) As String
        'We need to get these because of the custom stuff below
        Dim sExt As String, sTemp As String
        Dim sNewExt As String, sName As String

        'Get extension
        sExt = RightOf(OriginalFilename, ".")
        If sExt = OriginalFilename Then

            'NO extension did NOT exist
            sExt = ""
            sName = OriginalFilename

        Else

            sName = Strings.Left(OriginalFilename, Len(OriginalFilename) - Len(sExt) - 1)
        End If

        'Get new extension
        sNewExt = Format$(Count, "000")

        If Me.rbCustom.Checked = True Then sNewExt = txtExtention.Text
        If Me.rbNone.Checked = True Then sNewExt = sExt

        'Replace, if any...
        If Me.chkReplace.Checked = True Then
            ' Replacement ignores case and touches only the name part, so the changed name is what
            ' GetComboName inserts for the original-name choice.
            sName = Replace(sName, Me.txtFind.Text, Me.txtReplace.Text, , , CompareMethod.Text)
        End If

        'Add prefix, postfix, etc
        sTemp = sName
        ' For example, prefix custom "img_", main numbered, postfix empty, Count 4 and the
        ' numbered extension give "img_004.004".
        If rbFileCustom.Checked = True Then
            sTemp = ""
            sTemp = sTemp & GetComboName(cboPrefix, txtPrefix.Text, sName, Count)
            sTemp = sTemp & GetComboName(cboMain, txtMain.Text, sName, Count)
            sTemp = sTemp & GetComboName(cboPostFix, txtPostFix.Text, sName, Count)

        End If

        Return sTemp & "." & sNewExt


    End Function

    ''' <summary>
    ''' An index outside 0 to 3, such as -1, matches no Case and returns Nothing, which concatenates
    ''' as an empty string.
    ''' </summary>
    Public Function GetComboName(ByVal cbo As ComboBox, ByVal CustomText As String, Optional ByVal OriginalFilename As String = "OriginalFilename", Optional ByVal Count As Long = 0) As String

        Select Case cbo.SelectedIndex

            Case 0
                Return ""

            Case 1
                Return OriginalFilename

            Case 2
                'Numbered
                Return Format$(Count, "000")

            Case 3
                Return CustomText
        End Select

    End Function
    Private Sub rbFileNone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFileNone.CheckedChanged
        FileNameSelect()


    End Sub

    Private Sub rbFileCustom_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFileCustom.CheckedChanged
        FileNameSelect()


    End Sub


    Private Sub cboPrefix_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPrefix.SelectedIndexChanged
        ComboSelect()

    End Sub

    Private Sub cboMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMain.SelectedIndexChanged
        ComboSelect()

    End Sub

    Private Sub cboPostFix_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPostFix.SelectedIndexChanged
        ComboSelect()

    End Sub

    Private Sub btnRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRename.Click
        Rename()
    End Sub


    Public Sub Rename()
        Dim sPath As String

        Dim Count As Long
        Dim sNewFileName As String
        Dim sNewFullPath As String, sOldFullPath As String

        ' The trailing backslash lets file names be appended directly.
        sPath = Me.txtFolder.Text & "\"
        If DirExists(sPath) = False Then

            MsgBox("Please select a valid folder.", MsgBoxStyle.Information, "Information")
            Exit Sub

        End If


        Count = 0

        'Rename files

        Dim iErr As Long
        Dim sError As String

        iErr = 0
        sError = ""

        Dim sFile As String

        ' A rename that fails, for example because two files map to the same target name, is
        ' recorded and the loop goes on.
        For Each sFile In flstMain.Items


            sNewFileName = GetNewFilename(sFile, Count)

            Try
                sOldFullPath = sPath & sFile
                sNewFullPath = sPath & sNewFileName

                FileSystem.Rename(sOldFullPath, sNewFullPath)

            Catch ex As Exception
                iErr = iErr + 1
                sError = sError & sFile & ": " & ex.Message & vbNewLine

            End Try


            ' The increment sits outside the Try, so a failed file still uses up its number and
            ' later numbers keep matching list position.
            Count = Count + 1
        Next sFile

        ' Every failure is reported at once, in a single message after the loop.
        If iErr > 0 Then MsgBox(sError, vbExclamation + vbOKOnly, "Could Not Rename All Files")

        flstMain.Refresh()

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        'Close

        Me.Close()

    End Sub

    Private Sub mnuActionsFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuActionsFolder.Click
        SelectFolder()

    End Sub

    Private Sub mnuFileSelectFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileSelectFolder.Click
        SelectFolder()

    End Sub

    Private Sub mnuActionsRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuActionsRename.Click
        Rename()
    End Sub

    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click
        ' The About form is shown modally, so the main form waits until it closes.
        Dim FRM As New frmAbout
        FRM.ShowDialog()
    End Sub


End Class

Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents rbNumbered As System.Windows.Forms.RadioButton
    Friend WithEvents mnuMain As System.Windows.Forms.MainMenu
    Friend WithEvents fldBrowse As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbCustom As System.Windows.Forms.RadioButton
    Friend WithEvents txtExtention As System.Windows.Forms.TextBox
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents txtFolder As System.Windows.Forms.TextBox
    Friend WithEvents btnFolder As System.Windows.Forms.Button
    Friend WithEvents flstMain As Microsoft.VisualBasic.Compatibility.VB6.FileListBox
    Friend WithEvents ttMain As System.Windows.Forms.ToolTip
    Friend WithEvents mnuFileExit As System.Windows.Forms.MenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents mnuHelpAbout As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelpContents As System.Windows.Forms.MenuItem
    Friend WithEvents txtReplace As System.Windows.Forms.TextBox
    Friend WithEvents txtFind As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkReplace As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents mnuActionsRename As System.Windows.Forms.MenuItem
    Friend WithEvents mnuActionsFolder As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileSelectFolder As System.Windows.Forms.MenuItem
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents cboExtensions As System.Windows.Forms.ComboBox
    Friend WithEvents btnRename As System.Windows.Forms.Button
    Friend WithEvents lblExample As System.Windows.Forms.Label
    Friend WithEvents rbNone As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cboPostFix As System.Windows.Forms.ComboBox
    Friend WithEvents cboMain As System.Windows.Forms.ComboBox
    Friend WithEvents cboPrefix As System.Windows.Forms.ComboBox
    Friend WithEvents txtPostFix As System.Windows.Forms.TextBox
    Friend WithEvents txtMain As System.Windows.Forms.TextBox
    Friend WithEvents rbFileCustom As System.Windows.Forms.RadioButton
    Friend WithEvents txtPrefix As System.Windows.Forms.TextBox
    Friend WithEvents rbFileNone As System.Windows.Forms.RadioButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.mnuMain = New System.Windows.Forms.MainMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.mnuFileSelectFolder = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.mnuFileExit = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.mnuActionsFolder = New System.Windows.Forms.MenuItem()
        Me.mnuActionsRename = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.mnuHelpContents = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.mnuHelpAbout = New System.Windows.Forms.MenuItem()
        Me.fldBrowse = New System.Windows.Forms.FolderBrowserDialog()
        Me.flstMain = New Microsoft.VisualBasic.Compatibility.VB6.FileListBox()
        Me.txtFolder = New System.Windows.Forms.TextBox()
        Me.btnFolder = New System.Windows.Forms.Button()
        Me.ttMain = New System.Windows.Forms.ToolTip(Me.components)
        Me.cboExtensions = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtExtention = New System.Windows.Forms.TextBox()
        Me.rbNone = New System.Windows.Forms.RadioButton()
        Me.rbCustom = New System.Windows.Forms.RadioButton()
        Me.rbNumbered = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cboPostFix = New System.Windows.Forms.ComboBox()
        Me.cboMain = New System.Windows.Forms.ComboBox()
        Me.cboPrefix = New System.Windows.Forms.ComboBox()
        Me.txtPostFix = New System.Windows.Forms.TextBox()
        Me.txtMain = New System.Windows.Forms.TextBox()
        Me.txtPrefix = New System.Windows.Forms.TextBox()
        Me.rbFileCustom = New System.Windows.Forms.RadioButton()
        Me.rbFileNone = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblExample = New System.Windows.Forms.Label()
        Me.btnRename = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtReplace = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtFind = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkReplace = New System.Windows.Forms.CheckBox()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem5})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFileSelectFolder, Me.MenuItem3, Me.mnuFileExit})
        Me.MenuItem1.Text = "File"
        '
        'mnuFileSelectFolder
        '
        Me.mnuFileSelectFolder.Index = 0
        Me.mnuFileSelectFolder.Text = "Select &Folder..."
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.Text = "-"
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Index = 2
        Me.mnuFileExit.Text = "E&xit"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuActionsFolder, Me.mnuActionsRename})
        Me.MenuItem2.Text = "Actions"
        '
        'mnuActionsFolder
        '
        Me.mnuActionsFolder.Index = 0
        Me.mnuActionsFolder.Text = "Select Folder..."
        '
        'mnuActionsRename
        '
        Me.mnuActionsRename.Index = 1
        Me.mnuActionsRename.Text = "Rename Files"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 2
        Me.MenuItem5.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHelpContents, Me.MenuItem7, Me.mnuHelpAbout})
        Me.MenuItem5.Text = "Help"
        '
        'mnuHelpContents
        '
        Me.mnuHelpContents.Enabled = False
        Me.mnuHelpContents.Index = 0
        Me.mnuHelpContents.Text = "Contents..."
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 1
        Me.MenuItem7.Text = "-"
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Index = 2
        Me.mnuHelpAbout.Text = "About..."
        '
        'flstMain
        '
        Me.flstMain.Location = New System.Drawing.Point(8, 40)
        Me.flstMain.Name = "flstMain"
        Me.flstMain.Pattern = "*.*"
        Me.flstMain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.flstMain.Size = New System.Drawing.Size(296, 186)
        Me.flstMain.TabIndex = 0
        '
        'txtFolder
        '
        Me.txtFolder.Location = New System.Drawing.Point(8, 8)
        Me.txtFolder.Name = "txtFolder"
        Me.txtFolder.Size = New System.Drawing.Size(272, 20)
        Me.txtFolder.TabIndex = 1
        Me.txtFolder.Text = ""
        '
        'btnFolder
        '
        Me.btnFolder.Location = New System.Drawing.Point(280, 8)
        Me.btnFolder.Name = "btnFolder"
        Me.btnFolder.Size = New System.Drawing.Size(24, 20)
        Me.btnFolder.TabIndex = 2
        Me.btnFolder.Text = "..."
        '
        'cboExtensions
        '
        Me.cboExtensions.Location = New System.Drawing.Point(185, 230)
        Me.cboExtensions.Name = "cboExtensions"
        Me.cboExtensions.Size = New System.Drawing.Size(121, 21)
        Me.cboExtensions.Sorted = True
        Me.cboExtensions.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(75, 235)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 14)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Filter by extension"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtExtention)
        Me.GroupBox1.Controls.Add(Me.rbNone)
        Me.GroupBox1.Controls.Add(Me.rbCustom)
        Me.GroupBox1.Controls.Add(Me.rbNumbered)
        Me.GroupBox1.Location = New System.Drawing.Point(315, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(295, 100)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Extension Settings"
        '
        'txtExtention
        '
        Me.txtExtention.Location = New System.Drawing.Point(125, 45)
        Me.txtExtention.Name = "txtExtention"
        Me.txtExtention.Size = New System.Drawing.Size(95, 20)
        Me.txtExtention.TabIndex = 3
        Me.txtExtention.Text = "abc"
        Me.txtExtention.Visible = False
        '
        'rbNone
        '
        Me.rbNone.Location = New System.Drawing.Point(15, 65)
        Me.rbNone.Name = "rbNone"
        Me.rbNone.Size = New System.Drawing.Size(170, 24)
        Me.rbNone.TabIndex = 2
        Me.rbNone.Text = "Leave unchanged"
        '
        'rbCustom
        '
        Me.rbCustom.Location = New System.Drawing.Point(15, 45)
        Me.rbCustom.Name = "rbCustom"
        Me.rbCustom.Size = New System.Drawing.Size(150, 24)
        Me.rbCustom.TabIndex = 1
        Me.rbCustom.Text = "Custom Extension"
        '
        'rbNumbered
        '
        Me.rbNumbered.Checked = True
        Me.rbNumbered.Location = New System.Drawing.Point(15, 25)
        Me.rbNumbered.Name = "rbNumbered"
        Me.rbNumbered.Size = New System.Drawing.Size(225, 24)
        Me.rbNumbered.TabIndex = 0
        Me.rbNumbered.TabStop = True
        Me.rbNumbered.Text = "Numbered Extension (000, 001, 002...)"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cboPostFix)
        Me.GroupBox2.Controls.Add(Me.cboMain)
        Me.GroupBox2.Controls.Add(Me.cboPrefix)
        Me.GroupBox2.Controls.Add(Me.txtPostFix)
        Me.GroupBox2.Controls.Add(Me.txtMain)
        Me.GroupBox2.Controls.Add(Me.txtPrefix)
        Me.GroupBox2.Controls.Add(Me.rbFileCustom)
        Me.GroupBox2.Controls.Add(Me.rbFileNone)
        Me.GroupBox2.Location = New System.Drawing.Point(315, 115)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(295, 140)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Filename Settings"
        '
        'cboPostFix
        '
        Me.cboPostFix.Items.AddRange(New Object() {"(None)", "Filename (original)", "Numbered (000, 001, 002...)", "Custom >>"})
        Me.cboPostFix.Location = New System.Drawing.Point(30, 110)
        Me.cboPostFix.Name = "cboPostFix"
        Me.cboPostFix.Size = New System.Drawing.Size(121, 21)
        Me.cboPostFix.TabIndex = 12
        Me.cboPostFix.Visible = False
        '
        'cboMain
        '
        Me.cboMain.Items.AddRange(New Object() {"(None)", "Filename (original)", "Numbered (000, 001, 002...)", "Custom >>"})
        Me.cboMain.Location = New System.Drawing.Point(30, 85)
        Me.cboMain.Name = "cboMain"
        Me.cboMain.Size = New System.Drawing.Size(121, 21)
        Me.cboMain.TabIndex = 11
        Me.cboMain.Visible = False
        '
        'cboPrefix
        '
        Me.cboPrefix.Items.AddRange(New Object() {"(None)", "Filename (original)", "Numbered (000, 001, 002...)", "Custom >>"})
        Me.cboPrefix.Location = New System.Drawing.Point(30, 60)
        Me.cboPrefix.Name = "cboPrefix"
        Me.cboPrefix.Size = New System.Drawing.Size(121, 21)
        Me.cboPrefix.TabIndex = 10
        Me.cboPrefix.Visible = False
        '
        'txtPostFix
        '
        Me.txtPostFix.Location = New System.Drawing.Point(155, 110)
        Me.txtPostFix.Name = "txtPostFix"
        Me.txtPostFix.Size = New System.Drawing.Size(110, 20)
        Me.txtPostFix.TabIndex = 6
        Me.txtPostFix.Text = "abc"
        Me.txtPostFix.Visible = False
        '
        'txtMain
        '
        Me.txtMain.Location = New System.Drawing.Point(155, 85)
        Me.txtMain.Name = "txtMain"
        Me.txtMain.Size = New System.Drawing.Size(110, 20)
        Me.txtMain.TabIndex = 5
        Me.txtMain.Text = "abc"
        Me.txtMain.Visible = False
        '
        'txtPrefix
        '
        Me.txtPrefix.Location = New System.Drawing.Point(155, 60)
        Me.txtPrefix.Name = "txtPrefix"
        Me.txtPrefix.Size = New System.Drawing.Size(110, 20)
        Me.txtPrefix.TabIndex = 4
        Me.txtPrefix.Text = "abc"
        Me.txtPrefix.Visible = False
        '
        'rbFileCustom
        '
        Me.rbFileCustom.Location = New System.Drawing.Point(15, 40)
        Me.rbFileCustom.Name = "rbFileCustom"
        Me.rbFileCustom.TabIndex = 1
        Me.rbFileCustom.Text = "Custom"
        '
        'rbFileNone
        '
        Me.rbFileNone.Checked = True
        Me.rbFileNone.Location = New System.Drawing.Point(15, 20)
        Me.rbFileNone.Name = "rbFileNone"
        Me.rbFileNone.Size = New System.Drawing.Size(200, 24)
        Me.rbFileNone.TabIndex = 0
        Me.rbFileNone.TabStop = True
        Me.rbFileNone.Text = "Leave unchanged"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblExample)
        Me.GroupBox3.Location = New System.Drawing.Point(10, 285)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(295, 45)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Example"
        '
        'lblExample
        '
        Me.lblExample.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExample.Location = New System.Drawing.Point(10, 20)
        Me.lblExample.Name = "lblExample"
        Me.lblExample.Size = New System.Drawing.Size(275, 15)
        Me.lblExample.TabIndex = 0
        Me.lblExample.Text = "OriginalFilename.000"
        '
        'btnRename
        '
        Me.btnRename.Location = New System.Drawing.Point(535, 335)
        Me.btnRename.Name = "btnRename"
        Me.btnRename.TabIndex = 8
        Me.btnRename.Text = "Rename >>"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtReplace)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.txtFind)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.chkReplace)
        Me.GroupBox4.Location = New System.Drawing.Point(315, 260)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(295, 70)
        Me.GroupBox4.TabIndex = 10
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Replace Filename Text"
        '
        'txtReplace
        '
        Me.txtReplace.Location = New System.Drawing.Point(180, 40)
        Me.txtReplace.Name = "txtReplace"
        Me.txtReplace.Size = New System.Drawing.Size(110, 20)
        Me.txtReplace.TabIndex = 8
        Me.txtReplace.Text = "abc"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(145, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "with"
        '
        'txtFind
        '
        Me.txtFind.Location = New System.Drawing.Point(50, 40)
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(90, 20)
        Me.txtFind.TabIndex = 7
        Me.txtFind.Text = "abc"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(5, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Replace"
        '
        'chkReplace
        '
        Me.chkReplace.Location = New System.Drawing.Point(5, 15)
        Me.chkReplace.Name = "chkReplace"
        Me.chkReplace.Size = New System.Drawing.Size(230, 24)
        Me.chkReplace.TabIndex = 0
        Me.chkReplace.Text = "Replace part of filename"
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(10, 335)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.TabIndex = 11
        Me.btnExit.Text = "Exit"
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(619, 365)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.btnRename)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboExtensions)
        Me.Controls.Add(Me.btnFolder)
        Me.Controls.Add(Me.txtFolder)
        Me.Controls.Add(Me.flstMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = (CType(resources.GetObject("$this.Icon"), System.Drawing.Icon))
        Me.Menu = Me.mnuMain
        Me.Name = "frmMain"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PS File Renamer"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class

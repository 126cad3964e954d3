''' <summary>
''' A folder picker used to save a file. The user picks a top-level folder from cboMainDir, drills
''' into subfolders by clicking names, and steps back up with PictureBox1. lstFolderHistory holds
''' the trail of paths from the root folder to the current one. lblNosItem shows its count, and that
''' label text is read back as a number to index the trail. lstSubFolderName and lstSubFolderPath
''' are parallel lists, so index i in one matches index i in the other. txtSaveIn holds the current
''' folder, and PictureBox2 and PictureBox3 close the form with OK or Cancel.
''' </summary>
Public Class frmSaveDialog
    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        Me.VScrollBar1.Maximum = 125


    End Sub

#End Region


    Private Sub frmSaveDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim scrBounds As System.Drawing.Rectangle = Screen.PrimaryScreen.Bounds
        ' Centres the form on the primary screen; for example, a 1024-pixel screen and a 300-pixel
        ' form give X = (1024 - 300) / 2 = 362.
        Me.Location = New Point((scrBounds.Width - Me.Width) / 2, (scrBounds.Height - Me.Height) / 2)
        Me.btnTip.ForeColor = Color.White
        Me.btnTip.BackColor = Color.Blue
        Me.Panel1.BackColor = Color.FromArgb(224, 224, 224)

        ' DropDownList stops typed text, so SelectedItem is always one of the listed folder paths.
        Me.cboMainDir.DropDownStyle = ComboBoxStyle.DropDownList
        ' Setting SelectedIndex inside LoadRootDirectory raises cboMainDir_SelectedIndexChanged,
        ' so the first subfolder listing happens during Load.
        LoadRootDirectory()

    End Sub


    Private Sub LoadRootDirectory()
        ' On Windows CE the root is "\" and the scrollbar is shown; on other platforms the root is
        ' C:\ and the tip button is shown instead.
        If Environment.OSVersion.Platform = PlatformID.WinCE Then
            Try
                Me.VScrollBar1.Visible = True
                Me.btnTip.Visible = False

                Me.lblRootDir.Text = "Look in \"
                Dim drs As New System.IO.DirectoryInfo("\")
                Me.cboMainDir.Items.Clear()
                For Each dir As System.IO.DirectoryInfo In drs.GetDirectories
                    Me.cboMainDir.Items.Add(dir.FullName)
                Next
                ' If the root has no subdirectories, index 0 does not exist, and the resulting
                ' exception is reported by the catch below.
                Me.cboMainDir.SelectedIndex = 0

            Catch ex As Exception
                MsgBox("error: " & ex.Message, MsgBoxStyle.Critical, "unexpected error")
            End Try


        Else


            Try
                Me.VScrollBar1.Visible = False
                Me.btnTip.Visible = True

                Me.lblRootDir.Text = "Look in C:"
                Dim drs As New System.IO.DirectoryInfo("C:\")
                Me.cboMainDir.Items.Clear()
                For Each dir As System.IO.DirectoryInfo In drs.GetDirectories
                    Me.cboMainDir.Items.Add(dir.FullName)
                Next
                Me.cboMainDir.SelectedIndex = 0
            Catch ex As Exception
                MsgBox("error: " & ex.Message, MsgBoxStyle.Critical, "unexpected error")
            End Try

            ' Prefers C:\Users and falls back to C:\Documents and Settings; when neither is
            ' listed, findItem changes nothing and the first folder stays selected.
            If FolderExists("C:\Users") = True Then
                findItem(Me.cboMainDir, "C:\Users")
            Else
                findItem(Me.cboMainDir, "C:\Documents and Settings")
            End If


        End If



    End Sub

    ''' <summary>
    ''' Fills both lists in one loop in the same order, which keeps them index-aligned for
    ''' lstSubFolderName_SelectedIndexChanged.
    ''' </summary>
    Private Sub getSubDir()
        Try
            Me.lstSubFolderPath.Items.Clear()
            Me.lstSubFolderName.Items.Clear()
            Dim drs As New System.IO.DirectoryInfo(Me.cboMainDir.SelectedItem)
            For Each dir As System.IO.DirectoryInfo In drs.GetDirectories
                Me.lstSubFolderName.Items.Add(dir.Name)
                Me.lstSubFolderPath.Items.Add(dir.FullName)
            Next
        Catch ex As Exception
            MsgBox("error: " & ex.Message, MsgBoxStyle.Critical, "unexpected error")
        End Try


    End Sub

    ''' <summary>
    ''' Selects the last path segment of txtSaveIn; for "C:\Users\Data" the last "\" is at 8, so the
    ''' selection starts at 9 with length 4 ("Data"). With no backslash, intPos is -1 and the whole
    ''' text is selected.
    ''' </summary>
    Private Sub HighlightFolderOpened()
        Dim strPath As String = Me.txtSaveIn.Text
        Dim intPos As Integer = strPath.LastIndexOf("\")
        strPath = strPath.Substring(intPos + 1)
        Me.txtSaveIn.Focus()
        Me.txtSaveIn.SelectionStart = intPos + 1
        Me.txtSaveIn.SelectionLength = Len(strPath)
        Me.txtSaveIn.ScrollToCaret()
    End Sub


    ''' <summary>
    ''' Removes the last trail entry: lblNosItem holds the count, so count - 1 is the last index.
    ''' For example, a count of 3 removes index 2, the label becomes 2, and the up button stays
    ''' visible.
    ''' </summary>
    Private Sub DeleteOneItemUp()
        Try
            Dim intnos As Integer = Me.lblNosItem.Text - 1
            Me.lstFolderHistory.Items.RemoveAt(intnos)
            Me.lblNosItem.Text = Me.lstFolderHistory.Items.Count
            ' The label text is converted to a number for this comparison; the up button shows
            ' only when there is a level above the current one.
            If Me.lblNosItem.Text = 1 Then
                Me.PictureBox1.Visible = False
            Else
                Me.PictureBox1.Visible = True
            End If

        Catch ex As Exception
            MsgBox("error: " & ex.Message, MsgBoxStyle.Critical, "unexpected error")
        End Try
    End Sub

    Private Sub cboMainDir_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMainDir.SelectedIndexChanged
        ' Resets the trail to just the chosen root, so the up button can never climb above it.
        Me.lstFolderHistory.Items.Clear()
        Me.lstFolderHistory.Items.Add(Me.cboMainDir.SelectedItem)
        Me.lblNosItem.Text = Me.lstFolderHistory.Items.Count

        getSubDir()
        ' With the trail just reset to one entry, both branches end with PictureBox1 hidden.
        If Me.lstSubFolderName.Items.Count < 1 Then
            Me.PictureBox1.Visible = False
        Else
            Me.lblNosItem.Text = Me.lstFolderHistory.Items.Count
            If Me.lblNosItem.Text = 1 Then
                Me.PictureBox1.Visible = False
            Else
                Me.PictureBox1.Visible = True
            End If
        End If
        Me.txtSaveIn.Text = Me.cboMainDir.SelectedItem
        HighlightFolderOpened()
    End Sub


    Private Sub lstSubFolderName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstSubFolderName.SelectedIndexChanged
        ' Returns early when the list is empty.
        If Me.lstSubFolderName.Items.Count < 1 Then
            'here handles the condition where there are not any more sub folder
            Exit Sub
        End If

        Try
            ' Mirrors the clicked name onto the path list, which relies on the two lists being
            ' index-aligned.
            Me.lstSubFolderPath.SelectedIndex = Me.lstSubFolderName.SelectedIndex

            Me.txtSaveIn.Text = Me.lstSubFolderPath.SelectedItem
            ' Each drill-down appends one entry, so the trail grows by one per level.
            Me.lstFolderHistory.Items.Add(Me.txtSaveIn.Text)
            Me.lstSubFolderName.Items.Clear()
            Me.lstSubFolderPath.Items.Clear()
            Dim drs As New System.IO.DirectoryInfo(Me.txtSaveIn.Text)
            For Each dir As System.IO.DirectoryInfo In drs.GetDirectories
                Me.lstSubFolderName.Items.Add(dir.Name)
                Me.lstSubFolderPath.Items.Add(dir.FullName)
            Next
            If Me.lstSubFolderName.Items.Count < 1 Then
                'here handles the condition where there are not any more sub folder
            End If
        Catch ex As Exception
            MsgBox("error: " & ex.Message, MsgBoxStyle.Critical, "unexpected error")
        End Try

        ' Runs even when listing failed, so the selection still reflects the folder that was
        ' entered.
        HighlightFolderOpened()

        ' After a drill-down the trail normally has at least two entries, which reveals the up
        ' button.
        Me.lblNosItem.Text = Me.lstFolderHistory.Items.Count
        If Me.lblNosItem.Text = 1 Then
            Me.PictureBox1.Visible = False
        Else
            Me.PictureBox1.Visible = True
        End If

    End Sub

    Private Sub PictureBox1_ParentChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.ParentChanged
    End Sub

    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        ' Image 0 is the released look and image 1 the pressed look of the up button.
        Me.PictureBox1.Image = ImageList1.Images(0)
    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        Me.PictureBox1.Image = ImageList1.Images(1)
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Count - 2 is the index of the parent entry. For the trail [C:\Users, C:\Users\Data,
        ' C:\Users\Data\Logs] the count is 3, giving index 1 (C:\Users\Data). The button is hidden
        ' at count 1, so the index is not negative when clicked.
        Dim intnos As Integer = Me.lblNosItem.Text - 2
        Me.lstFolderHistory.SelectedIndex = intnos
        Me.txtSaveIn.Text = Me.lstFolderHistory.SelectedItem

        Try
            'here is to load the subfolders of the selected folder.
            '(in use with '   Me.lstSubFolderPath.Items.Clear()')
            Dim strfilePath As String
            Dim sfiles() As String
            ' The path list and the name list are refilled by two separate reads of the same
            ' folder to keep the parallel layout.
            sfiles = System.IO.Directory.GetDirectories(Me.lstFolderHistory.SelectedItem)
            Me.lstSubFolderPath.Items.Clear()
            For Each strfilePath In sfiles
                Me.lstSubFolderPath.Items.Add(strfilePath)
            Next
        Catch ex As Exception
            MsgBox("error: " & ex.Message, MsgBoxStyle.Critical, "unexpected error")
        End Try

        Try
            'here is to load the subfolders  of the selected folder.
            ' (in use with '  Me.lstSubFolderName.Items.Clear() ')
            Me.lstSubFolderName.Items.Clear()
            Dim drs As New System.IO.DirectoryInfo(Me.lstFolderHistory.SelectedItem)
            For Each dir As System.IO.DirectoryInfo In drs.GetDirectories
                Me.lstSubFolderName.Items.Add(dir.Name)
            Next

        Catch ex As Exception
            MsgBox("error: " & ex.Message, MsgBoxStyle.Critical, "unexpected error")
        End Try

        HighlightFolderOpened()
        ' Must come after the parent entry is read, because it removes the last entry and rewrites
        ' lblNosItem.
        DeleteOneItemUp()
    End Sub


    Private Sub btnTip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTip.Click
        MsgBox("(1) This is a custom file save dialog. It only saves file to folders in C:\." _
         & vbCrLf & vbCrLf & "(2) Where is My Documents folder?" & vbCrLf & vbCrLf _
        & "For XP, My Documents folder is located at C:\Documents and Settings\<your log-in account name>\My Documents." _
        & vbCrLf & vbCrLf & "For Vista, Documents folder is located at C:\Users\<your log-in account name>\Documents.", MsgBoxStyle.Information, "Tips")
    End Sub


    Private Sub VScrollBar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
        ' Moves Panel1 upward by the scroll value; the constructor caps Maximum at 125, which
        ' bounds the offset.
        Me.Panel1.Top = -VScrollBar1.Value


    End Sub

    Private Sub Panel2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel2.GotFocus
    End Sub

    ''' <summary>
    ''' Draws a 176 x 40 outline by hand as four lines, then disposes the pen.
    ''' </summary>
    Private Sub Panel2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint
        ' just a simulated rectangle
        Dim grayPen As New Pen(Color.FromArgb(128, 128, 128))
        e.Graphics.DrawLine(grayPen, 0, 0, 0, 39)
        e.Graphics.DrawLine(grayPen, 175, 0, 175, 39)
        e.Graphics.DrawLine(grayPen, 0, 0, 175, 0)
        e.Graphics.DrawLine(grayPen, 0, 39, 175, 39)
        grayPen.Dispose()
    End Sub



    Private Sub PictureBox2_ParentChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.ParentChanged
    End Sub

    Private Sub PictureBox2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox2.MouseUp
        ' Restores the released image and the neutral panel colour; MouseDown sets the pressed
        ' pair.
        Me.PictureBox2.Image = ImageList2.Images(0)
        Me.Panel2.BackColor = Color.Silver
    End Sub


    Private Sub PictureBox2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox2.MouseDown
        Me.PictureBox2.Image = ImageList2.Images(1)
        Me.Panel2.BackColor = Color.LightGreen

    End Sub


    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        ' An empty file name keeps the dialog open; only a non-empty name reaches DialogResult.OK.
        If Me.txtFileName.Text = "" Then
            MsgBox("Pls enter the File Name", MsgBoxStyle.Information, "file name")
            Exit Sub
        End If

        ' DialogResult is set before Close so that the value is still there after the form closes.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub PictureBox3_ParentChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.ParentChanged
    End Sub

    Private Sub PictureBox3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox3.MouseUp
        Me.PictureBox3.Image = ImageList2.Images(2)
        Me.Panel2.BackColor = Color.Silver
    End Sub


    Private Sub PictureBox3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox3.MouseDown
        Me.PictureBox3.Image = ImageList2.Images(3)
        Me.Panel2.BackColor = Color.LightGreen
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        ' The cancel button closes with DialogResult.Cancel without checking any fields.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    ''' <summary>
    ''' Exact, case-sensitive match on each item's ToString. The untyped return is the matched
    ''' index, or Nothing when no item matches, in which case the selection is left unchanged.
    ''' </summary>
    Private Function findItem(ByVal cmb As ComboBox, ByVal text As String)

        Dim i As Integer
        Dim item
        For i = 0 To cmb.Items.Count - 1
            If cmb.Items(i).ToString = text Then
                item = i
                ' Changing SelectedIndex raises cboMainDir_SelectedIndexChanged, which reloads the
                ' subfolders and resets the trail.
                cmb.SelectedIndex = item
                Exit For
            End If
        Next

        Return item

    End Function


    Public Function FolderExists(ByVal FolderPath As String) As Boolean
        ' DirectoryInfo.Exists returns False rather than throwing for a path that is missing or
        ' cannot be accessed.
        Dim mFolder As New System.IO.DirectoryInfo(FolderPath)
        Return mFolder.Exists
    End Function



End Class

Partial Class frmSaveDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblRootDir As System.Windows.Forms.Label
    Friend WithEvents cboMainDir As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSaveIn As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblNosItem As System.Windows.Forms.Label
    Friend WithEvents lstSubFolderName As System.Windows.Forms.ListBox
    Friend WithEvents lstSubFolderPath As System.Windows.Forms.ListBox
    Friend WithEvents lstFolderHistory As System.Windows.Forms.ListBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents btnTip As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSaveDialog))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtFileName = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.lstSubFolderName = New System.Windows.Forms.ListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtSaveIn = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboMainDir = New System.Windows.Forms.ComboBox
        Me.lblRootDir = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.lstSubFolderPath = New System.Windows.Forms.ListBox
        Me.lblNosItem = New System.Windows.Forms.Label
        Me.lstFolderHistory = New System.Windows.Forms.ListBox
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.ImageList1 = New System.Windows.Forms.ImageList
        Me.btnTip = New System.Windows.Forms.Button
        Me.ImageList2 = New System.Windows.Forms.ImageList
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtFileName)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.lstSubFolderName)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtSaveIn)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.cboMainDir)
        Me.Panel1.Controls.Add(Me.lblRootDir)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Size = New System.Drawing.Size(224, 320)
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(8, 120)
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(184, 192)
        Me.Label4.Size = New System.Drawing.Size(32, 16)
        Me.Label4.Text = " .txt"
        '
        'txtFileName
        '
        Me.txtFileName.Location = New System.Drawing.Point(56, 190)
        Me.txtFileName.Size = New System.Drawing.Size(128, 20)
        Me.txtFileName.Text = "Result"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(0, 192)
        Me.Label3.Size = New System.Drawing.Size(72, 16)
        Me.Label3.Text = "File Name"
        '
        'lstSubFolderName
        '
        Me.lstSubFolderName.Location = New System.Drawing.Point(56, 88)
        Me.lstSubFolderName.Size = New System.Drawing.Size(164, 93)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(0, 88)
        Me.Label2.Size = New System.Drawing.Size(64, 16)
        Me.Label2.Text = "Sub folder"
        '
        'txtSaveIn
        '
        Me.txtSaveIn.Location = New System.Drawing.Point(56, 48)
        Me.txtSaveIn.Multiline = True
        Me.txtSaveIn.ReadOnly = True
        Me.txtSaveIn.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtSaveIn.Size = New System.Drawing.Size(164, 40)
        Me.txtSaveIn.Text = "Folder Path"
        Me.txtSaveIn.WordWrap = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(0, 48)
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.Text = "Save in"
        '
        'cboMainDir
        '
        Me.cboMainDir.Location = New System.Drawing.Point(56, 12)
        Me.cboMainDir.Size = New System.Drawing.Size(164, 21)
        '
        'lblRootDir
        '
        Me.lblRootDir.Location = New System.Drawing.Point(0, 16)
        Me.lblRootDir.Size = New System.Drawing.Size(72, 16)
        Me.lblRootDir.Text = "Look in C:"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Silver
        Me.Panel2.Controls.Add(Me.PictureBox3)
        Me.Panel2.Controls.Add(Me.PictureBox2)
        Me.Panel2.Location = New System.Drawing.Point(48, 216)
        Me.Panel2.Size = New System.Drawing.Size(176, 40)
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(104, 8)
        Me.PictureBox3.Size = New System.Drawing.Size(64, 24)
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(8, 8)
        Me.PictureBox2.Size = New System.Drawing.Size(64, 24)
        '
        'VScrollBar1
        '
        Me.VScrollBar1.LargeChange = 50
        Me.VScrollBar1.Location = New System.Drawing.Point(224, 8)
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(16, 176)
        Me.VScrollBar1.SmallChange = 10
        '
        'lstSubFolderPath
        '
        Me.lstSubFolderPath.Location = New System.Drawing.Point(280, 16)
        Me.lstSubFolderPath.Size = New System.Drawing.Size(296, 93)
        '
        'lblNosItem
        '
        Me.lblNosItem.Location = New System.Drawing.Point(280, 144)
        Me.lblNosItem.Size = New System.Drawing.Size(80, 16)
        Me.lblNosItem.Text = "nos item"
        '
        'lstFolderHistory
        '
        Me.lstFolderHistory.Location = New System.Drawing.Point(280, 168)
        Me.lstFolderHistory.Size = New System.Drawing.Size(296, 80)
        '
        'ImageList1
        '
        Me.ImageList1.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        Me.ImageList1.Images.Add(CType(resources.GetObject("resource1"), System.Drawing.Image))
        Me.ImageList1.ImageSize = New System.Drawing.Size(32, 32)
        '
        'btnTip
        '
        Me.btnTip.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular)
        Me.btnTip.Location = New System.Drawing.Point(222, 14)
        Me.btnTip.Size = New System.Drawing.Size(16, 16)
        Me.btnTip.Text = "?"
        '
        'ImageList2
        '
        Me.ImageList2.Images.Add(CType(resources.GetObject("resource2"), System.Drawing.Image))
        Me.ImageList2.Images.Add(CType(resources.GetObject("resource3"), System.Drawing.Image))
        Me.ImageList2.Images.Add(CType(resources.GetObject("resource4"), System.Drawing.Image))
        Me.ImageList2.Images.Add(CType(resources.GetObject("resource5"), System.Drawing.Image))
        Me.ImageList2.ImageSize = New System.Drawing.Size(64, 24)
        '
        'frmSaveDialog
        '
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(239, 267)
        Me.Controls.Add(Me.btnTip)
        Me.Controls.Add(Me.lstFolderHistory)
        Me.Controls.Add(Me.lblNosItem)
        Me.Controls.Add(Me.lstSubFolderPath)
        Me.Controls.Add(Me.VScrollBar1)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Text = "Save As"

    End Sub

End Class

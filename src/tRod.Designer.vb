Partial Public Class tRod
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(tRod))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnCalc = New System.Windows.Forms.Button()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PicSaveSize = New System.Windows.Forms.PictureBox()
        Me.lblSize = New System.Windows.Forms.Label()
        Me.btnQnStress = New System.Windows.Forms.Button()
        Me.btnQnRodSize = New System.Windows.Forms.Button()
        Me.btnQnRootArea = New System.Windows.Forms.Button()
        Me.btnLoad = New System.Windows.Forms.Button()
        Me.btnStress = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtRootArea = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtStress = New System.Windows.Forms.TextBox()
        Me.txtSF = New System.Windows.Forms.TextBox()
        Me.txtLoad = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtRodArea = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtRodSize = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cboStress = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtLoadAll = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboSF = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboLoad = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.lblCopyRight = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblRodSize = New System.Windows.Forms.Label()
        Me.lblStress = New System.Windows.Forms.Label()
        Me.lblLoad = New System.Windows.Forms.Label()
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar()
        Me.PanelStress = New System.Windows.Forms.Panel()
        Me.PicSaveStressLoad = New System.Windows.Forms.PictureBox()
        Me.PanelRodSize = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cboD = New System.Windows.Forms.ComboBox()
        Me.btnCloseStress = New System.Windows.Forms.Button()
        Me.btnCalcStress = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtStressActual = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtLoadstress = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtRootstress = New System.Windows.Forms.TextBox()
        Me.lblActualStress = New System.Windows.Forms.Label()
        Me.lblLoadStress = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblcboDIndex = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.SaveFileDialog2 = New System.Windows.Forms.SaveFileDialog()
        Me.lblcboSelectedString = New System.Windows.Forms.Label()
        Me.lblUnit = New System.Windows.Forms.Label()
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem2)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem3)
        Me.MenuItem1.Text = "Exit"
        Me.MenuItem2.MenuItems.Add(Me.MenuItem4)
        Me.MenuItem2.MenuItems.Add(Me.MenuItem5)
        Me.MenuItem2.Text = "Units"
        Me.MenuItem4.Checked = True
        Me.MenuItem4.Text = "SI as default"
        Me.MenuItem5.Text = "IP as default"
        Me.MenuItem3.Text = "About"
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel1.Controls.Add(Me.btnCalc)
        Me.Panel1.Controls.Add(Me.lblTitle)
        Me.Panel1.Size = New System.Drawing.Size(240, 24)
        Me.btnCalc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnCalc.Location = New System.Drawing.Point(168, 0)
        Me.btnCalc.Size = New System.Drawing.Size(72, 24)
        Me.btnCalc.Text = "Calculate"
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.ForeColor = System.Drawing.Color.Black
        Me.lblTitle.Location = New System.Drawing.Point(0, 4)
        Me.lblTitle.Size = New System.Drawing.Size(160, 16)
        Me.lblTitle.Text = "Threaded Rod Sizer"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel2.Controls.Add(Me.PicSaveSize)
        Me.Panel2.Controls.Add(Me.lblSize)
        Me.Panel2.Controls.Add(Me.btnQnStress)
        Me.Panel2.Controls.Add(Me.btnQnRodSize)
        Me.Panel2.Controls.Add(Me.btnQnRootArea)
        Me.Panel2.Controls.Add(Me.btnLoad)
        Me.Panel2.Controls.Add(Me.btnStress)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.txtRootArea)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.txtStress)
        Me.Panel2.Controls.Add(Me.txtSF)
        Me.Panel2.Controls.Add(Me.txtLoad)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.txtRodArea)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.txtRodSize)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.cboStress)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.txtLoadAll)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.cboSF)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.cboLoad)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Location = New System.Drawing.Point(0, 24)
        Me.Panel2.Size = New System.Drawing.Size(240, 206)
        Me.PicSaveSize.Image = CType(resources.GetObject("PicSaveSize.Image"), System.Drawing.Image)
        Me.PicSaveSize.Location = New System.Drawing.Point(200, 166)
        Me.PicSaveSize.Size = New System.Drawing.Size(16, 16)
        Me.lblSize.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblSize.Location = New System.Drawing.Point(16, 164)
        Me.lblSize.Size = New System.Drawing.Size(64, 16)
        Me.lblSize.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnQnStress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.btnQnStress.Location = New System.Drawing.Point(184, 56)
        Me.btnQnStress.Size = New System.Drawing.Size(16, 16)
        Me.btnQnStress.Text = "?"
        Me.btnQnRodSize.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.btnQnRodSize.Location = New System.Drawing.Point(104, 144)
        Me.btnQnRodSize.Size = New System.Drawing.Size(16, 16)
        Me.btnQnRodSize.Text = "?"
        Me.btnQnRootArea.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.btnQnRootArea.Location = New System.Drawing.Point(184, 80)
        Me.btnQnRootArea.Size = New System.Drawing.Size(16, 16)
        Me.btnQnRootArea.Text = "?"
        Me.btnLoad.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.btnLoad.Location = New System.Drawing.Point(128, 186)
        Me.btnLoad.Size = New System.Drawing.Size(96, 20)
        Me.btnLoad.Text = "Max. Load ?"
        Me.btnStress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.btnStress.Location = New System.Drawing.Point(16, 186)
        Me.btnStress.Size = New System.Drawing.Size(104, 20)
        Me.btnStress.Text = "Actual Stress ?"
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label15.Location = New System.Drawing.Point(200, 144)
        Me.Label15.Size = New System.Drawing.Size(32, 16)
        Me.Label15.Text = "mm2"
        Me.txtRootArea.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtRootArea.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtRootArea.Location = New System.Drawing.Point(136, 144)
        Me.txtRootArea.Multiline = True
        Me.txtRootArea.Size = New System.Drawing.Size(64, 20)
        Me.txtRootArea.Text = ""
        Me.txtRootArea.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label14.Location = New System.Drawing.Point(136, 128)
        Me.Label14.Size = New System.Drawing.Size(72, 16)
        Me.Label14.Text = "Tensile area"
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(16, 128)
        Me.Label2.Size = New System.Drawing.Size(96, 16)
        Me.Label2.Text = "Nominal diameter"
        Me.txtStress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtStress.Location = New System.Drawing.Point(136, 56)
        Me.txtStress.Size = New System.Drawing.Size(32, 21)
        Me.txtStress.Text = "TextBox6"
        Me.txtSF.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtSF.Location = New System.Drawing.Point(56, 32)
        Me.txtSF.Size = New System.Drawing.Size(24, 21)
        Me.txtSF.Text = "TextBox5"
        Me.txtLoad.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtLoad.Location = New System.Drawing.Point(48, 8)
        Me.txtLoad.Size = New System.Drawing.Size(32, 21)
        Me.txtLoad.Text = "TextBox4"
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label13.Location = New System.Drawing.Point(200, 80)
        Me.Label13.Size = New System.Drawing.Size(32, 16)
        Me.Label13.Text = "mm2"
        Me.txtRodArea.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtRodArea.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtRodArea.Location = New System.Drawing.Point(136, 78)
        Me.txtRodArea.Size = New System.Drawing.Size(48, 21)
        Me.txtRodArea.Text = ""
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label12.Location = New System.Drawing.Point(2, 80)
        Me.Label12.Size = New System.Drawing.Size(126, 16)
        Me.Label12.Text = "Tensile area required ="
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label11.Location = New System.Drawing.Point(80, 144)
        Me.Label11.Size = New System.Drawing.Size(32, 16)
        Me.Label11.Text = "mm"
        Me.txtRodSize.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtRodSize.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtRodSize.Location = New System.Drawing.Point(16, 144)
        Me.txtRodSize.Multiline = True
        Me.txtRodSize.Size = New System.Drawing.Size(64, 20)
        Me.txtRodSize.Text = ""
        Me.txtRodSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label10.Location = New System.Drawing.Point(16, 112)
        Me.Label10.Size = New System.Drawing.Size(208, 16)
        Me.Label10.Text = "Selected Rod Size"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label9.Location = New System.Drawing.Point(200, 56)
        Me.Label9.Size = New System.Drawing.Size(32, 16)
        Me.Label9.Text = "MPa"
        Me.cboStress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.cboStress.Location = New System.Drawing.Point(136, 54)
        Me.cboStress.Size = New System.Drawing.Size(48, 21)
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label8.Location = New System.Drawing.Point(2, 56)
        Me.Label8.Size = New System.Drawing.Size(136, 24)
        Me.Label8.Text = "Allowable Tensile Stress ="
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label7.Location = New System.Drawing.Point(200, 32)
        Me.Label7.Size = New System.Drawing.Size(24, 16)
        Me.Label7.Text = "kg"
        Me.txtLoadAll.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtLoadAll.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtLoadAll.Location = New System.Drawing.Point(136, 30)
        Me.txtLoadAll.Size = New System.Drawing.Size(64, 21)
        Me.txtLoadAll.Text = ""
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label6.Location = New System.Drawing.Point(104, 32)
        Me.Label6.Size = New System.Drawing.Size(32, 16)
        Me.Label6.Text = "SF ="
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(28, 32)
        Me.Label5.Size = New System.Drawing.Size(16, 16)
        Me.Label5.Text = "x"
        Me.cboSF.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.cboSF.Location = New System.Drawing.Point(48, 30)
        Me.cboSF.Size = New System.Drawing.Size(56, 21)
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(104, 8)
        Me.Label4.Size = New System.Drawing.Size(48, 16)
        Me.Label4.Text = "kg"
        Me.cboLoad.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.cboLoad.Location = New System.Drawing.Point(48, 6)
        Me.cboLoad.Size = New System.Drawing.Size(56, 21)
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(2, 8)
        Me.Label3.Size = New System.Drawing.Size(48, 16)
        Me.Label3.Text = "Load ="
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(24, 16)
        Me.PictureBox1.Size = New System.Drawing.Size(129, 202)
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(40, 232)
        Me.PictureBox2.Size = New System.Drawing.Size(17, 17)
        Me.lblCopyRight.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblCopyRight.Location = New System.Drawing.Point(64, 232)
        Me.lblCopyRight.Size = New System.Drawing.Size(168, 16)
        Me.lblCopyRight.Text = "Sample Field Tools"
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label16.Location = New System.Drawing.Point(8, 248)
        Me.Label16.Size = New System.Drawing.Size(248, 16)
        Me.Label16.Text = "http://fieldtools.example"
        Me.lblRodSize.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblRodSize.ForeColor = System.Drawing.Color.Blue
        Me.lblRodSize.Location = New System.Drawing.Point(80, 96)
        Me.lblRodSize.Size = New System.Drawing.Size(136, 24)
        Me.lblRodSize.Text = "lblRodSize"
        Me.lblStress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblStress.ForeColor = System.Drawing.Color.Blue
        Me.lblStress.Location = New System.Drawing.Point(78, 144)
        Me.lblStress.Size = New System.Drawing.Size(136, 24)
        Me.lblStress.Text = "lblStress"
        Me.lblLoad.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblLoad.ForeColor = System.Drawing.Color.Blue
        Me.lblLoad.Location = New System.Drawing.Point(64, 192)
        Me.lblLoad.Size = New System.Drawing.Size(152, 24)
        Me.lblLoad.Text = "lblLoad"
        Me.VScrollBar1.Location = New System.Drawing.Point(226, 24)
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(12, 152)
        Me.VScrollBar1.SmallChange = 10
        Me.PanelStress.BackColor = System.Drawing.Color.Blue
        Me.PanelStress.Controls.Add(Me.PicSaveStressLoad)
        Me.PanelStress.Controls.Add(Me.PanelRodSize)
        Me.PanelStress.Controls.Add(Me.btnCloseStress)
        Me.PanelStress.Controls.Add(Me.btnCalcStress)
        Me.PanelStress.Controls.Add(Me.Label21)
        Me.PanelStress.Controls.Add(Me.txtStressActual)
        Me.PanelStress.Controls.Add(Me.Label20)
        Me.PanelStress.Controls.Add(Me.txtLoadstress)
        Me.PanelStress.Controls.Add(Me.Label19)
        Me.PanelStress.Controls.Add(Me.txtRootstress)
        Me.PanelStress.Controls.Add(Me.lblActualStress)
        Me.PanelStress.Controls.Add(Me.lblLoadStress)
        Me.PanelStress.Controls.Add(Me.Label1)
        Me.PanelStress.Location = New System.Drawing.Point(280, 32)
        Me.PanelStress.Size = New System.Drawing.Size(204, 128)
        Me.PanelStress.Visible = False
        Me.PicSaveStressLoad.Image = CType(resources.GetObject("PicSaveStressLoad.Image"), System.Drawing.Image)
        Me.PicSaveStressLoad.Location = New System.Drawing.Point(108, 106)
        Me.PicSaveStressLoad.Size = New System.Drawing.Size(16, 16)
        Me.PicSaveStressLoad.Visible = False
        Me.PanelRodSize.BackColor = System.Drawing.Color.Blue
        Me.PanelRodSize.Controls.Add(Me.Label18)
        Me.PanelRodSize.Controls.Add(Me.Label17)
        Me.PanelRodSize.Controls.Add(Me.cboD)
        Me.PanelRodSize.Location = New System.Drawing.Point(2, 4)
        Me.PanelRodSize.Size = New System.Drawing.Size(198, 26)
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(168, 4)
        Me.Label18.Size = New System.Drawing.Size(24, 16)
        Me.Label18.Text = "mm"
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(8, 4)
        Me.Label17.Size = New System.Drawing.Size(88, 16)
        Me.Label17.Text = "Rod diameter ="
        Me.cboD.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.cboD.Location = New System.Drawing.Point(102, 2)
        Me.cboD.Size = New System.Drawing.Size(64, 21)
        Me.btnCloseStress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.btnCloseStress.Location = New System.Drawing.Point(128, 104)
        Me.btnCloseStress.Size = New System.Drawing.Size(64, 20)
        Me.btnCloseStress.Text = "close"
        Me.btnCalcStress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.btnCalcStress.Location = New System.Drawing.Point(8, 104)
        Me.btnCalcStress.Size = New System.Drawing.Size(96, 20)
        Me.btnCalcStress.Text = "calc Stress"
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(168, 80)
        Me.Label21.Size = New System.Drawing.Size(32, 16)
        Me.Label21.Text = "MPa"
        Me.txtStressActual.BackColor = System.Drawing.Color.Yellow
        Me.txtStressActual.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtStressActual.Location = New System.Drawing.Point(104, 80)
        Me.txtStressActual.Size = New System.Drawing.Size(64, 21)
        Me.txtStressActual.Text = ""
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(168, 56)
        Me.Label20.Size = New System.Drawing.Size(24, 16)
        Me.Label20.Text = "kg"
        Me.txtLoadstress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtLoadstress.Location = New System.Drawing.Point(104, 56)
        Me.txtLoadstress.Size = New System.Drawing.Size(64, 21)
        Me.txtLoadstress.Text = ""
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(168, 32)
        Me.Label19.Size = New System.Drawing.Size(32, 16)
        Me.Label19.Text = "mm2"
        Me.txtRootstress.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRootstress.Enabled = False
        Me.txtRootstress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtRootstress.Location = New System.Drawing.Point(104, 32)
        Me.txtRootstress.Size = New System.Drawing.Size(64, 21)
        Me.txtRootstress.Text = ""
        Me.lblActualStress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblActualStress.ForeColor = System.Drawing.Color.White
        Me.lblActualStress.Location = New System.Drawing.Point(8, 80)
        Me.lblActualStress.Size = New System.Drawing.Size(104, 16)
        Me.lblActualStress.Text = "Actual Stress ="
        Me.lblLoadStress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblLoadStress.ForeColor = System.Drawing.Color.White
        Me.lblLoadStress.Location = New System.Drawing.Point(8, 56)
        Me.lblLoadStress.Size = New System.Drawing.Size(88, 16)
        Me.lblLoadStress.Text = "Load ="
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(8, 32)
        Me.Label1.Size = New System.Drawing.Size(80, 16)
        Me.Label1.Text = "Tensile area ="
        Me.Panel3.BackColor = System.Drawing.Color.Silver
        Me.Panel3.Location = New System.Drawing.Point(8, 216)
        Me.Panel3.Size = New System.Drawing.Size(216, 2)
        Me.lblcboDIndex.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblcboDIndex.Location = New System.Drawing.Point(288, 192)
        Me.lblcboDIndex.Size = New System.Drawing.Size(24, 16)
        Me.lblcboDIndex.Text = "1"
        Me.lblcboDIndex.Visible = False
        Me.ImageList1.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        Me.ImageList1.Images.Add(CType(resources.GetObject("resource1"), System.Drawing.Image))
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.SaveFileDialog1.FileName = "tRodResult1"
        Me.SaveFileDialog1.Filter = "Text files (*.txt)|*.txt"
        Me.SaveFileDialog2.FileName = "tRodResult2"
        Me.SaveFileDialog2.Filter = "Text files (*.txt)|*.txt"
        Me.lblcboSelectedString.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblcboSelectedString.Location = New System.Drawing.Point(320, 192)
        Me.lblcboSelectedString.Size = New System.Drawing.Size(80, 16)
        Me.lblcboSelectedString.Text = "lblcboSelectedString"
        Me.lblcboSelectedString.Visible = False
        Me.lblUnit.Location = New System.Drawing.Point(320, 224)
        Me.lblUnit.Size = New System.Drawing.Size(72, 16)
        Me.lblUnit.Text = "IP"
        Me.lblUnit.Visible = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(239, 268)
        Me.Controls.Add(Me.lblUnit)
        Me.Controls.Add(Me.lblcboSelectedString)
        Me.Controls.Add(Me.lblcboDIndex)
        Me.Controls.Add(Me.PanelStress)
        Me.Controls.Add(Me.VScrollBar1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblRodSize)
        Me.Controls.Add(Me.lblStress)
        Me.Controls.Add(Me.lblCopyRight)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.lblLoad)
        Me.Controls.Add(Me.PictureBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Text = "tRod 2.0 [Free]"

    End Sub

#End Region


End Class

Imports SHDocVw
Imports System.Drawing.Imaging
Imports VB = Microsoft.VisualBasic
Partial Public Class frmSalesB
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSalesB))
        Me.img16x16 = New System.Windows.Forms.ImageList(Me.components)
        Me.img32x32 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolBar1 = New System.Windows.Forms.ToolBar
        Me.tbbNew = New System.Windows.Forms.ToolBarButton
        Me.tbbOpen = New System.Windows.Forms.ToolBarButton
        Me.tbbSave = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.tbbPrevious = New System.Windows.Forms.ToolBarButton
        Me.tbbNext = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.tbbFont = New System.Windows.Forms.ToolBarButton
        Me.tbbForeColor = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
        Me.tbbPreview = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.tbbExit = New System.Windows.Forms.ToolBarButton
        Me.wbMainGraphic = New AxSHDocVw.AxWebBrowser
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label105 = New System.Windows.Forms.Label
        Me.Label104 = New System.Windows.Forms.Label
        Me.Label98 = New System.Windows.Forms.Label
        Me.btnTemp3 = New System.Windows.Forms.Button
        Me.btnTemp2 = New System.Windows.Forms.Button
        Me.btnTemp1 = New System.Windows.Forms.Button
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.txtBoldStatement2 = New System.Windows.Forms.RichTextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtBoldStatement1 = New System.Windows.Forms.RichTextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtSubHeading = New System.Windows.Forms.RichTextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtMainheading = New System.Windows.Forms.RichTextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.txtTime = New System.Windows.Forms.TextBox
        Me.txtDate = New System.Windows.Forms.TextBox
        Me.Panel17 = New System.Windows.Forms.Panel
        Me.txtColor = New System.Windows.Forms.RichTextBox
        Me.btnGetBackColor = New System.Windows.Forms.Button
        Me.btnGetBorderColor = New System.Windows.Forms.Button
        Me.txtBorderColor = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.btnGetBackGraphic = New System.Windows.Forms.Button
        Me.btnGetFooterGraphic = New System.Windows.Forms.Button
        Me.txtBackGraphics = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtFooterGraphics = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.pnlGraphics = New System.Windows.Forms.Panel
        Me.btnGetECover = New System.Windows.Forms.Button
        Me.btnGetHeaderGraphic = New System.Windows.Forms.Button
        Me.txtECover = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtHeaderGraphics = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label57 = New System.Windows.Forms.Label
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.txtFullName = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtPageTitle = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtMetaKeywords = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtMetaDescription = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtIntroParagraph = New System.Windows.Forms.RichTextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.txtIntoHeadline = New System.Windows.Forms.RichTextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.txtOpeningParagraph = New System.Windows.Forms.RichTextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.TabPage11 = New System.Windows.Forms.TabPage
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.txtOptInForm = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtFreeGift = New System.Windows.Forms.RichTextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtBenefitSummary = New System.Windows.Forms.RichTextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtReasonCreated = New System.Windows.Forms.RichTextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.txtTestimonialName = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnGetTestimonialColor = New System.Windows.Forms.Button
        Me.txtTestimonialColor = New System.Windows.Forms.TextBox
        Me.txtTestimonialID = New System.Windows.Forms.TextBox
        Me.btnDeleteTest = New System.Windows.Forms.Button
        Me.txtTestimonialURL = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.btnAddTestimonial = New System.Windows.Forms.Button
        Me.btnSaveTest = New System.Windows.Forms.Button
        Me.btnEditTest = New System.Windows.Forms.Button
        Me.lstTestimonials = New System.Windows.Forms.ListView
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtTestimonial = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.txtFeatureID = New System.Windows.Forms.TextBox
        Me.btnDeleteFeature = New System.Windows.Forms.Button
        Me.btnAddFeature = New System.Windows.Forms.Button
        Me.btnSaveFeature = New System.Windows.Forms.Button
        Me.btnEditFeature = New System.Windows.Forms.Button
        Me.lstFeatures = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtFeatureDesc = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtFeature = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtWhatYouGet = New System.Windows.Forms.RichTextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.txtMainProblem = New System.Windows.Forms.RichTextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.txtBonusID = New System.Windows.Forms.TextBox
        Me.btnNewBonus = New System.Windows.Forms.Button
        Me.txtBonusValue = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.btnSaveBonus = New System.Windows.Forms.Button
        Me.btnEditBonus = New System.Windows.Forms.Button
        Me.btnDeleteBonus = New System.Windows.Forms.Button
        Me.lstBonuses = New System.Windows.Forms.ListView
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtBonusDescription = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtBonus = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.Panel15 = New System.Windows.Forms.Panel
        Me.Label50 = New System.Windows.Forms.Label
        Me.txtPayPalButtonCode = New System.Windows.Forms.TextBox
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.txtYouNeedNow = New System.Windows.Forms.RichTextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtReasonForPrice = New System.Windows.Forms.RichTextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.txtProductPrice = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.txtProductname = New System.Windows.Forms.TextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.btnGetGuaranteeColor = New System.Windows.Forms.Button
        Me.txtGuaranteeColor = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.txtGuaranteeBody = New System.Windows.Forms.RichTextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.txtGuaranteeHeadline = New System.Windows.Forms.RichTextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.Panel16 = New System.Windows.Forms.Panel
        Me.txtPPS = New System.Windows.Forms.RichTextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.txtClosingheadline = New System.Windows.Forms.RichTextBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.txtPS = New System.Windows.Forms.RichTextBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.txtClosingStatement = New System.Windows.Forms.RichTextBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.TabPage10 = New System.Windows.Forms.TabPage
        Me.btnSaveHTML = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        CType(Me.wbMainGraphic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.pnlGraphics.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.SuspendLayout()
        '
        'img16x16
        '
        Me.img16x16.ImageSize = New System.Drawing.Size(16, 16)
        Me.img16x16.ImageStream = CType(resources.GetObject("img16x16.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.img16x16.TransparentColor = System.Drawing.Color.Transparent
        '
        'img32x32
        '
        Me.img32x32.ImageSize = New System.Drawing.Size(32, 32)
        Me.img32x32.ImageStream = CType(resources.GetObject("img32x32.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.img32x32.TransparentColor = System.Drawing.Color.Transparent
        '
        'ToolBar1
        '
        Me.ToolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbbNew, Me.tbbOpen, Me.tbbSave, Me.ToolBarButton1, Me.tbbPrevious, Me.tbbNext, Me.ToolBarButton2, Me.tbbFont, Me.tbbForeColor, Me.ToolBarButton4, Me.tbbPreview, Me.ToolBarButton3, Me.tbbExit})
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.ImageList = Me.img32x32
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(696, 58)
        Me.ToolBar1.TabIndex = 1
        '
        'tbbNew
        '
        Me.tbbNew.ImageIndex = 6
        Me.tbbNew.Text = "New"
        '
        'tbbOpen
        '
        Me.tbbOpen.ImageIndex = 8
        Me.tbbOpen.Text = "Open"
        '
        'tbbSave
        '
        Me.tbbSave.ImageIndex = 2
        Me.tbbSave.Text = "Save"
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbbPrevious
        '
        Me.tbbPrevious.Enabled = False
        Me.tbbPrevious.ImageIndex = 1
        Me.tbbPrevious.Text = "Previous"
        '
        'tbbNext
        '
        Me.tbbNext.ImageIndex = 0
        Me.tbbNext.Text = "Next"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbbFont
        '
        Me.tbbFont.Enabled = False
        Me.tbbFont.ImageIndex = 10
        Me.tbbFont.Text = "Font"
        '
        'tbbForeColor
        '
        Me.tbbForeColor.Enabled = False
        Me.tbbForeColor.ImageIndex = 9
        Me.tbbForeColor.Text = "Color"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbbPreview
        '
        Me.tbbPreview.ImageIndex = 5
        Me.tbbPreview.Text = "Preview"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbbExit
        '
        Me.tbbExit.ImageIndex = 3
        Me.tbbExit.Text = "Exit"
        '
        'wbMainGraphic
        '
        Me.wbMainGraphic.ContainingControl = Me
        Me.wbMainGraphic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wbMainGraphic.Enabled = True
        Me.wbMainGraphic.Location = New System.Drawing.Point(0, 0)
        Me.wbMainGraphic.OcxState = CType(resources.GetObject("wbMainGraphic.OcxState"), System.Windows.Forms.AxHost.State)
        Me.wbMainGraphic.Size = New System.Drawing.Size(696, 120)
        Me.wbMainGraphic.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.wbMainGraphic)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 58)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(696, 120)
        Me.Panel1.TabIndex = 3
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage11)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Location = New System.Drawing.Point(0, 176)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(696, 332)
        Me.TabControl1.TabIndex = 4
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.PictureBox3)
        Me.TabPage1.Controls.Add(Me.PictureBox2)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.Label105)
        Me.TabPage1.Controls.Add(Me.Label104)
        Me.TabPage1.Controls.Add(Me.Label98)
        Me.TabPage1.Controls.Add(Me.btnTemp3)
        Me.TabPage1.Controls.Add(Me.btnTemp2)
        Me.TabPage1.Controls.Add(Me.btnTemp1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(688, 306)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Templates"
        '
        'PictureBox3
        '
        Me.PictureBox3.Location = New System.Drawing.Point(468, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(220, 176)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 19
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(236, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(220, 176)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 18
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(220, 176)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 17
        Me.PictureBox1.TabStop = False
        '
        'Label105
        '
        Me.Label105.BackColor = System.Drawing.Color.Transparent
        Me.Label105.Location = New System.Drawing.Point(508, 220)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(172, 76)
        Me.Label105.TabIndex = 16
        Me.Label105.Text = "Includes no header image or eCover image."
        Me.Label105.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label104
        '
        Me.Label104.BackColor = System.Drawing.Color.Transparent
        Me.Label104.Location = New System.Drawing.Point(260, 216)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(172, 76)
        Me.Label104.TabIndex = 15
        Me.Label104.Text = "Includes header image and right side eCover image."
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label98
        '
        Me.Label98.BackColor = System.Drawing.Color.Transparent
        Me.Label98.Location = New System.Drawing.Point(20, 220)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(172, 76)
        Me.Label98.TabIndex = 14
        Me.Label98.Text = "Includes header image and left side eCover image."
        Me.Label98.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnTemp3
        '
        Me.btnTemp3.BackColor = System.Drawing.Color.Transparent
        Me.btnTemp3.Location = New System.Drawing.Point(504, 188)
        Me.btnTemp3.Name = "btnTemp3"
        Me.btnTemp3.Size = New System.Drawing.Size(176, 24)
        Me.btnTemp3.TabIndex = 13
        Me.btnTemp3.Text = "Template 3"
        '
        'btnTemp2
        '
        Me.btnTemp2.BackColor = System.Drawing.Color.Transparent
        Me.btnTemp2.Location = New System.Drawing.Point(256, 188)
        Me.btnTemp2.Name = "btnTemp2"
        Me.btnTemp2.Size = New System.Drawing.Size(176, 24)
        Me.btnTemp2.TabIndex = 12
        Me.btnTemp2.Text = "Template 2"
        '
        'btnTemp1
        '
        Me.btnTemp1.BackColor = System.Drawing.Color.Transparent
        Me.btnTemp1.Location = New System.Drawing.Point(16, 188)
        Me.btnTemp1.Name = "btnTemp1"
        Me.btnTemp1.Size = New System.Drawing.Size(176, 24)
        Me.btnTemp1.TabIndex = 11
        Me.btnTemp1.Text = "Template 1"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Panel2)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(688, 306)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Headlines"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.txtBoldStatement2)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.txtBoldStatement1)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.txtSubHeading)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.txtMainheading)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(688, 308)
        Me.Panel2.TabIndex = 0
        '
        'txtBoldStatement2
        '
        Me.txtBoldStatement2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBoldStatement2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoldStatement2.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoldStatement2.Location = New System.Drawing.Point(4, 264)
        Me.txtBoldStatement2.Name = "txtBoldStatement2"
        Me.txtBoldStatement2.Size = New System.Drawing.Size(680, 40)
        Me.txtBoldStatement2.TabIndex = 3
        Me.txtBoldStatement2.Text = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(4, 248)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(272, 16)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Bold Statement 2:"
        '
        'txtBoldStatement1
        '
        Me.txtBoldStatement1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBoldStatement1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoldStatement1.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoldStatement1.Location = New System.Drawing.Point(4, 208)
        Me.txtBoldStatement1.Name = "txtBoldStatement1"
        Me.txtBoldStatement1.Size = New System.Drawing.Size(680, 40)
        Me.txtBoldStatement1.TabIndex = 2
        Me.txtBoldStatement1.Text = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(4, 192)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(272, 16)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Bold Statement 1:"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Navy
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.LightGray
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(684, 16)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "H E A D L I N E S"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSubHeading
        '
        Me.txtSubHeading.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSubHeading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSubHeading.Font = New System.Drawing.Font("Verdana", 21.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubHeading.ForeColor = System.Drawing.Color.Red
        Me.txtSubHeading.Location = New System.Drawing.Point(4, 128)
        Me.txtSubHeading.Name = "txtSubHeading"
        Me.txtSubHeading.Size = New System.Drawing.Size(676, 64)
        Me.txtSubHeading.TabIndex = 1
        Me.txtSubHeading.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(4, 112)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(272, 16)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Sub Headline:"
        '
        'txtMainheading
        '
        Me.txtMainheading.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMainheading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMainheading.Font = New System.Drawing.Font("Verdana", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMainheading.Location = New System.Drawing.Point(4, 36)
        Me.txtMainheading.Name = "txtMainheading"
        Me.txtMainheading.Size = New System.Drawing.Size(676, 76)
        Me.txtMainheading.TabIndex = 0
        Me.txtMainheading.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(4, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(288, 12)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Main Headline:"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.txtTime)
        Me.TabPage2.Controls.Add(Me.txtDate)
        Me.TabPage2.Controls.Add(Me.Panel17)
        Me.TabPage2.Controls.Add(Me.pnlGraphics)
        Me.TabPage2.Controls.Add(Me.Panel4)
        Me.TabPage2.Controls.Add(Me.Panel3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(688, 306)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Settings"
        '
        'txtTime
        '
        Me.txtTime.Location = New System.Drawing.Point(452, 240)
        Me.txtTime.Name = "txtTime"
        Me.txtTime.Size = New System.Drawing.Size(92, 21)
        Me.txtTime.TabIndex = 5
        Me.txtTime.Text = ""
        Me.txtTime.Visible = False
        '
        'txtDate
        '
        Me.txtDate.Location = New System.Drawing.Point(544, 244)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Size = New System.Drawing.Size(36, 21)
        Me.txtDate.TabIndex = 4
        Me.txtDate.Text = ""
        Me.txtDate.Visible = False
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.Transparent
        Me.Panel17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel17.Controls.Add(Me.txtColor)
        Me.Panel17.Controls.Add(Me.btnGetBackColor)
        Me.Panel17.Controls.Add(Me.btnGetBorderColor)
        Me.Panel17.Controls.Add(Me.txtBorderColor)
        Me.Panel17.Controls.Add(Me.Label56)
        Me.Panel17.Controls.Add(Me.btnGetBackGraphic)
        Me.Panel17.Controls.Add(Me.btnGetFooterGraphic)
        Me.Panel17.Controls.Add(Me.txtBackGraphics)
        Me.Panel17.Controls.Add(Me.Label34)
        Me.Panel17.Controls.Add(Me.txtFooterGraphics)
        Me.Panel17.Controls.Add(Me.Label33)
        Me.Panel17.Location = New System.Drawing.Point(344, 104)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(344, 144)
        Me.Panel17.TabIndex = 3
        '
        'txtColor
        '
        Me.txtColor.Location = New System.Drawing.Point(40, 124)
        Me.txtColor.Name = "txtColor"
        Me.txtColor.Size = New System.Drawing.Size(36, 16)
        Me.txtColor.TabIndex = 22
        Me.txtColor.Text = "convert"
        Me.txtColor.Visible = False
        '
        'btnGetBackColor
        '
        Me.btnGetBackColor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGetBackColor.BackColor = System.Drawing.Color.LightGray
        Me.btnGetBackColor.ImageIndex = 6
        Me.btnGetBackColor.ImageList = Me.img16x16
        Me.btnGetBackColor.Location = New System.Drawing.Point(312, 60)
        Me.btnGetBackColor.Name = "btnGetBackColor"
        Me.btnGetBackColor.Size = New System.Drawing.Size(24, 20)
        Me.btnGetBackColor.TabIndex = 21
        '
        'btnGetBorderColor
        '
        Me.btnGetBorderColor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGetBorderColor.BackColor = System.Drawing.Color.LightGray
        Me.btnGetBorderColor.ImageIndex = 6
        Me.btnGetBorderColor.ImageList = Me.img16x16
        Me.btnGetBorderColor.Location = New System.Drawing.Point(312, 100)
        Me.btnGetBorderColor.Name = "btnGetBorderColor"
        Me.btnGetBorderColor.Size = New System.Drawing.Size(24, 20)
        Me.btnGetBorderColor.TabIndex = 20
        '
        'txtBorderColor
        '
        Me.txtBorderColor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBorderColor.Location = New System.Drawing.Point(4, 100)
        Me.txtBorderColor.Name = "txtBorderColor"
        Me.txtBorderColor.Size = New System.Drawing.Size(332, 21)
        Me.txtBorderColor.TabIndex = 18
        Me.txtBorderColor.Text = ""
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(4, 84)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(224, 16)
        Me.Label56.TabIndex = 19
        Me.Label56.Text = "Border Color:"
        '
        'btnGetBackGraphic
        '
        Me.btnGetBackGraphic.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGetBackGraphic.BackColor = System.Drawing.Color.LightGray
        Me.btnGetBackGraphic.ImageIndex = 5
        Me.btnGetBackGraphic.ImageList = Me.img16x16
        Me.btnGetBackGraphic.Location = New System.Drawing.Point(288, 60)
        Me.btnGetBackGraphic.Name = "btnGetBackGraphic"
        Me.btnGetBackGraphic.Size = New System.Drawing.Size(24, 20)
        Me.btnGetBackGraphic.TabIndex = 17
        '
        'btnGetFooterGraphic
        '
        Me.btnGetFooterGraphic.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGetFooterGraphic.BackColor = System.Drawing.Color.LightGray
        Me.btnGetFooterGraphic.ImageIndex = 5
        Me.btnGetFooterGraphic.ImageList = Me.img16x16
        Me.btnGetFooterGraphic.Location = New System.Drawing.Point(312, 20)
        Me.btnGetFooterGraphic.Name = "btnGetFooterGraphic"
        Me.btnGetFooterGraphic.Size = New System.Drawing.Size(24, 20)
        Me.btnGetFooterGraphic.TabIndex = 16
        '
        'txtBackGraphics
        '
        Me.txtBackGraphics.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBackGraphics.Location = New System.Drawing.Point(4, 60)
        Me.txtBackGraphics.Name = "txtBackGraphics"
        Me.txtBackGraphics.Size = New System.Drawing.Size(332, 21)
        Me.txtBackGraphics.TabIndex = 3
        Me.txtBackGraphics.Text = ""
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(4, 44)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(224, 16)
        Me.Label34.TabIndex = 12
        Me.Label34.Text = "Back Graphics for Page:"
        '
        'txtFooterGraphics
        '
        Me.txtFooterGraphics.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFooterGraphics.Location = New System.Drawing.Point(4, 20)
        Me.txtFooterGraphics.Name = "txtFooterGraphics"
        Me.txtFooterGraphics.Size = New System.Drawing.Size(332, 21)
        Me.txtFooterGraphics.TabIndex = 2
        Me.txtFooterGraphics.Text = ""
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(0, 4)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(224, 16)
        Me.Label33.TabIndex = 10
        Me.Label33.Text = "Footer Graphics:"
        '
        'pnlGraphics
        '
        Me.pnlGraphics.BackColor = System.Drawing.Color.Transparent
        Me.pnlGraphics.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlGraphics.Controls.Add(Me.btnGetECover)
        Me.pnlGraphics.Controls.Add(Me.btnGetHeaderGraphic)
        Me.pnlGraphics.Controls.Add(Me.txtECover)
        Me.pnlGraphics.Controls.Add(Me.Label32)
        Me.pnlGraphics.Controls.Add(Me.txtHeaderGraphics)
        Me.pnlGraphics.Controls.Add(Me.Label31)
        Me.pnlGraphics.Controls.Add(Me.Label30)
        Me.pnlGraphics.Location = New System.Drawing.Point(344, 0)
        Me.pnlGraphics.Name = "pnlGraphics"
        Me.pnlGraphics.Size = New System.Drawing.Size(344, 104)
        Me.pnlGraphics.TabIndex = 2
        '
        'btnGetECover
        '
        Me.btnGetECover.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGetECover.BackColor = System.Drawing.Color.LightGray
        Me.btnGetECover.ImageIndex = 5
        Me.btnGetECover.ImageList = Me.img16x16
        Me.btnGetECover.Location = New System.Drawing.Point(312, 76)
        Me.btnGetECover.Name = "btnGetECover"
        Me.btnGetECover.Size = New System.Drawing.Size(24, 20)
        Me.btnGetECover.TabIndex = 15
        '
        'btnGetHeaderGraphic
        '
        Me.btnGetHeaderGraphic.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGetHeaderGraphic.BackColor = System.Drawing.Color.LightGray
        Me.btnGetHeaderGraphic.ImageIndex = 5
        Me.btnGetHeaderGraphic.ImageList = Me.img16x16
        Me.btnGetHeaderGraphic.Location = New System.Drawing.Point(312, 36)
        Me.btnGetHeaderGraphic.Name = "btnGetHeaderGraphic"
        Me.btnGetHeaderGraphic.Size = New System.Drawing.Size(24, 20)
        Me.btnGetHeaderGraphic.TabIndex = 14
        '
        'txtECover
        '
        Me.txtECover.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtECover.Location = New System.Drawing.Point(4, 76)
        Me.txtECover.Name = "txtECover"
        Me.txtECover.Size = New System.Drawing.Size(332, 21)
        Me.txtECover.TabIndex = 1
        Me.txtECover.Text = ""
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(4, 60)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(224, 16)
        Me.Label32.TabIndex = 8
        Me.Label32.Text = "E-Cover:"
        '
        'txtHeaderGraphics
        '
        Me.txtHeaderGraphics.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtHeaderGraphics.Location = New System.Drawing.Point(4, 36)
        Me.txtHeaderGraphics.Name = "txtHeaderGraphics"
        Me.txtHeaderGraphics.Size = New System.Drawing.Size(332, 21)
        Me.txtHeaderGraphics.TabIndex = 0
        Me.txtHeaderGraphics.Text = ""
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(4, 20)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(224, 16)
        Me.Label31.TabIndex = 6
        Me.Label31.Text = "Header Graphics:"
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Navy
        Me.Label30.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label30.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.LightGray
        Me.Label30.Location = New System.Drawing.Point(0, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(340, 16)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "P A T H S"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.Label57)
        Me.Panel4.Controls.Add(Me.txtFirstName)
        Me.Panel4.Controls.Add(Me.txtFullName)
        Me.Panel4.Controls.Add(Me.Label27)
        Me.Panel4.Controls.Add(Me.txtPageTitle)
        Me.Panel4.Controls.Add(Me.Label26)
        Me.Panel4.Location = New System.Drawing.Point(0, 136)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(344, 112)
        Me.Panel4.TabIndex = 1
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.Navy
        Me.Label57.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label57.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.LightGray
        Me.Label57.Location = New System.Drawing.Point(0, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(340, 16)
        Me.Label57.TabIndex = 13
        Me.Label57.Text = "P A G E   S E T T I N G S"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtFirstName
        '
        Me.txtFirstName.Location = New System.Drawing.Point(220, 20)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(36, 21)
        Me.txtFirstName.TabIndex = 8
        Me.txtFirstName.Text = ""
        Me.txtFirstName.Visible = False
        '
        'txtFullName
        '
        Me.txtFullName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFullName.Location = New System.Drawing.Point(8, 84)
        Me.txtFullName.Name = "txtFullName"
        Me.txtFullName.Size = New System.Drawing.Size(328, 21)
        Me.txtFullName.TabIndex = 1
        Me.txtFullName.Text = ""
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(4, 68)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(92, 16)
        Me.Label27.TabIndex = 2
        Me.Label27.Text = "Your Full Name:"
        '
        'txtPageTitle
        '
        Me.txtPageTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPageTitle.Location = New System.Drawing.Point(8, 40)
        Me.txtPageTitle.Name = "txtPageTitle"
        Me.txtPageTitle.Size = New System.Drawing.Size(328, 21)
        Me.txtPageTitle.TabIndex = 0
        Me.txtPageTitle.Text = ""
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(4, 24)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(92, 16)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "Page Title:"
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.txtMetaKeywords)
        Me.Panel3.Controls.Add(Me.Label24)
        Me.Panel3.Controls.Add(Me.txtMetaDescription)
        Me.Panel3.Controls.Add(Me.Label25)
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(344, 136)
        Me.Panel3.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Navy
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.LightGray
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(340, 16)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "M E T A - T A G S"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMetaKeywords
        '
        Me.txtMetaKeywords.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMetaKeywords.Location = New System.Drawing.Point(8, 92)
        Me.txtMetaKeywords.Name = "txtMetaKeywords"
        Me.txtMetaKeywords.Size = New System.Drawing.Size(328, 21)
        Me.txtMetaKeywords.TabIndex = 1
        Me.txtMetaKeywords.Text = ""
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(4, 76)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(272, 16)
        Me.Label24.TabIndex = 10
        Me.Label24.Text = "Keywords (comma-separated, no spaces)"
        '
        'txtMetaDescription
        '
        Me.txtMetaDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMetaDescription.Location = New System.Drawing.Point(8, 36)
        Me.txtMetaDescription.Name = "txtMetaDescription"
        Me.txtMetaDescription.Size = New System.Drawing.Size(328, 21)
        Me.txtMetaDescription.TabIndex = 0
        Me.txtMetaDescription.Text = ""
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(4, 20)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(288, 12)
        Me.Label25.TabIndex = 8
        Me.Label25.Text = "Description of Website"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Panel6)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(688, 306)
        Me.TabPage7.TabIndex = 10
        Me.TabPage7.Text = "Intros"
        '
        'Panel6
        '
        Me.Panel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel6.BackColor = System.Drawing.Color.Transparent
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Controls.Add(Me.Label8)
        Me.Panel6.Controls.Add(Me.txtIntroParagraph)
        Me.Panel6.Controls.Add(Me.Label43)
        Me.Panel6.Controls.Add(Me.txtIntoHeadline)
        Me.Panel6.Controls.Add(Me.Label45)
        Me.Panel6.Controls.Add(Me.txtOpeningParagraph)
        Me.Panel6.Controls.Add(Me.Label47)
        Me.Panel6.Controls.Add(Me.Label10)
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(688, 308)
        Me.Panel6.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(96, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(448, 16)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Grab your prospects attention with a shocking opening paragraph or two!"
        '
        'txtIntroParagraph
        '
        Me.txtIntroParagraph.Location = New System.Drawing.Point(4, 200)
        Me.txtIntroParagraph.Name = "txtIntroParagraph"
        Me.txtIntroParagraph.Size = New System.Drawing.Size(676, 104)
        Me.txtIntroParagraph.TabIndex = 3
        Me.txtIntroParagraph.Text = ""
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(4, 184)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(224, 16)
        Me.Label43.TabIndex = 20
        Me.Label43.Text = "Product Introduction Paragraph:"
        '
        'txtIntoHeadline
        '
        Me.txtIntoHeadline.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIntoHeadline.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIntoHeadline.Location = New System.Drawing.Point(4, 136)
        Me.txtIntoHeadline.Multiline = False
        Me.txtIntoHeadline.Name = "txtIntoHeadline"
        Me.txtIntoHeadline.Size = New System.Drawing.Size(676, 44)
        Me.txtIntoHeadline.TabIndex = 2
        Me.txtIntoHeadline.Text = ""
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(4, 120)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(224, 16)
        Me.Label45.TabIndex = 18
        Me.Label45.Text = "Product Name Introduction Headline:"
        '
        'txtOpeningParagraph
        '
        Me.txtOpeningParagraph.Location = New System.Drawing.Point(4, 36)
        Me.txtOpeningParagraph.Name = "txtOpeningParagraph"
        Me.txtOpeningParagraph.Size = New System.Drawing.Size(676, 80)
        Me.txtOpeningParagraph.TabIndex = 1
        Me.txtOpeningParagraph.Text = ""
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(4, 20)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(92, 16)
        Me.Label47.TabIndex = 16
        Me.Label47.Text = "Introduction:"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Navy
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label10.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.LightGray
        Me.Label10.Location = New System.Drawing.Point(0, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(684, 16)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "P R O D U C T   I N T R O D U C T I O N"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.Panel7)
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(688, 306)
        Me.TabPage11.TabIndex = 11
        Me.TabPage11.Text = "Opt In"
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel7.BackColor = System.Drawing.Color.Transparent
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel7.Controls.Add(Me.txtOptInForm)
        Me.Panel7.Controls.Add(Me.Label11)
        Me.Panel7.Controls.Add(Me.txtFreeGift)
        Me.Panel7.Controls.Add(Me.Label12)
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(688, 308)
        Me.Panel7.TabIndex = 1
        '
        'txtOptInForm
        '
        Me.txtOptInForm.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOptInForm.Location = New System.Drawing.Point(4, 72)
        Me.txtOptInForm.Multiline = True
        Me.txtOptInForm.Name = "txtOptInForm"
        Me.txtOptInForm.Size = New System.Drawing.Size(676, 232)
        Me.txtOptInForm.TabIndex = 2
        Me.txtOptInForm.Text = ""
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(4, 56)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(272, 16)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Paste your Opt-in form HTML code here:"
        '
        'txtFreeGift
        '
        Me.txtFreeGift.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFreeGift.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFreeGift.Location = New System.Drawing.Point(4, 20)
        Me.txtFreeGift.Multiline = False
        Me.txtFreeGift.Name = "txtFreeGift"
        Me.txtFreeGift.Size = New System.Drawing.Size(680, 36)
        Me.txtFreeGift.TabIndex = 1
        Me.txtFreeGift.Text = ""
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(4, 4)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(456, 12)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "Give your prospect a good reason why they should opt in to your newsletter:"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Panel8)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(688, 306)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Benefits"
        '
        'Panel8
        '
        Me.Panel8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel8.BackColor = System.Drawing.Color.Transparent
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel8.Controls.Add(Me.Label13)
        Me.Panel8.Controls.Add(Me.txtBenefitSummary)
        Me.Panel8.Controls.Add(Me.Label14)
        Me.Panel8.Controls.Add(Me.txtReasonCreated)
        Me.Panel8.Controls.Add(Me.Label15)
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(688, 328)
        Me.Panel8.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Navy
        Me.Label13.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label13.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.LightGray
        Me.Label13.Location = New System.Drawing.Point(0, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(684, 16)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "B E N E F I T S"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtBenefitSummary
        '
        Me.txtBenefitSummary.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBenefitSummary.Location = New System.Drawing.Point(8, 140)
        Me.txtBenefitSummary.Name = "txtBenefitSummary"
        Me.txtBenefitSummary.Size = New System.Drawing.Size(672, 164)
        Me.txtBenefitSummary.TabIndex = 2
        Me.txtBenefitSummary.Text = ""
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(8, 124)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(632, 16)
        Me.Label14.TabIndex = 10
        Me.Label14.Text = "Summary of Benefits: (tell your prospect why then can't live without your product," & _
            " really sell them here!)"
        '
        'txtReasonCreated
        '
        Me.txtReasonCreated.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtReasonCreated.Location = New System.Drawing.Point(8, 36)
        Me.txtReasonCreated.Name = "txtReasonCreated"
        Me.txtReasonCreated.Size = New System.Drawing.Size(672, 84)
        Me.txtReasonCreated.TabIndex = 1
        Me.txtReasonCreated.Text = ""
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(4, 20)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(404, 12)
        Me.Label15.TabIndex = 8
        Me.Label15.Text = "Enter 2 or 3 paragraphs about why you created this product:"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Panel10)
        Me.TabPage5.Controls.Add(Me.Panel9)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(688, 306)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Features"
        '
        'Panel10
        '
        Me.Panel10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel10.BackColor = System.Drawing.Color.Transparent
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel10.Controls.Add(Me.txtTestimonialName)
        Me.Panel10.Controls.Add(Me.Label9)
        Me.Panel10.Controls.Add(Me.btnGetTestimonialColor)
        Me.Panel10.Controls.Add(Me.txtTestimonialColor)
        Me.Panel10.Controls.Add(Me.txtTestimonialID)
        Me.Panel10.Controls.Add(Me.btnDeleteTest)
        Me.Panel10.Controls.Add(Me.txtTestimonialURL)
        Me.Panel10.Controls.Add(Me.Label22)
        Me.Panel10.Controls.Add(Me.btnAddTestimonial)
        Me.Panel10.Controls.Add(Me.btnSaveTest)
        Me.Panel10.Controls.Add(Me.btnEditTest)
        Me.Panel10.Controls.Add(Me.lstTestimonials)
        Me.Panel10.Controls.Add(Me.Label19)
        Me.Panel10.Controls.Add(Me.Label20)
        Me.Panel10.Controls.Add(Me.txtTestimonial)
        Me.Panel10.Controls.Add(Me.Label21)
        Me.Panel10.Location = New System.Drawing.Point(340, 0)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(344, 296)
        Me.Panel10.TabIndex = 1
        '
        'txtTestimonialName
        '
        Me.txtTestimonialName.Location = New System.Drawing.Point(8, 36)
        Me.txtTestimonialName.Name = "txtTestimonialName"
        Me.txtTestimonialName.Size = New System.Drawing.Size(240, 21)
        Me.txtTestimonialName.TabIndex = 0
        Me.txtTestimonialName.Text = ""
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(248, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(84, 16)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "Back Color:"
        '
        'btnGetTestimonialColor
        '
        Me.btnGetTestimonialColor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGetTestimonialColor.BackColor = System.Drawing.Color.LightGray
        Me.btnGetTestimonialColor.ImageIndex = 6
        Me.btnGetTestimonialColor.ImageList = Me.img16x16
        Me.btnGetTestimonialColor.Location = New System.Drawing.Point(312, 36)
        Me.btnGetTestimonialColor.Name = "btnGetTestimonialColor"
        Me.btnGetTestimonialColor.Size = New System.Drawing.Size(24, 20)
        Me.btnGetTestimonialColor.TabIndex = 22
        '
        'txtTestimonialColor
        '
        Me.txtTestimonialColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.txtTestimonialColor.Location = New System.Drawing.Point(248, 36)
        Me.txtTestimonialColor.Name = "txtTestimonialColor"
        Me.txtTestimonialColor.Size = New System.Drawing.Size(88, 21)
        Me.txtTestimonialColor.TabIndex = 19
        Me.txtTestimonialColor.Text = "#ffffcc"
        '
        'txtTestimonialID
        '
        Me.txtTestimonialID.Location = New System.Drawing.Point(308, 16)
        Me.txtTestimonialID.Name = "txtTestimonialID"
        Me.txtTestimonialID.Size = New System.Drawing.Size(28, 21)
        Me.txtTestimonialID.TabIndex = 18
        Me.txtTestimonialID.Text = ""
        Me.txtTestimonialID.Visible = False
        '
        'btnDeleteTest
        '
        Me.btnDeleteTest.Location = New System.Drawing.Point(280, 140)
        Me.btnDeleteTest.Name = "btnDeleteTest"
        Me.btnDeleteTest.Size = New System.Drawing.Size(56, 16)
        Me.btnDeleteTest.TabIndex = 6
        Me.btnDeleteTest.Text = "Delete"
        '
        'txtTestimonialURL
        '
        Me.txtTestimonialURL.Location = New System.Drawing.Point(8, 72)
        Me.txtTestimonialURL.Name = "txtTestimonialURL"
        Me.txtTestimonialURL.Size = New System.Drawing.Size(268, 21)
        Me.txtTestimonialURL.TabIndex = 1
        Me.txtTestimonialURL.Text = ""
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(4, 56)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(208, 16)
        Me.Label22.TabIndex = 17
        Me.Label22.Text = "URL:"
        '
        'btnAddTestimonial
        '
        Me.btnAddTestimonial.Location = New System.Drawing.Point(280, 80)
        Me.btnAddTestimonial.Name = "btnAddTestimonial"
        Me.btnAddTestimonial.Size = New System.Drawing.Size(56, 16)
        Me.btnAddTestimonial.TabIndex = 3
        Me.btnAddTestimonial.Text = "Clear"
        '
        'btnSaveTest
        '
        Me.btnSaveTest.Location = New System.Drawing.Point(280, 100)
        Me.btnSaveTest.Name = "btnSaveTest"
        Me.btnSaveTest.Size = New System.Drawing.Size(56, 16)
        Me.btnSaveTest.TabIndex = 4
        Me.btnSaveTest.Text = "Save"
        '
        'btnEditTest
        '
        Me.btnEditTest.Location = New System.Drawing.Point(280, 120)
        Me.btnEditTest.Name = "btnEditTest"
        Me.btnEditTest.Size = New System.Drawing.Size(56, 16)
        Me.btnEditTest.TabIndex = 5
        Me.btnEditTest.Text = "Edit"
        '
        'lstTestimonials
        '
        Me.lstTestimonials.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstTestimonials.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2})
        Me.lstTestimonials.FullRowSelect = True
        Me.lstTestimonials.GridLines = True
        Me.lstTestimonials.HideSelection = False
        Me.lstTestimonials.Location = New System.Drawing.Point(8, 160)
        Me.lstTestimonials.Name = "lstTestimonials"
        Me.lstTestimonials.Size = New System.Drawing.Size(328, 128)
        Me.lstTestimonials.TabIndex = 13
        Me.lstTestimonials.TabStop = False
        Me.lstTestimonials.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Testimonial"
        Me.ColumnHeader2.Width = 279
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Navy
        Me.Label19.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label19.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.LightGray
        Me.Label19.Location = New System.Drawing.Point(0, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(340, 16)
        Me.Label19.TabIndex = 12
        Me.Label19.Text = "T E S T I M O N I A L S"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(4, 20)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(52, 16)
        Me.Label20.TabIndex = 10
        Me.Label20.Text = "Name:"
        '
        'txtTestimonial
        '
        Me.txtTestimonial.Location = New System.Drawing.Point(8, 112)
        Me.txtTestimonial.Multiline = True
        Me.txtTestimonial.Name = "txtTestimonial"
        Me.txtTestimonial.Size = New System.Drawing.Size(268, 44)
        Me.txtTestimonial.TabIndex = 2
        Me.txtTestimonial.Text = ""
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(8, 96)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(136, 12)
        Me.Label21.TabIndex = 8
        Me.Label21.Text = "Testimonial:"
        '
        'Panel9
        '
        Me.Panel9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel9.BackColor = System.Drawing.Color.Transparent
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel9.Controls.Add(Me.txtFeatureID)
        Me.Panel9.Controls.Add(Me.btnDeleteFeature)
        Me.Panel9.Controls.Add(Me.btnAddFeature)
        Me.Panel9.Controls.Add(Me.btnSaveFeature)
        Me.Panel9.Controls.Add(Me.btnEditFeature)
        Me.Panel9.Controls.Add(Me.lstFeatures)
        Me.Panel9.Controls.Add(Me.Label16)
        Me.Panel9.Controls.Add(Me.txtFeatureDesc)
        Me.Panel9.Controls.Add(Me.Label17)
        Me.Panel9.Controls.Add(Me.txtFeature)
        Me.Panel9.Controls.Add(Me.Label18)
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(340, 296)
        Me.Panel9.TabIndex = 0
        '
        'txtFeatureID
        '
        Me.txtFeatureID.Location = New System.Drawing.Point(260, 16)
        Me.txtFeatureID.Name = "txtFeatureID"
        Me.txtFeatureID.Size = New System.Drawing.Size(44, 21)
        Me.txtFeatureID.TabIndex = 13
        Me.txtFeatureID.Text = ""
        Me.txtFeatureID.Visible = False
        '
        'btnDeleteFeature
        '
        Me.btnDeleteFeature.Location = New System.Drawing.Point(276, 136)
        Me.btnDeleteFeature.Name = "btnDeleteFeature"
        Me.btnDeleteFeature.Size = New System.Drawing.Size(56, 16)
        Me.btnDeleteFeature.TabIndex = 5
        Me.btnDeleteFeature.Text = "Delete"
        '
        'btnAddFeature
        '
        Me.btnAddFeature.Location = New System.Drawing.Point(276, 76)
        Me.btnAddFeature.Name = "btnAddFeature"
        Me.btnAddFeature.Size = New System.Drawing.Size(56, 16)
        Me.btnAddFeature.TabIndex = 2
        Me.btnAddFeature.Text = "Clear"
        '
        'btnSaveFeature
        '
        Me.btnSaveFeature.Location = New System.Drawing.Point(276, 96)
        Me.btnSaveFeature.Name = "btnSaveFeature"
        Me.btnSaveFeature.Size = New System.Drawing.Size(56, 16)
        Me.btnSaveFeature.TabIndex = 3
        Me.btnSaveFeature.Text = "Save"
        '
        'btnEditFeature
        '
        Me.btnEditFeature.Location = New System.Drawing.Point(276, 116)
        Me.btnEditFeature.Name = "btnEditFeature"
        Me.btnEditFeature.Size = New System.Drawing.Size(56, 16)
        Me.btnEditFeature.TabIndex = 4
        Me.btnEditFeature.Text = "Edit"
        '
        'lstFeatures
        '
        Me.lstFeatures.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstFeatures.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lstFeatures.FullRowSelect = True
        Me.lstFeatures.GridLines = True
        Me.lstFeatures.HideSelection = False
        Me.lstFeatures.Location = New System.Drawing.Point(8, 156)
        Me.lstFeatures.Name = "lstFeatures"
        Me.lstFeatures.Size = New System.Drawing.Size(324, 132)
        Me.lstFeatures.TabIndex = 6
        Me.lstFeatures.TabStop = False
        Me.lstFeatures.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Feature"
        Me.ColumnHeader1.Width = 314
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Navy
        Me.Label16.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label16.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.LightGray
        Me.Label16.Location = New System.Drawing.Point(0, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(336, 16)
        Me.Label16.TabIndex = 12
        Me.Label16.Text = "F E A T U R E S"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtFeatureDesc
        '
        Me.txtFeatureDesc.Location = New System.Drawing.Point(8, 76)
        Me.txtFeatureDesc.Multiline = True
        Me.txtFeatureDesc.Name = "txtFeatureDesc"
        Me.txtFeatureDesc.Size = New System.Drawing.Size(264, 76)
        Me.txtFeatureDesc.TabIndex = 1
        Me.txtFeatureDesc.Text = ""
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(4, 60)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(272, 16)
        Me.Label17.TabIndex = 10
        Me.Label17.Text = "Description:"
        '
        'txtFeature
        '
        Me.txtFeature.Location = New System.Drawing.Point(8, 36)
        Me.txtFeature.Name = "txtFeature"
        Me.txtFeature.Size = New System.Drawing.Size(324, 21)
        Me.txtFeature.TabIndex = 0
        Me.txtFeature.Text = ""
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(4, 20)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(288, 12)
        Me.Label18.TabIndex = 8
        Me.Label18.Text = "Feature:"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Panel12)
        Me.TabPage6.Controls.Add(Me.Panel11)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(688, 306)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "What You Get"
        '
        'Panel12
        '
        Me.Panel12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel12.BackColor = System.Drawing.Color.Transparent
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel12.Controls.Add(Me.Label35)
        Me.Panel12.Controls.Add(Me.txtWhatYouGet)
        Me.Panel12.Controls.Add(Me.Label36)
        Me.Panel12.Controls.Add(Me.txtMainProblem)
        Me.Panel12.Controls.Add(Me.Label37)
        Me.Panel12.Location = New System.Drawing.Point(0, 0)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(372, 296)
        Me.Panel12.TabIndex = 0
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Navy
        Me.Label35.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label35.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.LightGray
        Me.Label35.Location = New System.Drawing.Point(0, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(368, 16)
        Me.Label35.TabIndex = 12
        Me.Label35.Text = "W H A T   Y O U   G E T"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtWhatYouGet
        '
        Me.txtWhatYouGet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWhatYouGet.Location = New System.Drawing.Point(8, 140)
        Me.txtWhatYouGet.Name = "txtWhatYouGet"
        Me.txtWhatYouGet.Size = New System.Drawing.Size(356, 148)
        Me.txtWhatYouGet.TabIndex = 2
        Me.txtWhatYouGet.Text = ""
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(8, 124)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(316, 16)
        Me.Label36.TabIndex = 10
        Me.Label36.Text = "What your customer gets for buying:"
        '
        'txtMainProblem
        '
        Me.txtMainProblem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMainProblem.Location = New System.Drawing.Point(8, 36)
        Me.txtMainProblem.Name = "txtMainProblem"
        Me.txtMainProblem.Size = New System.Drawing.Size(356, 84)
        Me.txtMainProblem.TabIndex = 1
        Me.txtMainProblem.Text = ""
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(4, 20)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(288, 12)
        Me.Label37.TabIndex = 8
        Me.Label37.Text = "Main problem your product solves:"
        '
        'Panel11
        '
        Me.Panel11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel11.BackColor = System.Drawing.Color.Transparent
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel11.Controls.Add(Me.txtBonusID)
        Me.Panel11.Controls.Add(Me.btnNewBonus)
        Me.Panel11.Controls.Add(Me.txtBonusValue)
        Me.Panel11.Controls.Add(Me.Label38)
        Me.Panel11.Controls.Add(Me.btnSaveBonus)
        Me.Panel11.Controls.Add(Me.btnEditBonus)
        Me.Panel11.Controls.Add(Me.btnDeleteBonus)
        Me.Panel11.Controls.Add(Me.lstBonuses)
        Me.Panel11.Controls.Add(Me.Label23)
        Me.Panel11.Controls.Add(Me.txtBonusDescription)
        Me.Panel11.Controls.Add(Me.Label28)
        Me.Panel11.Controls.Add(Me.txtBonus)
        Me.Panel11.Controls.Add(Me.Label29)
        Me.Panel11.Location = New System.Drawing.Point(372, 0)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(312, 296)
        Me.Panel11.TabIndex = 1
        '
        'txtBonusID
        '
        Me.txtBonusID.Location = New System.Drawing.Point(240, 100)
        Me.txtBonusID.Name = "txtBonusID"
        Me.txtBonusID.Size = New System.Drawing.Size(44, 21)
        Me.txtBonusID.TabIndex = 18
        Me.txtBonusID.Text = ""
        Me.txtBonusID.Visible = False
        '
        'btnNewBonus
        '
        Me.btnNewBonus.Location = New System.Drawing.Point(248, 124)
        Me.btnNewBonus.Name = "btnNewBonus"
        Me.btnNewBonus.Size = New System.Drawing.Size(56, 16)
        Me.btnNewBonus.TabIndex = 3
        Me.btnNewBonus.Text = "Clear"
        '
        'txtBonusValue
        '
        Me.txtBonusValue.Location = New System.Drawing.Point(8, 76)
        Me.txtBonusValue.Name = "txtBonusValue"
        Me.txtBonusValue.Size = New System.Drawing.Size(296, 21)
        Me.txtBonusValue.TabIndex = 1
        Me.txtBonusValue.Text = ""
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(4, 60)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(272, 16)
        Me.Label38.TabIndex = 17
        Me.Label38.Text = "Bonus Value:"
        '
        'btnSaveBonus
        '
        Me.btnSaveBonus.Location = New System.Drawing.Point(248, 144)
        Me.btnSaveBonus.Name = "btnSaveBonus"
        Me.btnSaveBonus.Size = New System.Drawing.Size(56, 16)
        Me.btnSaveBonus.TabIndex = 4
        Me.btnSaveBonus.Text = "Save"
        '
        'btnEditBonus
        '
        Me.btnEditBonus.Location = New System.Drawing.Point(248, 164)
        Me.btnEditBonus.Name = "btnEditBonus"
        Me.btnEditBonus.Size = New System.Drawing.Size(56, 16)
        Me.btnEditBonus.TabIndex = 5
        Me.btnEditBonus.Text = "Edit"
        '
        'btnDeleteBonus
        '
        Me.btnDeleteBonus.Location = New System.Drawing.Point(248, 184)
        Me.btnDeleteBonus.Name = "btnDeleteBonus"
        Me.btnDeleteBonus.Size = New System.Drawing.Size(56, 16)
        Me.btnDeleteBonus.TabIndex = 6
        Me.btnDeleteBonus.Text = "Delete"
        '
        'lstBonuses
        '
        Me.lstBonuses.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstBonuses.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3})
        Me.lstBonuses.FullRowSelect = True
        Me.lstBonuses.GridLines = True
        Me.lstBonuses.Location = New System.Drawing.Point(8, 204)
        Me.lstBonuses.MultiSelect = False
        Me.lstBonuses.Name = "lstBonuses"
        Me.lstBonuses.Size = New System.Drawing.Size(296, 84)
        Me.lstBonuses.TabIndex = 7
        Me.lstBonuses.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Bonus"
        Me.ColumnHeader3.Width = 281
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Navy
        Me.Label23.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label23.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.LightGray
        Me.Label23.Location = New System.Drawing.Point(0, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(308, 16)
        Me.Label23.TabIndex = 12
        Me.Label23.Text = "B O N U S E S"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtBonusDescription
        '
        Me.txtBonusDescription.Location = New System.Drawing.Point(8, 116)
        Me.txtBonusDescription.Multiline = True
        Me.txtBonusDescription.Name = "txtBonusDescription"
        Me.txtBonusDescription.Size = New System.Drawing.Size(236, 84)
        Me.txtBonusDescription.TabIndex = 2
        Me.txtBonusDescription.Text = ""
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(4, 100)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(228, 16)
        Me.Label28.TabIndex = 10
        Me.Label28.Text = "Description:"
        '
        'txtBonus
        '
        Me.txtBonus.Location = New System.Drawing.Point(8, 36)
        Me.txtBonus.Name = "txtBonus"
        Me.txtBonus.Size = New System.Drawing.Size(296, 21)
        Me.txtBonus.TabIndex = 0
        Me.txtBonus.Text = ""
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(4, 20)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(288, 12)
        Me.Label29.TabIndex = 8
        Me.Label29.Text = "Bonus:"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.Panel15)
        Me.TabPage8.Controls.Add(Me.Panel14)
        Me.TabPage8.Controls.Add(Me.Panel13)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(688, 306)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Buy Now"
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.Transparent
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel15.Controls.Add(Me.Label50)
        Me.Panel15.Controls.Add(Me.txtPayPalButtonCode)
        Me.Panel15.Location = New System.Drawing.Point(0, 188)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(344, 116)
        Me.Panel15.TabIndex = 1
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.Navy
        Me.Label50.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label50.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.LightGray
        Me.Label50.Location = New System.Drawing.Point(0, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(340, 16)
        Me.Label50.TabIndex = 7
        Me.Label50.Text = "P A Y - P A L   B U T T O N   C O D E"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPayPalButtonCode
        '
        Me.txtPayPalButtonCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPayPalButtonCode.Location = New System.Drawing.Point(0, 16)
        Me.txtPayPalButtonCode.Multiline = True
        Me.txtPayPalButtonCode.Name = "txtPayPalButtonCode"
        Me.txtPayPalButtonCode.Size = New System.Drawing.Size(340, 96)
        Me.txtPayPalButtonCode.TabIndex = 1
        Me.txtPayPalButtonCode.Text = ""
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.Transparent
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel14.Controls.Add(Me.txtYouNeedNow)
        Me.Panel14.Controls.Add(Me.Label40)
        Me.Panel14.Controls.Add(Me.txtReasonForPrice)
        Me.Panel14.Controls.Add(Me.Label39)
        Me.Panel14.Controls.Add(Me.Label46)
        Me.Panel14.Controls.Add(Me.txtProductPrice)
        Me.Panel14.Controls.Add(Me.Label48)
        Me.Panel14.Controls.Add(Me.txtProductname)
        Me.Panel14.Controls.Add(Me.Label49)
        Me.Panel14.Location = New System.Drawing.Point(344, 0)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(344, 304)
        Me.Panel14.TabIndex = 2
        '
        'txtYouNeedNow
        '
        Me.txtYouNeedNow.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtYouNeedNow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtYouNeedNow.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYouNeedNow.Location = New System.Drawing.Point(4, 40)
        Me.txtYouNeedNow.Multiline = False
        Me.txtYouNeedNow.Name = "txtYouNeedNow"
        Me.txtYouNeedNow.Size = New System.Drawing.Size(332, 56)
        Me.txtYouNeedNow.TabIndex = 1
        Me.txtYouNeedNow.Text = ""
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(0, 24)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(264, 16)
        Me.Label40.TabIndex = 10
        Me.Label40.Text = "Why you need to buy NOW headline:"
        '
        'txtReasonForPrice
        '
        Me.txtReasonForPrice.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtReasonForPrice.Location = New System.Drawing.Point(4, 168)
        Me.txtReasonForPrice.Name = "txtReasonForPrice"
        Me.txtReasonForPrice.Size = New System.Drawing.Size(332, 132)
        Me.txtReasonForPrice.TabIndex = 4
        Me.txtReasonForPrice.Text = ""
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(4, 140)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(336, 28)
        Me.Label39.TabIndex = 8
        Me.Label39.Text = "Enter 2 or 3 paragraphs about why you are asking the price that you are:"
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Navy
        Me.Label46.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label46.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.LightGray
        Me.Label46.Location = New System.Drawing.Point(0, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(340, 16)
        Me.Label46.TabIndex = 7
        Me.Label46.Text = "P R O D U C T"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtProductPrice
        '
        Me.txtProductPrice.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProductPrice.Location = New System.Drawing.Point(240, 116)
        Me.txtProductPrice.Name = "txtProductPrice"
        Me.txtProductPrice.Size = New System.Drawing.Size(96, 21)
        Me.txtProductPrice.TabIndex = 3
        Me.txtProductPrice.Text = ""
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(240, 100)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(92, 16)
        Me.Label48.TabIndex = 2
        Me.Label48.Text = "Price:"
        '
        'txtProductname
        '
        Me.txtProductname.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProductname.Location = New System.Drawing.Point(4, 116)
        Me.txtProductname.Name = "txtProductname"
        Me.txtProductname.Size = New System.Drawing.Size(232, 21)
        Me.txtProductname.TabIndex = 2
        Me.txtProductname.Text = ""
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(4, 100)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(140, 16)
        Me.Label49.TabIndex = 0
        Me.Label49.Text = "Product Name"
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.Transparent
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel13.Controls.Add(Me.btnGetGuaranteeColor)
        Me.Panel13.Controls.Add(Me.txtGuaranteeColor)
        Me.Panel13.Controls.Add(Me.Label41)
        Me.Panel13.Controls.Add(Me.txtGuaranteeBody)
        Me.Panel13.Controls.Add(Me.Label42)
        Me.Panel13.Controls.Add(Me.txtGuaranteeHeadline)
        Me.Panel13.Controls.Add(Me.Label44)
        Me.Panel13.Location = New System.Drawing.Point(0, 0)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(344, 188)
        Me.Panel13.TabIndex = 0
        '
        'btnGetGuaranteeColor
        '
        Me.btnGetGuaranteeColor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGetGuaranteeColor.BackColor = System.Drawing.Color.LightGray
        Me.btnGetGuaranteeColor.ImageIndex = 6
        Me.btnGetGuaranteeColor.ImageList = Me.img16x16
        Me.btnGetGuaranteeColor.Location = New System.Drawing.Point(312, 4)
        Me.btnGetGuaranteeColor.Name = "btnGetGuaranteeColor"
        Me.btnGetGuaranteeColor.Size = New System.Drawing.Size(24, 20)
        Me.btnGetGuaranteeColor.TabIndex = 24
        '
        'txtGuaranteeColor
        '
        Me.txtGuaranteeColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.txtGuaranteeColor.Location = New System.Drawing.Point(140, 4)
        Me.txtGuaranteeColor.Name = "txtGuaranteeColor"
        Me.txtGuaranteeColor.Size = New System.Drawing.Size(196, 21)
        Me.txtGuaranteeColor.TabIndex = 23
        Me.txtGuaranteeColor.Text = "#ffffcc"
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(4, 4)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(140, 16)
        Me.Label41.TabIndex = 3
        Me.Label41.Text = "Guarantee Box Color:"
        '
        'txtGuaranteeBody
        '
        Me.txtGuaranteeBody.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGuaranteeBody.Location = New System.Drawing.Point(4, 104)
        Me.txtGuaranteeBody.Name = "txtGuaranteeBody"
        Me.txtGuaranteeBody.Size = New System.Drawing.Size(332, 76)
        Me.txtGuaranteeBody.TabIndex = 2
        Me.txtGuaranteeBody.Text = ""
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(4, 84)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(92, 16)
        Me.Label42.TabIndex = 2
        Me.Label42.Text = "Body:"
        '
        'txtGuaranteeHeadline
        '
        Me.txtGuaranteeHeadline.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGuaranteeHeadline.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGuaranteeHeadline.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGuaranteeHeadline.ForeColor = System.Drawing.Color.Red
        Me.txtGuaranteeHeadline.Location = New System.Drawing.Point(4, 40)
        Me.txtGuaranteeHeadline.Multiline = False
        Me.txtGuaranteeHeadline.Name = "txtGuaranteeHeadline"
        Me.txtGuaranteeHeadline.Size = New System.Drawing.Size(332, 44)
        Me.txtGuaranteeHeadline.TabIndex = 1
        Me.txtGuaranteeHeadline.Text = ""
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(4, 24)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(140, 16)
        Me.Label44.TabIndex = 0
        Me.Label44.Text = "Guarantee Headline:"
        '
        'TabPage9
        '
        Me.TabPage9.BackColor = System.Drawing.Color.Silver
        Me.TabPage9.Controls.Add(Me.Panel16)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(688, 306)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "Closing"
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.Color.Transparent
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel16.Controls.Add(Me.txtPPS)
        Me.Panel16.Controls.Add(Me.Label54)
        Me.Panel16.Controls.Add(Me.txtClosingheadline)
        Me.Panel16.Controls.Add(Me.Label51)
        Me.Panel16.Controls.Add(Me.txtPS)
        Me.Panel16.Controls.Add(Me.Label52)
        Me.Panel16.Controls.Add(Me.Label53)
        Me.Panel16.Controls.Add(Me.txtClosingStatement)
        Me.Panel16.Controls.Add(Me.Label55)
        Me.Panel16.Location = New System.Drawing.Point(0, 0)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(688, 304)
        Me.Panel16.TabIndex = 0
        '
        'txtPPS
        '
        Me.txtPPS.Location = New System.Drawing.Point(344, 240)
        Me.txtPPS.Name = "txtPPS"
        Me.txtPPS.Size = New System.Drawing.Size(336, 56)
        Me.txtPPS.TabIndex = 4
        Me.txtPPS.Text = ""
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(344, 224)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(116, 16)
        Me.Label54.TabIndex = 12
        Me.Label54.Text = "P.P.S.:"
        '
        'txtClosingheadline
        '
        Me.txtClosingheadline.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtClosingheadline.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClosingheadline.Location = New System.Drawing.Point(4, 40)
        Me.txtClosingheadline.Multiline = False
        Me.txtClosingheadline.Name = "txtClosingheadline"
        Me.txtClosingheadline.Size = New System.Drawing.Size(676, 48)
        Me.txtClosingheadline.TabIndex = 1
        Me.txtClosingheadline.Text = ""
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(0, 24)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(264, 16)
        Me.Label51.TabIndex = 10
        Me.Label51.Text = "Closing Headline:"
        '
        'txtPS
        '
        Me.txtPS.Location = New System.Drawing.Point(4, 240)
        Me.txtPS.Name = "txtPS"
        Me.txtPS.Size = New System.Drawing.Size(336, 56)
        Me.txtPS.TabIndex = 3
        Me.txtPS.Text = ""
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(4, 224)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(116, 16)
        Me.Label52.TabIndex = 8
        Me.Label52.Text = "P.S.:"
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.Navy
        Me.Label53.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label53.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.LightGray
        Me.Label53.Location = New System.Drawing.Point(0, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(684, 16)
        Me.Label53.TabIndex = 7
        Me.Label53.Text = "C L O S I N G"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtClosingStatement
        '
        Me.txtClosingStatement.Location = New System.Drawing.Point(4, 108)
        Me.txtClosingStatement.Name = "txtClosingStatement"
        Me.txtClosingStatement.Size = New System.Drawing.Size(676, 112)
        Me.txtClosingStatement.TabIndex = 2
        Me.txtClosingStatement.Text = ""
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(4, 92)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(332, 16)
        Me.Label55.TabIndex = 0
        Me.Label55.Text = "Enter a one or two paragraph closing statement:"
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.btnSaveHTML)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(688, 306)
        Me.TabPage10.TabIndex = 9
        Me.TabPage10.Text = "Finish"
        '
        'btnSaveHTML
        '
        Me.btnSaveHTML.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveHTML.Location = New System.Drawing.Point(296, 136)
        Me.btnSaveHTML.Name = "btnSaveHTML"
        Me.btnSaveHTML.Size = New System.Drawing.Size(112, 24)
        Me.btnSaveHTML.TabIndex = 4
        Me.btnSaveHTML.Text = "Save Html File"
        '
        'frmSalesB
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(696, 506)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolBar1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSalesB"
        Me.Text = "frmSalesB"
        CType(Me.wbMainGraphic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel17.ResumeLayout(False)
        Me.pnlGraphics.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.TabPage11.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.Panel15.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        Me.Panel16.ResumeLayout(False)
        Me.TabPage10.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class

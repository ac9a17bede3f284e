Partial Public Class frmMain
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.imageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.barStatus = New DevComponents.DotNetBar.Bar()
        Me.postoprog = New DevComponents.DotNetBar.ProgressBarItem()
        Me.posto = New DevComponents.DotNetBar.LabelItem()
        Me.ribbonControl1 = New DevComponents.DotNetBar.RibbonControl()
        Me.RibbonPanel5 = New DevComponents.DotNetBar.RibbonPanel()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.RibbonPanel9 = New DevComponents.DotNetBar.RibbonPanel()
        Me.RibbonBar6 = New DevComponents.DotNetBar.RibbonBar()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.ItemContainer62 = New DevComponents.DotNetBar.ItemContainer()
        Me.ItemContainer63 = New DevComponents.DotNetBar.ItemContainer()
        Me.LabelItem28 = New DevComponents.DotNetBar.LabelItem()
        Me.ItemContainer64 = New DevComponents.DotNetBar.ItemContainer()
        Me.prioSlider = New DevComponents.DotNetBar.SliderItem()
        Me.ItemContainer65 = New DevComponents.DotNetBar.ItemContainer()
        Me.LabelItem29 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem31 = New DevComponents.DotNetBar.LabelItem()
        Me.ItemContainer66 = New DevComponents.DotNetBar.ItemContainer()
        Me.LabelItem30 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem32 = New DevComponents.DotNetBar.LabelItem()
        Me.ItemContainer67 = New DevComponents.DotNetBar.ItemContainer()
        Me.CPU_1 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.CPU_2 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.ItemContainer69 = New DevComponents.DotNetBar.ItemContainer()
        Me.CPU_3 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.CPU_4 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.ItemContainer70 = New DevComponents.DotNetBar.ItemContainer()
        Me.CPU_5 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.CPU_6 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.ItemContainer71 = New DevComponents.DotNetBar.ItemContainer()
        Me.CPU_7 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.CPU_8 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.ItemContainer68 = New DevComponents.DotNetBar.ItemContainer()
        Me.ControlContainerItem3 = New DevComponents.DotNetBar.ControlContainerItem()
        Me.RibbonBar16 = New DevComponents.DotNetBar.RibbonBar()
        Me.dropXML = New System.Windows.Forms.PictureBox()
        Me.ItemContainer50 = New DevComponents.DotNetBar.ItemContainer()
        Me.ItemContainer51 = New DevComponents.DotNetBar.ItemContainer()
        Me.LabelItem22 = New DevComponents.DotNetBar.LabelItem()
        Me.ItemContainer52 = New DevComponents.DotNetBar.ItemContainer()
        Me.ftpURL = New DevComponents.DotNetBar.TextBoxItem()
        Me.ItemContainer53 = New DevComponents.DotNetBar.ItemContainer()
        Me.ftpUSER = New DevComponents.DotNetBar.TextBoxItem()
        Me.ItemContainer54 = New DevComponents.DotNetBar.ItemContainer()
        Me.ftpPASS = New DevComponents.DotNetBar.TextBoxItem()
        Me.ItemContainer55 = New DevComponents.DotNetBar.ItemContainer()
        Me.LabelItem23 = New DevComponents.DotNetBar.LabelItem()
        Me.ItemContainer56 = New DevComponents.DotNetBar.ItemContainer()
        Me.ftpPORT = New DevComponents.DotNetBar.TextBoxItem()
        Me.LabelItem24 = New DevComponents.DotNetBar.LabelItem()
        Me.ftpDIR = New DevComponents.DotNetBar.TextBoxItem()
        Me.ItemContainer58 = New DevComponents.DotNetBar.ItemContainer()
        Me.dropLABEL = New DevComponents.DotNetBar.LabelItem()
        Me.ControlContainerItem4 = New DevComponents.DotNetBar.ControlContainerItem()
        Me.ItemContainer57 = New DevComponents.DotNetBar.ItemContainer()
        Me.ButtonItem27 = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer59 = New DevComponents.DotNetBar.ItemContainer()
        Me.LabelItem25 = New DevComponents.DotNetBar.LabelItem()
        Me.ItemContainer60 = New DevComponents.DotNetBar.ItemContainer()
        Me.CheckBoxItem18 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.ItemContainer61 = New DevComponents.DotNetBar.ItemContainer()
        Me.LabelItem26 = New DevComponents.DotNetBar.LabelItem()
        Me.TextBoxItem6 = New DevComponents.DotNetBar.TextBoxItem()
        Me.LabelItem27 = New DevComponents.DotNetBar.LabelItem()
        Me.TextBoxItem7 = New DevComponents.DotNetBar.TextBoxItem()
        Me.RibbonBar5 = New DevComponents.DotNetBar.RibbonBar()
        Me.ItemContainer37 = New DevComponents.DotNetBar.ItemContainer()
        Me.ItemContainer39 = New DevComponents.DotNetBar.ItemContainer()
        Me.CheckBoxItem7 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.ItemContainer38 = New DevComponents.DotNetBar.ItemContainer()
        Me.CheckBoxItem8 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.ItemContainer40 = New DevComponents.DotNetBar.ItemContainer()
        Me.autoInject = New DevComponents.DotNetBar.CheckBoxItem()
        Me.ItemContainer41 = New DevComponents.DotNetBar.ItemContainer()
        Me.ItemContainer42 = New DevComponents.DotNetBar.ItemContainer()
        Me.CheckBoxItem10 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.CheckBoxItem11 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.CheckBoxItem19 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.ItemContainer43 = New DevComponents.DotNetBar.ItemContainer()
        Me.CheckBoxItem9 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.ComboBoxItem5 = New DevComponents.DotNetBar.ComboBoxItem()
        Me.ItemContainer44 = New DevComponents.DotNetBar.ItemContainer()
        Me.ItemContainer45 = New DevComponents.DotNetBar.ItemContainer()
        Me.CheckBoxItem12 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.CheckBoxItem13 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.ItemContainer46 = New DevComponents.DotNetBar.ItemContainer()
        Me.CheckBoxItem14 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.ItemContainer47 = New DevComponents.DotNetBar.ItemContainer()
        Me.CheckBoxItem15 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.ItemContainer48 = New DevComponents.DotNetBar.ItemContainer()
        Me.ItemContainer49 = New DevComponents.DotNetBar.ItemContainer()
        Me.CheckBoxItem16 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.CheckBoxItem17 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.RibbonBar15 = New DevComponents.DotNetBar.RibbonBar()
        Me.XMLfiles = New System.Windows.Forms.CheckedListBox()
        Me.ItemContainer28 = New DevComponents.DotNetBar.ItemContainer()
        Me.ItemContainer29 = New DevComponents.DotNetBar.ItemContainer()
        Me.dennovi = New DevComponents.DotNetBar.ComboBoxItem()
        Me.LabelItem20 = New DevComponents.DotNetBar.LabelItem()
        Me.ItemContainer30 = New DevComponents.DotNetBar.ItemContainer()
        Me.onLinetr = New DevComponents.DotNetBar.CheckBoxItem()
        Me.ItemContainer32 = New DevComponents.DotNetBar.ItemContainer()
        Me.locTrans = New DevComponents.DotNetBar.CheckBoxItem()
        Me.ItemContainer31 = New DevComponents.DotNetBar.ItemContainer()
        Me.transDesc = New DevComponents.DotNetBar.CheckBoxItem()
        Me.ItemContainer33 = New DevComponents.DotNetBar.ItemContainer()
        Me.remDesc = New DevComponents.DotNetBar.CheckBoxItem()
        Me.ItemContainer34 = New DevComponents.DotNetBar.ItemContainer()
        Me.lannG = New DevComponents.DotNetBar.ComboBoxItem()
        Me.LabelItem21 = New DevComponents.DotNetBar.LabelItem()
        Me.ControlContainerItem5 = New DevComponents.DotNetBar.ControlContainerItem()
        Me.ItemContainer35 = New DevComponents.DotNetBar.ItemContainer()
        Me.fixERR = New DevComponents.DotNetBar.CheckBoxItem()
        Me.RibbonPanel7 = New DevComponents.DotNetBar.RibbonPanel()
        Me.RibbonBar13 = New DevComponents.DotNetBar.RibbonBar()
        Me.tempBOX = New System.Windows.Forms.TextBox()
        Me.logoBox = New System.Windows.Forms.PictureBox()
        Me.chGridd = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ChannelDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ChannelIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HDTVDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.LogoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CATDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHBindingSource5 = New System.Windows.Forms.BindingSource(Me.components)
        Me.ChannelsDataSet2 = New autoEPG.ChannelsDataSet()
        Me.ItemContainer18 = New DevComponents.DotNetBar.ItemContainer()
        Me.LabelItem5 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem9 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem11 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem12 = New DevComponents.DotNetBar.LabelItem()
        Me.CheckBoxItem6 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.ItemContainer20 = New DevComponents.DotNetBar.ItemContainer()
        Me.LabelItem6 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem10 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem13 = New DevComponents.DotNetBar.LabelItem()
        Me.ItemContainer21 = New DevComponents.DotNetBar.ItemContainer()
        Me.LabelItem7 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem14 = New DevComponents.DotNetBar.LabelItem()
        Me.ComboBoxItem3 = New DevComponents.DotNetBar.ComboBoxItem()
        Me.ComboItem20 = New DevComponents.Editors.ComboItem()
        Me.ComboItem15 = New DevComponents.Editors.ComboItem()
        Me.ComboItem16 = New DevComponents.Editors.ComboItem()
        Me.ComboItem17 = New DevComponents.Editors.ComboItem()
        Me.ComboItem18 = New DevComponents.Editors.ComboItem()
        Me.ComboItem19 = New DevComponents.Editors.ComboItem()
        Me.ButtonItem20 = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer19 = New DevComponents.DotNetBar.ItemContainer()
        Me.labelspace = New DevComponents.DotNetBar.LabelItem()
        Me.ButtonItem16 = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer12 = New DevComponents.DotNetBar.ItemContainer()
        Me.LabelItem3 = New DevComponents.DotNetBar.LabelItem()
        Me.ButtonItem17 = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer22 = New DevComponents.DotNetBar.ItemContainer()
        Me.LabelItem8 = New DevComponents.DotNetBar.LabelItem()
        Me.ButtonItem24 = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonPanel2 = New DevComponents.DotNetBar.RibbonPanel()
        Me.RibbonBar4 = New DevComponents.DotNetBar.RibbonBar()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.modeHDD = New System.Windows.Forms.PictureBox()
        Me.modeUSB = New System.Windows.Forms.PictureBox()
        Me.imgCMD = New System.Windows.Forms.PictureBox()
        Me.imgCopy = New System.Windows.Forms.PictureBox()
        Me.imgS = New System.Windows.Forms.PictureBox()
        Me.imgB = New System.Windows.Forms.PictureBox()
        Me.imgG = New System.Windows.Forms.PictureBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LB1 = New System.Windows.Forms.ListBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdFlow = New System.Windows.Forms.TextBox()
        Me.RibbonPanel4 = New DevComponents.DotNetBar.RibbonPanel()
        Me.RibbonBar7 = New DevComponents.DotNetBar.RibbonBar()
        Me.ItemContainer7 = New DevComponents.DotNetBar.ItemContainer()
        Me.ItemContainer8 = New DevComponents.DotNetBar.ItemContainer()
        Me.LabelItem33 = New DevComponents.DotNetBar.LabelItem()
        Me.ItemContainer36 = New DevComponents.DotNetBar.ItemContainer()
        Me.ButtonItem10 = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer72 = New DevComponents.DotNetBar.ItemContainer()
        Me.LabelItem34 = New DevComponents.DotNetBar.LabelItem()
        Me.RibbonBar8 = New DevComponents.DotNetBar.RibbonBar()
        Me.ItemContainer3 = New DevComponents.DotNetBar.ItemContainer()
        Me.CheckBoxItem20 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.CheckBoxItem2 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.ItemContainer5 = New DevComponents.DotNetBar.ItemContainer()
        Me.ButtonItem8 = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer6 = New DevComponents.DotNetBar.ItemContainer()
        Me.ButtonItem9 = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonPanel8 = New DevComponents.DotNetBar.RibbonPanel()
        Me.RibbonBar17 = New DevComponents.DotNetBar.RibbonBar()
        Me.lwhelp = New System.Windows.Forms.ListView()
        Me.lvw1 = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.DataGridViewTextBoxColumn2 = New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn()
        Me.DataGridViewTextBoxColumn3 = New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.columnHeader4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cboDay = New System.Windows.Forms.ComboBox()
        Me.cboChannel = New System.Windows.Forms.ComboBox()
        Me.ItemContainer77 = New DevComponents.DotNetBar.ItemContainer()
        Me.ItemContainer80 = New DevComponents.DotNetBar.ItemContainer()
        Me.ItemContainer81 = New DevComponents.DotNetBar.ItemContainer()
        Me.ItemContainer79 = New DevComponents.DotNetBar.ItemContainer()
        Me.ItemContainer78 = New DevComponents.DotNetBar.ItemContainer()
        Me.LabelItem15 = New DevComponents.DotNetBar.LabelItem()
        Me.ItemContainer82 = New DevComponents.DotNetBar.ItemContainer()
        Me.txtDescSearch = New DevComponents.DotNetBar.TextBoxItem()
        Me.RibbonBar14 = New DevComponents.DotNetBar.RibbonBar()
        Me.ItemContainer23 = New DevComponents.DotNetBar.ItemContainer()
        Me.ItemContainer73 = New DevComponents.DotNetBar.ItemContainer()
        Me.ItemContainer24 = New DevComponents.DotNetBar.ItemContainer()
        Me.ComboBoxItem4 = New DevComponents.DotNetBar.ComboBoxItem()
        Me.ButtonItem22 = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer74 = New DevComponents.DotNetBar.ItemContainer()
        Me.ButtonItem23 = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer25 = New DevComponents.DotNetBar.ItemContainer()
        Me.ButtonItem25 = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonPanel6 = New DevComponents.DotNetBar.RibbonPanel()
        Me.RibbonBar12 = New DevComponents.DotNetBar.RibbonBar()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox()
        Me.RibbonBar11 = New DevComponents.DotNetBar.RibbonBar()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.RibbonBar10 = New DevComponents.DotNetBar.RibbonBar()
        Me.ItemContainer9 = New DevComponents.DotNetBar.ItemContainer()
        Me.ItemContainer10 = New DevComponents.DotNetBar.ItemContainer()
        Me.USEcat = New DevComponents.DotNetBar.CheckBoxItem()
        Me.ItemContainer11 = New DevComponents.DotNetBar.ItemContainer()
        Me.ControlContainerItem1 = New DevComponents.DotNetBar.ControlContainerItem()
        Me.ItemContainer13 = New DevComponents.DotNetBar.ItemContainer()
        Me.ButtonItem11 = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer14 = New DevComponents.DotNetBar.ItemContainer()
        Me.ButtonItem12 = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer15 = New DevComponents.DotNetBar.ItemContainer()
        Me.ButtonItem13 = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer16 = New DevComponents.DotNetBar.ItemContainer()
        Me.ButtonItem14 = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer17 = New DevComponents.DotNetBar.ItemContainer()
        Me.ButtonItem15 = New DevComponents.DotNetBar.ButtonItem()
        Me.ribbonPanel1 = New DevComponents.DotNetBar.RibbonPanel()
        Me.RibbonBar3 = New DevComponents.DotNetBar.RibbonBar()
        Me.ItemContainer1 = New DevComponents.DotNetBar.ItemContainer()
        Me.ButtonItem2 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem3 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem6 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem4 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem5 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem1 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem7 = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelItem4 = New DevComponents.DotNetBar.LabelItem()
        Me.ComboBoxItem2 = New DevComponents.DotNetBar.ComboBoxItem()
        Me.ComboItem9 = New DevComponents.Editors.ComboItem()
        Me.ComboItem10 = New DevComponents.Editors.ComboItem()
        Me.ComboItem11 = New DevComponents.Editors.ComboItem()
        Me.ComboItem8 = New DevComponents.Editors.ComboItem()
        Me.ComboItem12 = New DevComponents.Editors.ComboItem()
        Me.ComboItem13 = New DevComponents.Editors.ComboItem()
        Me.ComboItem14 = New DevComponents.Editors.ComboItem()
        Me.RibbonBar2 = New DevComponents.DotNetBar.RibbonBar()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.kazer_help = New System.Windows.Forms.Label()
        Me.kazer_box = New System.Windows.Forms.TextBox()
        Me.kazer_label = New System.Windows.Forms.Label()
        Me.preConfig = New System.Windows.Forms.ListBox()
        Me.config = New System.Windows.Forms.CheckedListBox()
        Me.editBox = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.ribbonBar1 = New DevComponents.DotNetBar.RibbonBar()
        Me.lista = New System.Windows.Forms.CheckedListBox()
        Me.ribbonTabItem1 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.Settings = New DevComponents.DotNetBar.RibbonTabItem()
        Me.RibbonTabItem6 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.RibbonTabItem7 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.RibbonTabItem8 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.RibbonTabItem4 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.RibbonTabItem2 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.labelStatus = New DevComponents.DotNetBar.LabelItem()
        Me.RibbonTabItem5 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.buttonChangeStyle = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonStyleOffice2010Blue = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem54 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonStyleOffice2010Black = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem55 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonStyleOffice2007Blue = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonStyleOffice2007Black = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonStyleOffice2007Silver = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonSave = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonNew = New DevComponents.DotNetBar.ButtonItem()
        Me.z = New DevComponents.DotNetBar.ButtonItem()
        Me.QatCustomizeItem1 = New DevComponents.DotNetBar.QatCustomizeItem()
        Me.RibbonTabItemGroup1 = New DevComponents.DotNetBar.RibbonTabItemGroup()
        Me.ButtonItem18 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem19 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem21 = New DevComponents.DotNetBar.ButtonItem()
        Me.ComboItem1 = New DevComponents.Editors.ComboItem()
        Me.ComboItem2 = New DevComponents.Editors.ComboItem()
        Me.ComboItem3 = New DevComponents.Editors.ComboItem()
        Me.ComboItem4 = New DevComponents.Editors.ComboItem()
        Me.ComboItem5 = New DevComponents.Editors.ComboItem()
        Me.ComboItem6 = New DevComponents.Editors.ComboItem()
        Me.ComboItem7 = New DevComponents.Editors.ComboItem()
        Me.buttonItem47 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem48 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem49 = New DevComponents.DotNetBar.ButtonItem()
        Me.BWgo = New System.ComponentModel.BackgroundWorker()
        Me.BW_reset = New System.ComponentModel.BackgroundWorker()
        Me.BWrcurr = New System.ComponentModel.BackgroundWorker()
        Me.BckProgress = New System.ComponentModel.BackgroundWorker()
        Me.CheckBoxItem1 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.ItemContainer2 = New DevComponents.DotNetBar.ItemContainer()
        Me.ItemContainer4 = New DevComponents.DotNetBar.ItemContainer()
        Me.LabelItem1 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem2 = New DevComponents.DotNetBar.LabelItem()
        Me.ControlContainerItem2 = New DevComponents.DotNetBar.ControlContainerItem()
        Me.ComboBoxItem1 = New DevComponents.DotNetBar.ComboBoxItem()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.BGtranslate = New System.ComponentModel.BackgroundWorker()
        Me.BGinj = New System.ComponentModel.BackgroundWorker()
        Me.CHTableAdapter = New autoEPG.ChannelsDataSetTableAdapters.CHTableAdapter()
        Me.ComboItem21 = New DevComponents.Editors.ComboItem()
        Me.ComboItem22 = New DevComponents.Editors.ComboItem()
        Me.ComboItem23 = New DevComponents.Editors.ComboItem()
        Me.ComboItem24 = New DevComponents.Editors.ComboItem()
        Me.ComboItem25 = New DevComponents.Editors.ComboItem()
        Me.ComboItem26 = New DevComponents.Editors.ComboItem()
        Me.iKona = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.kontekst = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripComboBox3 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripComboBox4 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem23 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem24 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem25 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem26 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem27 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem28 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem29 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem30 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem31 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem32 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem33 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem34 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem35 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StyleManager1 = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.backgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.barStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ribbonControl1.SuspendLayout()
        Me.RibbonPanel5.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RibbonPanel9.SuspendLayout()
        Me.RibbonBar6.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RibbonBar16.SuspendLayout()
        CType(Me.dropXML, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RibbonBar15.SuspendLayout()
        Me.RibbonPanel7.SuspendLayout()
        Me.RibbonBar13.SuspendLayout()
        CType(Me.logoBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chGridd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CHBindingSource5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChannelsDataSet2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RibbonPanel2.SuspendLayout()
        Me.RibbonBar4.SuspendLayout()
        CType(Me.modeHDD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.modeUSB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCMD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCopy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RibbonPanel4.SuspendLayout()
        Me.RibbonPanel8.SuspendLayout()
        Me.RibbonBar17.SuspendLayout()
        CType(Me.lvw1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RibbonPanel6.SuspendLayout()
        Me.RibbonBar12.SuspendLayout()
        Me.RibbonBar11.SuspendLayout()
        Me.ribbonPanel1.SuspendLayout()
        Me.RibbonBar2.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ribbonBar1.SuspendLayout()
        Me.kontekst.SuspendLayout()
        Me.SuspendLayout()
        '
        'imageList1
        '
        Me.imageList1.ImageStream = CType(resources.GetObject("imageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imageList1.TransparentColor = System.Drawing.Color.Magenta
        Me.imageList1.Images.SetKeyName(0, "")
        Me.imageList1.Images.SetKeyName(1, "")
        Me.imageList1.Images.SetKeyName(2, "")
        '
        'barStatus
        '
        Me.barStatus.AccessibleDescription = "DotNetBar Bar (barStatus)"
        Me.barStatus.AccessibleName = "DotNetBar Bar"
        Me.barStatus.AccessibleRole = System.Windows.Forms.AccessibleRole.StatusBar
        Me.barStatus.AntiAlias = True
        Me.barStatus.BarType = DevComponents.DotNetBar.eBarType.StatusBar
        Me.barStatus.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barStatus.GrabHandleStyle = DevComponents.DotNetBar.eGrabHandleStyle.ResizeHandle
        Me.barStatus.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.postoprog, Me.posto})
        Me.barStatus.ItemSpacing = 2
        Me.barStatus.Location = New System.Drawing.Point(5, 359)
        Me.barStatus.Name = "barStatus"
        Me.barStatus.Size = New System.Drawing.Size(645, 19)
        Me.barStatus.Stretch = True
        Me.barStatus.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.barStatus.TabIndex = 9
        Me.barStatus.TabStop = False
        '
        'postoprog
        '
        Me.postoprog.BackStyle.Class = ""
        Me.postoprog.BackStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.postoprog.ChunkGradientAngle = 0.0!
        Me.postoprog.MenuVisibility = DevComponents.DotNetBar.eMenuVisibility.VisibleAlways
        Me.postoprog.Name = "postoprog"
        Me.postoprog.RecentlyUsed = False
        Me.postoprog.Visible = False
        Me.postoprog.Width = 580
        '
        'posto
        '
        Me.posto.Name = "posto"
        '
        'ribbonControl1
        '
        Me.ribbonControl1.AntiAlias = False
        Me.ribbonControl1.AutoExpand = False
        Me.ribbonControl1.BackColor = System.Drawing.SystemColors.Control
        Me.ribbonControl1.BackgroundStyle.Class = ""
        Me.ribbonControl1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ribbonControl1.CaptionVisible = True
        Me.ribbonControl1.Controls.Add(Me.RibbonPanel5)
        Me.ribbonControl1.Controls.Add(Me.RibbonPanel9)
        Me.ribbonControl1.Controls.Add(Me.RibbonPanel7)
        Me.ribbonControl1.Controls.Add(Me.RibbonPanel2)
        Me.ribbonControl1.Controls.Add(Me.RibbonPanel4)
        Me.ribbonControl1.Controls.Add(Me.RibbonPanel8)
        Me.ribbonControl1.Controls.Add(Me.RibbonPanel6)
        Me.ribbonControl1.Controls.Add(Me.ribbonPanel1)
        Me.ribbonControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ribbonControl1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ribbonTabItem1, Me.Settings, Me.RibbonTabItem6, Me.RibbonTabItem7, Me.RibbonTabItem8, Me.RibbonTabItem4, Me.RibbonTabItem2, Me.labelStatus, Me.RibbonTabItem5})
        Me.ribbonControl1.Location = New System.Drawing.Point(5, 1)
        Me.ribbonControl1.MdiSystemItemVisible = False
        Me.ribbonControl1.Name = "ribbonControl1"
        Me.ribbonControl1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ribbonControl1.QuickToolbarItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.buttonChangeStyle, Me.buttonSave, Me.buttonNew, Me.z, Me.QatCustomizeItem1})
        Me.ribbonControl1.Size = New System.Drawing.Size(645, 357)
        Me.ribbonControl1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.ribbonControl1.SystemText.MaximizeRibbonText = "&Maximize the Ribbon"
        Me.ribbonControl1.SystemText.MinimizeRibbonText = "Mi&nimize the Ribbon"
        Me.ribbonControl1.SystemText.QatAddItemText = "&Add to Quick Access Toolbar"
        Me.ribbonControl1.SystemText.QatCustomizeMenuLabel = "<b>Customize Quick Access Toolbar</b>"
        Me.ribbonControl1.SystemText.QatCustomizeText = "&Customize Quick Access Toolbar..."
        Me.ribbonControl1.SystemText.QatDialogAddButton = "&Add >>"
        Me.ribbonControl1.SystemText.QatDialogCancelButton = "Cancel"
        Me.ribbonControl1.SystemText.QatDialogCaption = "Customize Quick Access Toolbar"
        Me.ribbonControl1.SystemText.QatDialogCategoriesLabel = "&Choose commands from:"
        Me.ribbonControl1.SystemText.QatDialogOkButton = "OK"
        Me.ribbonControl1.SystemText.QatDialogPlacementCheckbox = "&Place Quick Access Toolbar below the Ribbon"
        Me.ribbonControl1.SystemText.QatDialogRemoveButton = "&Remove"
        Me.ribbonControl1.SystemText.QatPlaceAboveRibbonText = "&Place Quick Access Toolbar above the Ribbon"
        Me.ribbonControl1.SystemText.QatPlaceBelowRibbonText = "&Place Quick Access Toolbar below the Ribbon"
        Me.ribbonControl1.SystemText.QatRemoveItemText = "&Remove from Quick Access Toolbar"
        Me.ribbonControl1.TabGroupHeight = 14
        Me.ribbonControl1.TabGroups.AddRange(New DevComponents.DotNetBar.RibbonTabItemGroup() {Me.RibbonTabItemGroup1})
        Me.ribbonControl1.TabGroupsVisible = True
        Me.ribbonControl1.TabIndex = 11
        Me.ribbonControl1.TitleText = "autoEPG"
        '
        'RibbonPanel5
        '
        Me.RibbonPanel5.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.RibbonPanel5.Controls.Add(Me.PictureBox4)
        Me.RibbonPanel5.Controls.Add(Me.Label13)
        Me.RibbonPanel5.Controls.Add(Me.Label12)
        Me.RibbonPanel5.Controls.Add(Me.Label11)
        Me.RibbonPanel5.Controls.Add(Me.Label10)
        Me.RibbonPanel5.Controls.Add(Me.TextBox14)
        Me.RibbonPanel5.Controls.Add(Me.TextBox13)
        Me.RibbonPanel5.Controls.Add(Me.Button2)
        Me.RibbonPanel5.Controls.Add(Me.Button1)
        Me.RibbonPanel5.Controls.Add(Me.PictureBox2)
        Me.RibbonPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel5.Location = New System.Drawing.Point(0, 54)
        Me.RibbonPanel5.Name = "RibbonPanel5"
        Me.RibbonPanel5.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.RibbonPanel5.Size = New System.Drawing.Size(645, 301)
        Me.RibbonPanel5.Style.Class = ""
        Me.RibbonPanel5.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel5.StyleMouseDown.Class = ""
        Me.RibbonPanel5.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel5.StyleMouseOver.Class = ""
        Me.RibbonPanel5.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel5.TabIndex = 6
        Me.RibbonPanel5.Visible = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(460, 36)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(168, 113)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox4.TabIndex = 9
        Me.PictureBox4.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label13.Location = New System.Drawing.Point(11, 101)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(425, 162)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = resources.GetString("Label13.Text")
        Me.Label13.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label12.Location = New System.Drawing.Point(14, 21)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(401, 260)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = resources.GetString("Label12.Text")
        Me.Label12.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(13, 57)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(49, 13)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "reg code"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(13, 28)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(57, 13)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "your e-mail"
        '
        'TextBox14
        '
        Me.TextBox14.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBox14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox14.Location = New System.Drawing.Point(76, 54)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(256, 20)
        Me.TextBox14.TabIndex = 4
        '
        'TextBox13
        '
        Me.TextBox13.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBox13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox13.Location = New System.Drawing.Point(76, 26)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(256, 20)
        Me.TextBox13.TabIndex = 3
        Me.TextBox13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(338, 53)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(83, 21)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "register"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(338, 26)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(83, 21)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "request code"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(460, 161)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(168, 113)
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'RibbonPanel9
        '
        Me.RibbonPanel9.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.RibbonPanel9.Controls.Add(Me.RibbonBar6)
        Me.RibbonPanel9.Controls.Add(Me.RibbonBar16)
        Me.RibbonPanel9.Controls.Add(Me.RibbonBar5)
        Me.RibbonPanel9.Controls.Add(Me.RibbonBar15)
        Me.RibbonPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel9.Location = New System.Drawing.Point(0, 54)
        Me.RibbonPanel9.Name = "RibbonPanel9"
        Me.RibbonPanel9.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.RibbonPanel9.Size = New System.Drawing.Size(645, 301)
        Me.RibbonPanel9.Style.Class = ""
        Me.RibbonPanel9.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel9.StyleMouseDown.Class = ""
        Me.RibbonPanel9.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel9.StyleMouseOver.Class = ""
        Me.RibbonPanel9.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel9.TabIndex = 10
        Me.RibbonPanel9.Visible = False
        '
        'RibbonBar6
        '
        Me.RibbonBar6.AutoOverflowEnabled = True
        Me.RibbonBar6.BackgroundMouseOverStyle.Class = ""
        Me.RibbonBar6.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar6.BackgroundStyle.Class = ""
        Me.RibbonBar6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar6.ContainerControlProcessDialogKey = True
        Me.RibbonBar6.Controls.Add(Me.PictureBox3)
        Me.RibbonBar6.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar6.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer62})
        Me.RibbonBar6.Location = New System.Drawing.Point(502, 0)
        Me.RibbonBar6.Name = "RibbonBar6"
        Me.RibbonBar6.Size = New System.Drawing.Size(124, 298)
        Me.RibbonBar6.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.RibbonBar6.TabIndex = 44
        Me.RibbonBar6.Text = "preformance"
        Me.RibbonBar6.TitleStyle.Class = ""
        Me.RibbonBar6.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar6.TitleStyleMouseOver.Class = ""
        Me.RibbonBar6.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.InitialImage = Nothing
        Me.PictureBox3.Location = New System.Drawing.Point(86, 115)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(46, 46)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 44
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'ItemContainer62
        '
        Me.ItemContainer62.BackgroundStyle.Class = ""
        Me.ItemContainer62.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer62.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer62.Name = "ItemContainer62"
        Me.ItemContainer62.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer63, Me.ItemContainer64, Me.prioSlider, Me.ItemContainer65, Me.LabelItem31, Me.ItemContainer66, Me.LabelItem32, Me.ItemContainer67, Me.ItemContainer69, Me.ItemContainer70, Me.ItemContainer71, Me.ItemContainer68})
        '
        'ItemContainer63
        '
        Me.ItemContainer63.BackgroundStyle.Class = ""
        Me.ItemContainer63.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer63.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Center
        Me.ItemContainer63.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer63.Name = "ItemContainer63"
        Me.ItemContainer63.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem28})
        '
        'LabelItem28
        '
        Me.LabelItem28.Name = "LabelItem28"
        Me.LabelItem28.Text = "autoEPG priority"
        Me.LabelItem28.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'ItemContainer64
        '
        Me.ItemContainer64.BackgroundStyle.Class = ""
        Me.ItemContainer64.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer64.MinimumSize = New System.Drawing.Size(0, 5)
        Me.ItemContainer64.Name = "ItemContainer64"
        '
        'prioSlider
        '
        Me.prioSlider.LabelVisible = False
        Me.prioSlider.Maximum = 5
        Me.prioSlider.Minimum = 1
        Me.prioSlider.Name = "prioSlider"
        Me.prioSlider.Value = 3
        Me.prioSlider.Width = 132
        '
        'ItemContainer65
        '
        Me.ItemContainer65.BackgroundStyle.Class = ""
        Me.ItemContainer65.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer65.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Center
        Me.ItemContainer65.Name = "ItemContainer65"
        Me.ItemContainer65.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem29})
        '
        'LabelItem29
        '
        Me.LabelItem29.Name = "LabelItem29"
        '
        'LabelItem31
        '
        Me.LabelItem31.Name = "LabelItem31"
        Me.LabelItem31.Text = " "
        '
        'ItemContainer66
        '
        Me.ItemContainer66.BackgroundStyle.Class = ""
        Me.ItemContainer66.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer66.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Center
        Me.ItemContainer66.Name = "ItemContainer66"
        Me.ItemContainer66.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem30})
        '
        'LabelItem30
        '
        Me.LabelItem30.Name = "LabelItem30"
        Me.LabelItem30.Text = "autoEPG uses CORE/s"
        '
        'LabelItem32
        '
        Me.LabelItem32.Font = New System.Drawing.Font("Microsoft Sans Serif", 3.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.LabelItem32.Name = "LabelItem32"
        Me.LabelItem32.Text = " "
        '
        'ItemContainer67
        '
        Me.ItemContainer67.BackgroundStyle.Class = ""
        Me.ItemContainer67.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer67.Name = "ItemContainer67"
        Me.ItemContainer67.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.CPU_1, Me.CPU_2})
        '
        'CPU_1
        '
        Me.CPU_1.Checked = True
        Me.CPU_1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CPU_1.Name = "CPU_1"
        Me.CPU_1.Text = "Core 1  "
        Me.CPU_1.Visible = False
        '
        'CPU_2
        '
        Me.CPU_2.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.CPU_2.Name = "CPU_2"
        Me.CPU_2.Text = "Core 2"
        Me.CPU_2.Visible = False
        '
        'ItemContainer69
        '
        Me.ItemContainer69.BackgroundStyle.Class = ""
        Me.ItemContainer69.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer69.Name = "ItemContainer69"
        Me.ItemContainer69.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.CPU_3, Me.CPU_4})
        '
        'CPU_3
        '
        Me.CPU_3.Name = "CPU_3"
        Me.CPU_3.Text = "Core 3  "
        Me.CPU_3.Visible = False
        '
        'CPU_4
        '
        Me.CPU_4.Name = "CPU_4"
        Me.CPU_4.Text = "Core 4"
        Me.CPU_4.Visible = False
        '
        'ItemContainer70
        '
        Me.ItemContainer70.BackgroundStyle.Class = ""
        Me.ItemContainer70.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer70.Name = "ItemContainer70"
        Me.ItemContainer70.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.CPU_5, Me.CPU_6})
        '
        'CPU_5
        '
        Me.CPU_5.Name = "CPU_5"
        Me.CPU_5.Text = "Core 5   "
        Me.CPU_5.Visible = False
        '
        'CPU_6
        '
        Me.CPU_6.Name = "CPU_6"
        Me.CPU_6.Text = "Core 6"
        Me.CPU_6.Visible = False
        '
        'ItemContainer71
        '
        Me.ItemContainer71.BackgroundStyle.Class = ""
        Me.ItemContainer71.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer71.Name = "ItemContainer71"
        Me.ItemContainer71.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.CPU_7, Me.CPU_8})
        '
        'CPU_7
        '
        Me.CPU_7.Name = "CPU_7"
        Me.CPU_7.Text = "Core 7   "
        Me.CPU_7.Visible = False
        '
        'CPU_8
        '
        Me.CPU_8.Name = "CPU_8"
        Me.CPU_8.Text = "Core 8"
        Me.CPU_8.Visible = False
        '
        'ItemContainer68
        '
        Me.ItemContainer68.BackgroundStyle.Class = ""
        Me.ItemContainer68.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer68.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Right
        Me.ItemContainer68.Name = "ItemContainer68"
        Me.ItemContainer68.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ControlContainerItem3})
        '
        'ControlContainerItem3
        '
        Me.ControlContainerItem3.AllowItemResize = False
        Me.ControlContainerItem3.Control = Me.PictureBox3
        Me.ControlContainerItem3.MenuVisibility = DevComponents.DotNetBar.eMenuVisibility.VisibleAlways
        Me.ControlContainerItem3.Name = "ControlContainerItem3"
        '
        'RibbonBar16
        '
        Me.RibbonBar16.AutoOverflowEnabled = True
        Me.RibbonBar16.BackgroundMouseOverStyle.Class = ""
        Me.RibbonBar16.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar16.BackgroundStyle.Class = ""
        Me.RibbonBar16.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar16.ContainerControlProcessDialogKey = True
        Me.RibbonBar16.Controls.Add(Me.dropXML)
        Me.RibbonBar16.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar16.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer50})
        Me.RibbonBar16.Location = New System.Drawing.Point(293, 0)
        Me.RibbonBar16.Name = "RibbonBar16"
        Me.RibbonBar16.Size = New System.Drawing.Size(209, 298)
        Me.RibbonBar16.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub

End Class

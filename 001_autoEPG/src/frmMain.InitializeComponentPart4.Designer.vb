Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Management
Imports System.Text.RegularExpressions
Partial Public Class frmMain
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        '
        'RibbonBar10
        '
        Me.RibbonBar10.Size = New System.Drawing.Size(100, 298)
        Me.RibbonBar10.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.RibbonBar10.TabIndex = 0
        Me.RibbonBar10.Text = "Controll"
        '
        '
        '
        Me.RibbonBar10.TitleStyle.Class = ""
        Me.RibbonBar10.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.RibbonBar10.TitleStyleMouseOver.Class = ""
        Me.RibbonBar10.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ItemContainer9
        '
        Me.ItemContainer9.BackgroundStyle.Class = ""
        Me.ItemContainer9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer9.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer9.Name = "ItemContainer9"
        Me.ItemContainer9.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer10, Me.ItemContainer11, Me.ItemContainer13, Me.ItemContainer14, Me.ItemContainer15, Me.ItemContainer16, Me.ItemContainer17})
        '
        'ItemContainer10
        '
        Me.ItemContainer10.BackgroundStyle.Class = ""
        Me.ItemContainer10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer10.Name = "ItemContainer10"
        Me.ItemContainer10.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.USEcat})
        '
        'USEcat
        '
        Me.USEcat.Name = "USEcat"
        Me.USEcat.Text = "USE categories"
        '
        'ItemContainer11
        '
        Me.ItemContainer11.BackgroundStyle.Class = ""
        Me.ItemContainer11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer11.Name = "ItemContainer11"
        Me.ItemContainer11.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ControlContainerItem1})
        '
        'ControlContainerItem1
        '
        Me.ControlContainerItem1.AllowItemResize = True
        Me.ControlContainerItem1.MenuVisibility = DevComponents.DotNetBar.eMenuVisibility.VisibleAlways
        Me.ControlContainerItem1.Name = "ControlContainerItem1"
        Me.ControlContainerItem1.Text = " "
        '
        'ItemContainer13
        '
        Me.ItemContainer13.BackgroundStyle.Class = ""
        Me.ItemContainer13.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer13.Name = "ItemContainer13"
        Me.ItemContainer13.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem11})
        '
        'ButtonItem11
        '
        Me.ButtonItem11.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.ButtonItem11.FixedSize = New System.Drawing.Size(300, 0)
        Me.ButtonItem11.Name = "ButtonItem11"
        Me.ButtonItem11.Text = "MOVIES             >    "
        '
        'ItemContainer14
        '
        Me.ItemContainer14.BackgroundStyle.Class = ""
        Me.ItemContainer14.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer14.Name = "ItemContainer14"
        Me.ItemContainer14.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem12})
        '
        'ButtonItem12
        '
        Me.ButtonItem12.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ButtonItem12.Name = "ButtonItem12"
        Me.ButtonItem12.Text = "FAMILY / KIDS   >"
        '
        'ItemContainer15
        '
        Me.ItemContainer15.BackgroundStyle.Class = ""
        Me.ItemContainer15.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer15.Name = "ItemContainer15"
        Me.ItemContainer15.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem13})
        '
        'ButtonItem13
        '
        Me.ButtonItem13.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonItem13.CustomColorName = "Green"
        Me.ButtonItem13.FixedSize = New System.Drawing.Size(500, 0)
        Me.ButtonItem13.Name = "ButtonItem13"
        Me.ButtonItem13.Text = "SPORT               >"
        '
        'ItemContainer16
        '
        Me.ItemContainer16.BackgroundStyle.Class = ""
        Me.ItemContainer16.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer16.Name = "ItemContainer16"
        Me.ItemContainer16.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem14})
        '
        'ButtonItem14
        '
        Me.ButtonItem14.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonItem14.CustomColorName = "Yelow"
        Me.ButtonItem14.Name = "ButtonItem14"
        Me.ButtonItem14.RibbonWordWrap = False
        Me.ButtonItem14.Text = "NEWS                 >"
        '
        'ItemContainer17
        '
        Me.ItemContainer17.BackgroundStyle.Class = ""
        Me.ItemContainer17.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer17.Name = "ItemContainer17"
        Me.ItemContainer17.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem15})
        '
        'ButtonItem15
        '
        Me.ButtonItem15.Name = "ButtonItem15"
        Me.ButtonItem15.Text = "SPECIAL            >"
        '
        'ribbonPanel1
        '
        Me.ribbonPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.ribbonPanel1.Controls.Add(Me.RibbonBar3)
        Me.ribbonPanel1.Controls.Add(Me.RibbonBar2)
        Me.ribbonPanel1.Controls.Add(Me.ribbonBar1)
        Me.ribbonPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ribbonPanel1.Location = New System.Drawing.Point(0, 54)
        Me.ribbonPanel1.Name = "ribbonPanel1"
        Me.ribbonPanel1.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.ribbonPanel1.Size = New System.Drawing.Size(645, 301)
        '
        '
        '
        Me.ribbonPanel1.Style.Class = ""
        Me.ribbonPanel1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.ribbonPanel1.StyleMouseDown.Class = ""
        Me.ribbonPanel1.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.ribbonPanel1.StyleMouseOver.Class = ""
        Me.ribbonPanel1.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ribbonPanel1.TabIndex = 1
        Me.ribbonPanel1.Visible = False
        '
        'RibbonBar3
        '
        Me.RibbonBar3.AutoOverflowEnabled = True
        '
        '
        '
        Me.RibbonBar3.BackgroundMouseOverStyle.Class = ""
        Me.RibbonBar3.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.RibbonBar3.BackgroundStyle.Class = ""
        Me.RibbonBar3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar3.ContainerControlProcessDialogKey = True
        Me.RibbonBar3.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar3.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer1})
        Me.RibbonBar3.Location = New System.Drawing.Point(533, 0)
        Me.RibbonBar3.MinimumSize = New System.Drawing.Size(70, 0)
        Me.RibbonBar3.Name = "RibbonBar3"
        Me.RibbonBar3.Size = New System.Drawing.Size(96, 298)
        Me.RibbonBar3.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.RibbonBar3.TabIndex = 2
        Me.RibbonBar3.Text = "Commands"
        '
        '
        '
        Me.RibbonBar3.TitleStyle.Class = ""
        Me.RibbonBar3.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.RibbonBar3.TitleStyleMouseOver.Class = ""
        Me.RibbonBar3.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ItemContainer1
        '
        '
        '
        '
        Me.ItemContainer1.BackgroundStyle.Class = ""
        Me.ItemContainer1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer1.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer1.MinimumSize = New System.Drawing.Size(70, 0)
        Me.ItemContainer1.MultiLine = True
        Me.ItemContainer1.Name = "ItemContainer1"
        Me.ItemContainer1.ResizeItemsToFit = False
        Me.ItemContainer1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem2, Me.ButtonItem3, Me.ButtonItem6, Me.ButtonItem4, Me.ButtonItem5, Me.ButtonItem1, Me.ButtonItem7, Me.LabelItem4, Me.ComboBoxItem2})
        '
        'ButtonItem2
        '
        Me.ButtonItem2.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem2.Image = CType(resources.GetObject("ButtonItem2.Image"), System.Drawing.Image)
        Me.ButtonItem2.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.ButtonItem2.Name = "ButtonItem2"
        Me.ButtonItem2.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlS)
        Me.ButtonItem2.Stretch = True
        Me.ButtonItem2.Text = "            Save"
        Me.ButtonItem2.Tooltip = "Save"
        '
        'ButtonItem3
        '
        Me.ButtonItem3.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem3.Image = CType(resources.GetObject("ButtonItem3.Image"), System.Drawing.Image)
        Me.ButtonItem3.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.ButtonItem3.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.ButtonItem3.Name = "ButtonItem3"
        Me.ButtonItem3.Text = "      Reset all"
        '
        'ButtonItem6
        '
        Me.ButtonItem6.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem6.Image = CType(resources.GetObject("ButtonItem6.Image"), System.Drawing.Image)
        Me.ButtonItem6.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.ButtonItem6.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.ButtonItem6.Name = "ButtonItem6"
        Me.ButtonItem6.Text = "   Reset One"
        '
        'ButtonItem4
        '
        Me.ButtonItem4.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem4.Image = CType(resources.GetObject("ButtonItem4.Image"), System.Drawing.Image)
        Me.ButtonItem4.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.ButtonItem4.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.ButtonItem4.Name = "ButtonItem4"
        Me.ButtonItem4.Text = "     Grabb all"
        '
        'ButtonItem5
        '
        Me.ButtonItem5.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem5.Image = CType(resources.GetObject("ButtonItem5.Image"), System.Drawing.Image)
        Me.ButtonItem5.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.ButtonItem5.Name = "ButtonItem5"
        Me.ButtonItem5.Text = "  Grabb One"
        '
        'ButtonItem1
        '
        Me.ButtonItem1.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem1.Image = CType(resources.GetObject("ButtonItem1.Image"), System.Drawing.Image)
        Me.ButtonItem1.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.ButtonItem1.Name = "ButtonItem1"
        Me.ButtonItem1.Text = "       Proceed"
        '
        'ButtonItem7
        '
        Me.ButtonItem7.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem7.Image = CType(resources.GetObject("ButtonItem7.Image"), System.Drawing.Image)
        Me.ButtonItem7.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.ButtonItem7.Name = "ButtonItem7"
        Me.ButtonItem7.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlI)
        Me.ButtonItem7.Text = "   Inject EPG"
        '
        'LabelItem4
        '
        Me.LabelItem4.Image = CType(resources.GetObject("LabelItem4.Image"), System.Drawing.Image)
        Me.LabelItem4.Name = "LabelItem4"
        Me.LabelItem4.Text = "    timeShift "
        '
        'ComboBoxItem2
        '
        Me.ComboBoxItem2.Caption = "ComboBoxItem2"
        Me.ComboBoxItem2.ComboWidth = 90
        Me.ComboBoxItem2.DropDownHeight = 106
        Me.ComboBoxItem2.ItemHeight = 12
        Me.ComboBoxItem2.Items.AddRange(New Object() {Me.ComboItem9, Me.ComboItem10, Me.ComboItem11, Me.ComboItem8, Me.ComboItem12, Me.ComboItem13, Me.ComboItem14})
        Me.ComboBoxItem2.Name = "ComboBoxItem2"
        '
        'ComboItem9
        '
        Me.ComboItem9.Text = "-0300"
        '
        'ComboItem10
        '
        Me.ComboItem10.Text = "-0200"
        '
        'ComboItem11
        '
        Me.ComboItem11.Text = "-0100"
        '
        'ComboItem8
        '
        Me.ComboItem8.Text = " 0000"
        '
        'ComboItem12
        '
        Me.ComboItem12.Text = "+0100"
        '
        'ComboItem13
        '
        Me.ComboItem13.Text = "+0200"
        '
        'ComboItem14
        '
        Me.ComboItem14.Text = "+0300"
        '
        'RibbonBar2
        '
        Me.RibbonBar2.AutoOverflowEnabled = True
        '
        '
        '
        Me.RibbonBar2.BackgroundMouseOverStyle.Class = ""
        Me.RibbonBar2.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.RibbonBar2.BackgroundStyle.Class = ""
        Me.RibbonBar2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar2.ContainerControlProcessDialogKey = True
        Me.RibbonBar2.Controls.Add(Me.PictureBox5)
        Me.RibbonBar2.Controls.Add(Me.Button3)
        Me.RibbonBar2.Controls.Add(Me.kazer_help)
        Me.RibbonBar2.Controls.Add(Me.kazer_box)
        Me.RibbonBar2.Controls.Add(Me.kazer_label)
        Me.RibbonBar2.Controls.Add(Me.preConfig)
        Me.RibbonBar2.Controls.Add(Me.config)
        Me.RibbonBar2.Controls.Add(Me.editBox)
        Me.RibbonBar2.Controls.Add(Me.PictureBox1)
        Me.RibbonBar2.Controls.Add(Me.Button4)
        Me.RibbonBar2.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar2.Location = New System.Drawing.Point(183, 0)
        Me.RibbonBar2.MinimumSize = New System.Drawing.Size(350, 292)
        Me.RibbonBar2.Name = "RibbonBar2"
        Me.RibbonBar2.Size = New System.Drawing.Size(350, 298)
        Me.RibbonBar2.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.RibbonBar2.TabIndex = 1
        Me.RibbonBar2.Text = "Configuration"
        '
        '
        '
        Me.RibbonBar2.TitleStyle.Class = ""
        Me.RibbonBar2.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.RibbonBar2.TitleStyleMouseOver.Class = ""
        Me.RibbonBar2.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(8, 13)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(332, 223)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 44
        Me.PictureBox5.TabStop = False
        Me.PictureBox5.Visible = False
        '
        'Button3
        '
        Me.Button3.AutoEllipsis = True
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button3.Location = New System.Drawing.Point(10, 241)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(328, 28)
        Me.Button3.TabIndex = 43
        Me.Button3.Text = "configure XmltvGUI"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'kazer_help
        '
        Me.kazer_help.AutoSize = True
        Me.kazer_help.BackColor = System.Drawing.Color.Transparent
        Me.kazer_help.Location = New System.Drawing.Point(43, 238)
        Me.kazer_help.Name = "kazer_help"
        Me.kazer_help.Size = New System.Drawing.Size(255, 13)
        Me.kazer_help.TabIndex = 42
        Me.kazer_help.Text = "for more info and configuration visit ""www.kazer.org"""
        Me.kazer_help.Visible = False
        '
        'kazer_box
        '
        Me.kazer_box.BackColor = System.Drawing.Color.AliceBlue
        Me.kazer_box.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.kazer_box.Location = New System.Drawing.Point(107, 28)
        Me.kazer_box.Name = "kazer_box"
        Me.kazer_box.Size = New System.Drawing.Size(216, 20)
        Me.kazer_box.TabIndex = 41
        Me.kazer_box.Visible = False
        '
        'kazer_label
        '
        Me.kazer_label.AutoSize = True
        Me.kazer_label.BackColor = System.Drawing.Color.Transparent
        Me.kazer_label.Location = New System.Drawing.Point(27, 31)
        Me.kazer_label.Name = "kazer_label"
        Me.kazer_label.Size = New System.Drawing.Size(75, 13)
        Me.kazer_label.TabIndex = 40
        Me.kazer_label.Text = "KaZeR userID"
        Me.kazer_label.Visible = False
        '
        'preConfig
        '
        Me.preConfig.BackColor = System.Drawing.Color.AliceBlue
        Me.preConfig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.preConfig.FormattingEnabled = True
        Me.preConfig.Location = New System.Drawing.Point(8, 10)
        Me.preConfig.Name = "preConfig"
        Me.preConfig.Size = New System.Drawing.Size(333, 67)
        Me.preConfig.TabIndex = 15
        '
        'config
        '
        Me.config.BackColor = System.Drawing.Color.AliceBlue
        Me.config.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.config.FormattingEnabled = True
        Me.config.Location = New System.Drawing.Point(8, 86)
        Me.config.Name = "config"
        Me.config.Size = New System.Drawing.Size(333, 182)
        Me.config.TabIndex = 14
        '
        'editBox
        '
        Me.editBox.BackColor = System.Drawing.Color.AliceBlue
        Me.editBox.Location = New System.Drawing.Point(8, 10)
        Me.editBox.Multiline = True
        Me.editBox.Name = "editBox"
        Me.editBox.Size = New System.Drawing.Size(333, 255)
        Me.editBox.TabIndex = 16
        Me.editBox.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(10, 11)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(329, 224)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 18
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'Button4
        '
        Me.Button4.AutoEllipsis = True
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button4.Location = New System.Drawing.Point(10, 241)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(328, 28)
        Me.Button4.TabIndex = 17
        Me.Button4.Text = "start epgstream.net configuration"
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Visible = False
        '
        'ribbonBar1
        '
        Me.ribbonBar1.AntiAlias = False
        Me.ribbonBar1.AutoOverflowEnabled = True
        Me.ribbonBar1.AutoSizeItems = False
        '
        '
        '
        Me.ribbonBar1.BackgroundMouseOverStyle.Class = ""
        Me.ribbonBar1.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.ribbonBar1.BackgroundStyle.Class = ""
        Me.ribbonBar1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ribbonBar1.ContainerControlProcessDialogKey = True
        Me.ribbonBar1.Controls.Add(Me.lista)
        Me.ribbonBar1.DialogLauncherVisible = True
        Me.ribbonBar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.ribbonBar1.Location = New System.Drawing.Point(3, 0)
        Me.ribbonBar1.MaximumOverflowTextLength = 100
        Me.ribbonBar1.MinimumSize = New System.Drawing.Size(180, 220)
        Me.ribbonBar1.Name = "ribbonBar1"
        Me.ribbonBar1.Size = New System.Drawing.Size(180, 298)
        Me.ribbonBar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.ribbonBar1.TabIndex = 0
        Me.ribbonBar1.Text = "Grabbers"
        '
        '
        '
        Me.ribbonBar1.TitleStyle.Class = ""
        Me.ribbonBar1.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.ribbonBar1.TitleStyleMouseOver.Class = ""
        Me.ribbonBar1.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'lista
        '
        Me.lista.BackColor = System.Drawing.Color.AliceBlue
        Me.lista.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lista.FormattingEnabled = True
        Me.lista.Location = New System.Drawing.Point(10, 10)
        Me.lista.Name = "lista"
        Me.lista.Size = New System.Drawing.Size(161, 257)
        Me.lista.TabIndex = 0
        '
        'ribbonTabItem1
        '
        Me.ribbonTabItem1.Name = "ribbonTabItem1"
        Me.ribbonTabItem1.Panel = Me.ribbonPanel1
        Me.ribbonTabItem1.Text = "Grabbers"
        '
        'Settings
        '
        Me.Settings.Name = "Settings"
        Me.Settings.Panel = Me.RibbonPanel9
        Me.Settings.Text = "Settings"
        '
        'RibbonTabItem6
        '
        Me.RibbonTabItem6.Name = "RibbonTabItem6"
        Me.RibbonTabItem6.Panel = Me.RibbonPanel6
        Me.RibbonTabItem6.Text = "Categories"
        '
        'RibbonTabItem7
        '
        Me.RibbonTabItem7.Name = "RibbonTabItem7"
        Me.RibbonTabItem7.Panel = Me.RibbonPanel7
        Me.RibbonTabItem7.Text = "Channels"
        '
        'RibbonTabItem8
        '
        Me.RibbonTabItem8.Name = "RibbonTabItem8"
        Me.RibbonTabItem8.Panel = Me.RibbonPanel8
        Me.RibbonTabItem8.Text = "Listings"
        '
        'RibbonTabItem4
        '
        Me.RibbonTabItem4.Name = "RibbonTabItem4"
        Me.RibbonTabItem4.Panel = Me.RibbonPanel4
        Me.RibbonTabItem4.Text = "EPGinjection"
        '
        'RibbonTabItem2
        '
        Me.RibbonTabItem2.Name = "RibbonTabItem2"
        Me.RibbonTabItem2.Panel = Me.RibbonPanel2
        Me.RibbonTabItem2.Text = "Progress"
        '
        'labelStatus
        '
        Me.labelStatus.Name = "labelStatus"
        Me.labelStatus.PaddingLeft = 2
        Me.labelStatus.PaddingRight = 2
        Me.labelStatus.SingleLineColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.labelStatus.Stretch = True
        '
        'RibbonTabItem5
        '
        Me.RibbonTabItem5.Checked = True
        Me.RibbonTabItem5.Name = "RibbonTabItem5"
        Me.RibbonTabItem5.Panel = Me.RibbonPanel5
        Me.RibbonTabItem5.Text = "About"
        '
        'buttonChangeStyle
        '
        Me.buttonChangeStyle.AutoExpandOnClick = True
        Me.buttonChangeStyle.Icon = CType(resources.GetObject("buttonChangeStyle.Icon"), System.Drawing.Icon)
        Me.buttonChangeStyle.Name = "buttonChangeStyle"
        Me.buttonChangeStyle.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonStyleOffice2010Blue, Me.ButtonItem54, Me.ButtonStyleOffice2010Black, Me.ButtonItem55, Me.buttonStyleOffice2007Blue, Me.buttonStyleOffice2007Black, Me.buttonStyleOffice2007Silver})
        Me.buttonChangeStyle.Text = "Style"
        '
        'ButtonStyleOffice2010Blue
        '
        Me.ButtonStyleOffice2010Blue.CommandParameter = "Office2010Blue"
        Me.ButtonStyleOffice2010Blue.Name = "ButtonStyleOffice2010Blue"
        Me.ButtonStyleOffice2010Blue.Text = "Office 2010 Blue"
        '
        'ButtonItem54
        '
        Me.ButtonItem54.Checked = True
        Me.ButtonItem54.CommandParameter = "Office2010Silver"
        Me.ButtonItem54.Name = "ButtonItem54"
        Me.ButtonItem54.OptionGroup = "style"
        Me.ButtonItem54.Text = "Office 2010 <font color=""Silver""><b>Silver</b></font>"
        '
        'ButtonStyleOffice2010Black
        '
        Me.ButtonStyleOffice2010Black.CommandParameter = "Office2010Black"
        Me.ButtonStyleOffice2010Black.Name = "ButtonStyleOffice2010Black"
        Me.ButtonStyleOffice2010Black.OptionGroup = "style"
        Me.ButtonStyleOffice2010Black.Text = "Office 2010 Black"
        '
        'ButtonItem55
        '
        Me.ButtonItem55.CommandParameter = "Windows7Blue"
        Me.ButtonItem55.Name = "ButtonItem55"
        Me.ButtonItem55.OptionGroup = "style"
        Me.ButtonItem55.Text = "Windows 7"
        '
        'buttonStyleOffice2007Blue
        '
        Me.buttonStyleOffice2007Blue.CommandParameter = "Office2007Blue"
        Me.buttonStyleOffice2007Blue.Name = "buttonStyleOffice2007Blue"
        Me.buttonStyleOffice2007Blue.OptionGroup = "style"
        Me.buttonStyleOffice2007Blue.Text = "Office 2007 <font color=""Blue""><b>Blue</b></font>"
        '
        'buttonStyleOffice2007Black
        '
        Me.buttonStyleOffice2007Black.CommandParameter = "Office2007Black"
        Me.buttonStyleOffice2007Black.Name = "buttonStyleOffice2007Black"
        Me.buttonStyleOffice2007Black.OptionGroup = "style"
        Me.buttonStyleOffice2007Black.Text = "Office 2007 <font color=""Black""><b>Black</b></font>"
        '
        'buttonStyleOffice2007Silver
        '
        Me.buttonStyleOffice2007Silver.CommandParameter = "Office2007Silver"
        Me.buttonStyleOffice2007Silver.Name = "buttonStyleOffice2007Silver"
        Me.buttonStyleOffice2007Silver.Text = "Office 2007 <font color=""Silver""><b>Silver</b></font>"
        '
        'buttonSave
        '
        Me.buttonSave.Icon = CType(resources.GetObject("buttonSave.Icon"), System.Drawing.Icon)
        Me.buttonSave.Name = "buttonSave"
        Me.buttonSave.Text = "buttonItem2"
        '
        'buttonNew
        '
        Me.buttonNew.BeginGroup = True
        Me.buttonNew.Icon = CType(resources.GetObject("buttonNew.Icon"), System.Drawing.Icon)
        Me.buttonNew.Name = "buttonNew"
        Me.buttonNew.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlN)
        Me.buttonNew.Text = "New Document"
        '
        'z
        '
        Me.z.Icon = CType(resources.GetObject("z.Icon"), System.Drawing.Icon)
        Me.z.Name = "z"
        Me.z.Text = "Undo"
        '
        'QatCustomizeItem1
        '
        Me.QatCustomizeItem1.Name = "QatCustomizeItem1"
        '
        'RibbonTabItemGroup1
        '
        Me.RibbonTabItemGroup1.Color = DevComponents.DotNetBar.eRibbonTabGroupColor.Green
        Me.RibbonTabItemGroup1.GroupTitle = "Tab Group"
        Me.RibbonTabItemGroup1.Name = "RibbonTabItemGroup1"
        Me.RibbonTabItemGroup1.Style.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.RibbonTabItemGroup1.Style.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.RibbonTabItemGroup1.Style.BackColorGradientAngle = 90
        Me.RibbonTabItemGroup1.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.RibbonTabItemGroup1.Style.BorderBottomWidth = 1
        Me.RibbonTabItemGroup1.Style.BorderColor = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.RibbonTabItemGroup1.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.RibbonTabItemGroup1.Style.BorderLeftWidth = 1
        Me.RibbonTabItemGroup1.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.RibbonTabItemGroup1.Style.BorderRightWidth = 1
        Me.RibbonTabItemGroup1.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.RibbonTabItemGroup1.Style.BorderTopWidth = 1
        '
        '
        '
        Me.RibbonTabItemGroup1.Style.Class = ""
        Me.RibbonTabItemGroup1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonTabItemGroup1.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.RibbonTabItemGroup1.Style.TextColor = System.Drawing.Color.Black
        Me.RibbonTabItemGroup1.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        'ButtonItem18
        '
        Me.ButtonItem18.BeginGroup = True
        Me.ButtonItem18.Image = CType(resources.GetObject("ButtonItem18.Image"), System.Drawing.Image)
        Me.ButtonItem18.Name = "ButtonItem18"
        Me.ButtonItem18.Text = "Search for Templates Online..."
        '
        'ButtonItem19
        '
        Me.ButtonItem19.Image = CType(resources.GetObject("ButtonItem19.Image"), System.Drawing.Image)
        Me.ButtonItem19.Name = "ButtonItem19"
        Me.ButtonItem19.Text = "Browse for Templates..."
        '
        'ButtonItem21
        '
        Me.ButtonItem21.Image = CType(resources.GetObject("ButtonItem21.Image"), System.Drawing.Image)
        Me.ButtonItem21.Name = "ButtonItem21"
        Me.ButtonItem21.Text = "Save Current Template..."
        '
        'ComboItem1
        '
        Me.ComboItem1.Text = "6"
        '
        'ComboItem2
        '
        Me.ComboItem2.Text = "7"
        '
        'ComboItem3
        '
        Me.ComboItem3.Text = "8"
        '
        'ComboItem4
        '
        Me.ComboItem4.Text = "9"
        '
        'ComboItem5
        '
        Me.ComboItem5.Text = "10"
        '
        'ComboItem6
        '
        Me.ComboItem6.Text = "11"
        '
        'ComboItem7
        '
        Me.ComboItem7.Text = "12"
        '
        'buttonItem47
        '
        Me.buttonItem47.BeginGroup = True
        Me.buttonItem47.Image = CType(resources.GetObject("buttonItem47.Image"), System.Drawing.Image)
        Me.buttonItem47.Name = "buttonItem47"
        Me.buttonItem47.Text = "Search for Templates Online..."
        '
        'buttonItem48
        '
        Me.buttonItem48.Image = CType(resources.GetObject("buttonItem48.Image"), System.Drawing.Image)
        Me.buttonItem48.Name = "buttonItem48"
        Me.buttonItem48.Text = "Browse for Templates..."
        '
        'buttonItem49
        '
        Me.buttonItem49.Image = CType(resources.GetObject("buttonItem49.Image"), System.Drawing.Image)
        Me.buttonItem49.Name = "buttonItem49"
        Me.buttonItem49.Text = "Save Current Template..."
        '
        'CheckBoxItem1
        '
        Me.CheckBoxItem1.Name = "CheckBoxItem1"
        Me.CheckBoxItem1.Text = "CheckBoxItem1"
        '
        'ItemContainer2
        '
        '
        '
        '
        Me.ItemContainer2.BackgroundStyle.Class = ""
        Me.ItemContainer2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer2.Name = "ItemContainer2"
        Me.ItemContainer2.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer4, Me.ControlContainerItem2})
        '
        'ItemContainer4
        '
        '
        '
        '
        Me.ItemContainer4.BackgroundStyle.Class = ""
        Me.ItemContainer4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer4.Name = "ItemContainer4"
        Me.ItemContainer4.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem1, Me.LabelItem2})
        '
        'LabelItem1
        '
        Me.LabelItem1.Name = "LabelItem1"
        Me.LabelItem1.Text = "download"
        '
        'LabelItem2
        '
        Me.LabelItem2.Name = "LabelItem2"
        Me.LabelItem2.Text = "days EPG data"
        '
        'ControlContainerItem2
        '
        Me.ControlContainerItem2.AllowItemResize = False
        Me.ControlContainerItem2.MenuVisibility = DevComponents.DotNetBar.eMenuVisibility.VisibleAlways
        Me.ControlContainerItem2.Name = "ControlContainerItem2"
        '
        'ComboBoxItem1
        '
        Me.ComboBoxItem1.DropDownHeight = 106
        Me.ComboBoxItem1.Name = "ComboBoxItem1"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(178, 127)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(49, 21)
        Me.ComboBox1.TabIndex = 13
        '
        'CHTableAdapter
        '
        Me.CHTableAdapter.ClearBeforeFill = True
        '
        'ComboItem21
        '
        Me.ComboItem21.Text = "ComboItem21"
        '
        'ComboItem22
        '
        Me.ComboItem22.Text = "ComboItem22"
        '
        'ComboItem23
        '
        Me.ComboItem23.Text = "ComboItem23"
        '
        'ComboItem24
        '
        Me.ComboItem24.Text = "ComboItem24"
        '
        'ComboItem25
        '
        Me.ComboItem25.Text = "ComboItem25"
        '
        'ComboItem26
        '
        Me.ComboItem26.Text = "ComboItem26"
        '
        'iKona
        '
        Me.iKona.ContextMenuStrip = Me.kontekst
        Me.iKona.Icon = CType(resources.GetObject("iKona.Icon"), System.Drawing.Icon)
        Me.iKona.Text = "autoEPG"
        Me.iKona.Visible = True
        '
        'kontekst
        '
        Me.kontekst.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem14, Me.ToolStripSeparator1, Me.ToolStripMenuItem35, Me.ToolStripMenuItem16, Me.ToolStripMenuItem17, Me.ToolStripMenuItem18, Me.ToolStripMenuItem19, Me.ToolStripSeparator2, Me.ToolStripMenuItem21, Me.ToolStripMenuItem22})
        Me.kontekst.Name = "kontekst"
        Me.kontekst.Size = New System.Drawing.Size(147, 236)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5})
        Me.ToolStripMenuItem1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(146, 22)
        Me.ToolStripMenuItem1.Text = "UI mode"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Checked = True
        Me.ToolStripMenuItem3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(147, 22)
        Me.ToolStripMenuItem3.Text = "Full mode"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(147, 22)
        Me.ToolStripMenuItem4.Text = "Mini mode"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(147, 22)
        Me.ToolStripMenuItem5.Text = "Hidden mode"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem6, Me.ToolStripMenuItem7, Me.ToolStripSeparator3, Me.ToolStripComboBox3, Me.ToolStripComboBox4})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(146, 22)
        Me.ToolStripMenuItem2.Text = "Mode"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(181, 22)
        Me.ToolStripMenuItem6.Text = "Normal mode"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(181, 22)
        Me.ToolStripMenuItem7.Text = "Portable"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(178, 6)
        '
        'ToolStripComboBox3
        '
        Me.ToolStripComboBox3.Items.AddRange(New Object() {"Client", "Server"})
        Me.ToolStripComboBox3.Name = "ToolStripComboBox3"
        Me.ToolStripComboBox3.Size = New System.Drawing.Size(121, 23)
        '
        'ToolStripComboBox4
        '
        Me.ToolStripComboBox4.Items.AddRange(New Object() {"FTP mode", "USB mode", "onUSB mode"})
        Me.ToolStripComboBox4.Name = "ToolStripComboBox4"
        Me.ToolStripComboBox4.Size = New System.Drawing.Size(121, 23)
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem23, Me.ToolStripMenuItem24, Me.ToolStripMenuItem25, Me.ToolStripMenuItem26, Me.ToolStripMenuItem27, Me.ToolStripMenuItem28, Me.ToolStripMenuItem29, Me.ToolStripMenuItem30, Me.ToolStripMenuItem31, Me.ToolStripMenuItem32, Me.ToolStripMenuItem33, Me.ToolStripMenuItem34})
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(146, 22)
        Me.ToolStripMenuItem14.Text = "Settings"
        '
        'ToolStripMenuItem23
        '
        Me.ToolStripMenuItem23.CheckOnClick = True
        Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
        Me.ToolStripMenuItem23.Size = New System.Drawing.Size(187, 22)
        Me.ToolStripMenuItem23.Text = "onLine Translation"
        '
        'ToolStripMenuItem24
        '
        Me.ToolStripMenuItem24.CheckOnClick = True
        Me.ToolStripMenuItem24.Name = "ToolStripMenuItem24"
        Me.ToolStripMenuItem24.Size = New System.Drawing.Size(187, 22)
        Me.ToolStripMenuItem24.Text = "local Translation"
        '
        'ToolStripMenuItem25
        '
        Me.ToolStripMenuItem25.CheckOnClick = True
        Me.ToolStripMenuItem25.Name = "ToolStripMenuItem25"
        Me.ToolStripMenuItem25.Size = New System.Drawing.Size(187, 22)
        Me.ToolStripMenuItem25.Text = "translate Descriptions"
        '
        'ToolStripMenuItem26
        '
        Me.ToolStripMenuItem26.CheckOnClick = True
        Me.ToolStripMenuItem26.Name = "ToolStripMenuItem26"
        Me.ToolStripMenuItem26.Size = New System.Drawing.Size(187, 22)
        Me.ToolStripMenuItem26.Text = "remove Translations"
        '
        'ToolStripMenuItem27
        '
        Me.ToolStripMenuItem27.CheckOnClick = True
        Me.ToolStripMenuItem27.Name = "ToolStripMenuItem27"
        Me.ToolStripMenuItem27.Size = New System.Drawing.Size(187, 22)
        Me.ToolStripMenuItem27.Text = "fix ERRORS"
        '
        'ToolStripMenuItem28
        '
        Me.ToolStripMenuItem28.DoubleClickEnabled = True
        Me.ToolStripMenuItem28.Name = "ToolStripMenuItem28"
        Me.ToolStripMenuItem28.Size = New System.Drawing.Size(187, 22)
        Me.ToolStripMenuItem28.Text = "combine XMLTV files"
        '
        'ToolStripMenuItem29
        '
        Me.ToolStripMenuItem29.CheckOnClick = True
        Me.ToolStripMenuItem29.DoubleClickEnabled = True
        Me.ToolStripMenuItem29.Name = "ToolStripMenuItem29"
        Me.ToolStripMenuItem29.Size = New System.Drawing.Size(187, 22)
        Me.ToolStripMenuItem29.Text = "autoGrabb"
        '
        'ToolStripMenuItem30
        '
        Me.ToolStripMenuItem30.CheckOnClick = True
        Me.ToolStripMenuItem30.Name = "ToolStripMenuItem30"
        Me.ToolStripMenuItem30.Size = New System.Drawing.Size(187, 22)
        Me.ToolStripMenuItem30.Text = "autoTranslate"
        '
        'ToolStripMenuItem31
        '
        Me.ToolStripMenuItem31.CheckOnClick = True
        Me.ToolStripMenuItem31.Name = "ToolStripMenuItem31"
        Me.ToolStripMenuItem31.Size = New System.Drawing.Size(187, 22)
        Me.ToolStripMenuItem31.Text = "auto Inject"
        '
        'ToolStripMenuItem32
        '
        Me.ToolStripMenuItem32.CheckOnClick = True
        Me.ToolStripMenuItem32.Name = "ToolStripMenuItem32"
        Me.ToolStripMenuItem32.Size = New System.Drawing.Size(187, 22)
        Me.ToolStripMenuItem32.Text = "LEDS driver"
        '
        'ToolStripMenuItem33
        '
        Me.ToolStripMenuItem33.CheckOnClick = True
        Me.ToolStripMenuItem33.Name = "ToolStripMenuItem33"
        Me.ToolStripMenuItem33.Size = New System.Drawing.Size(187, 22)
        Me.ToolStripMenuItem33.Text = "reload Base"
        '
        'ToolStripMenuItem34
        '
        Me.ToolStripMenuItem34.CheckOnClick = True
        Me.ToolStripMenuItem34.Name = "ToolStripMenuItem34"
        Me.ToolStripMenuItem34.Size = New System.Drawing.Size(187, 22)
        Me.ToolStripMenuItem34.Text = "USE MCE categories"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(143, 6)
        '
        'ToolStripMenuItem35
        '
        Me.ToolStripMenuItem35.Name = "ToolStripMenuItem35"
        Me.ToolStripMenuItem35.Size = New System.Drawing.Size(146, 22)
        Me.ToolStripMenuItem35.Text = "Show Listings"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(146, 22)
        Me.ToolStripMenuItem16.Text = "GO!"
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(146, 22)
        Me.ToolStripMenuItem17.Text = "Grabb All"
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(146, 22)
        Me.ToolStripMenuItem18.Text = "Translate"
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(146, 22)
        Me.ToolStripMenuItem19.Text = "Inject"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(143, 6)
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(146, 22)
        Me.ToolStripMenuItem21.Text = "Show"
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(146, 22)
        Me.ToolStripMenuItem22.Text = "Exit !"
        '
        'StyleManager1
        '
        Me.StyleManager1.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2010Blue
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.ItemHeight = 13
        Me.ComboBox2.Location = New System.Drawing.Point(4, 112)
        Me.ComboBox2.MaxDropDownItems = 15
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(116, 21)
        Me.ComboBox2.TabIndex = 13
        '
        'Timer1
        '
        Me.Timer1.Interval = 10
        '
        'frmMain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(175, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(655, 380)
        Me.Controls.Add(Me.ribbonControl1)
        Me.Controls.Add(Me.barStatus)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(655, 380)
        Me.MinimumSize = New System.Drawing.Size(655, 380)
        Me.Name = "frmMain"
        Me.Text = "autoEPG"
        CType(Me.barStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ribbonControl1.ResumeLayout(False)
        Me.ribbonControl1.PerformLayout()
        Me.RibbonPanel5.ResumeLayout(False)
        Me.RibbonPanel5.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RibbonPanel9.ResumeLayout(False)
        Me.RibbonBar6.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RibbonBar16.ResumeLayout(False)
        CType(Me.dropXML, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RibbonBar15.ResumeLayout(False)
        Me.RibbonPanel7.ResumeLayout(False)
        Me.RibbonBar13.ResumeLayout(False)
        Me.RibbonBar13.PerformLayout()
        CType(Me.logoBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chGridd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CHBindingSource5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChannelsDataSet2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RibbonPanel2.ResumeLayout(False)
        Me.RibbonBar4.ResumeLayout(False)
        Me.RibbonBar4.PerformLayout()
        CType(Me.modeHDD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.modeUSB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCMD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCopy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RibbonPanel4.ResumeLayout(False)
        Me.RibbonPanel8.ResumeLayout(False)
        Me.RibbonBar17.ResumeLayout(False)
        CType(Me.lvw1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RibbonPanel6.ResumeLayout(False)
        Me.RibbonBar12.ResumeLayout(False)
        Me.RibbonBar11.ResumeLayout(False)
        Me.ribbonPanel1.ResumeLayout(False)
        Me.RibbonBar2.ResumeLayout(False)
        Me.RibbonBar2.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ribbonBar1.ResumeLayout(False)
        Me.kontekst.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class

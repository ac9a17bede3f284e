Partial Class frmMain
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        'RibbonBar4
        Me.RibbonBar4.Controls.Add(Me.Label9)
        Me.RibbonBar4.Controls.Add(Me.LB1)
        Me.RibbonBar4.Controls.Add(Me.TextBox7)
        Me.RibbonBar4.Controls.Add(Me.TextBox6)
        Me.RibbonBar4.Controls.Add(Me.TextBox5)
        Me.RibbonBar4.Controls.Add(Me.TextBox4)
        Me.RibbonBar4.Controls.Add(Me.TextBox3)
        Me.RibbonBar4.Controls.Add(Me.Label2)
        Me.RibbonBar4.Controls.Add(Me.Label3)
        Me.RibbonBar4.Controls.Add(Me.Label4)
        Me.RibbonBar4.Controls.Add(Me.TextBox2)
        Me.RibbonBar4.Controls.Add(Me.Label1)
        Me.RibbonBar4.Controls.Add(Me.cmdFlow)
        Me.RibbonBar4.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar4.Location = New System.Drawing.Point(3, 0)
        Me.RibbonBar4.MinimumSize = New System.Drawing.Size(635, 0)
        Me.RibbonBar4.Name = "RibbonBar4"
        Me.RibbonBar4.Size = New System.Drawing.Size(642, 298)
        Me.RibbonBar4.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.RibbonBar4.TabIndex = 0
        Me.RibbonBar4.Text = "command Progress"
        Me.RibbonBar4.TitleStyle.Class = ""
        Me.RibbonBar4.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar4.TitleStyleMouseOver.Class = ""
        Me.RibbonBar4.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        'TextBox11
        Me.TextBox11.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBox11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox11.Location = New System.Drawing.Point(435, 44)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(96, 20)
        Me.TextBox11.TabIndex = 25
        Me.TextBox11.Visible = False
        'modeHDD
        Me.modeHDD.BackColor = System.Drawing.Color.AliceBlue
        Me.modeHDD.Image = CType(resources.GetObject("modeHDD.Image"), System.Drawing.Image)
        Me.modeHDD.InitialImage = Nothing
        Me.modeHDD.Location = New System.Drawing.Point(575, 13)
        Me.modeHDD.Name = "modeHDD"
        Me.modeHDD.Size = New System.Drawing.Size(50, 49)
        Me.modeHDD.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.modeHDD.TabIndex = 24
        Me.modeHDD.TabStop = False
        Me.modeHDD.Visible = False
        'modeUSB
        Me.modeUSB.BackColor = System.Drawing.Color.AliceBlue
        Me.modeUSB.Image = CType(resources.GetObject("modeUSB.Image"), System.Drawing.Image)
        Me.modeUSB.Location = New System.Drawing.Point(575, 13)
        Me.modeUSB.Name = "modeUSB"
        Me.modeUSB.Size = New System.Drawing.Size(50, 49)
        Me.modeUSB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.modeUSB.TabIndex = 23
        Me.modeUSB.TabStop = False
        Me.modeUSB.Visible = False
        'imgCMD
        Me.imgCMD.BackColor = System.Drawing.Color.AliceBlue
        Me.imgCMD.Image = CType(resources.GetObject("imgCMD.Image"), System.Drawing.Image)
        Me.imgCMD.Location = New System.Drawing.Point(542, 182)
        Me.imgCMD.Name = "imgCMD"
        Me.imgCMD.Size = New System.Drawing.Size(83, 83)
        Me.imgCMD.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgCMD.TabIndex = 22
        Me.imgCMD.TabStop = False
        Me.imgCMD.Visible = False
        'imgCopy
        Me.imgCopy.BackColor = System.Drawing.Color.Transparent
        Me.imgCopy.Image = CType(resources.GetObject("imgCopy.Image"), System.Drawing.Image)
        Me.imgCopy.Location = New System.Drawing.Point(470, 145)
        Me.imgCopy.Name = "imgCopy"
        Me.imgCopy.Size = New System.Drawing.Size(120, 119)
        Me.imgCopy.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgCopy.TabIndex = 21
        Me.imgCopy.TabStop = False
        Me.imgCopy.Visible = False
        'imgS
        Me.imgS.BackColor = System.Drawing.Color.Transparent
        Me.imgS.Image = CType(resources.GetObject("imgS.Image"), System.Drawing.Image)
        Me.imgS.Location = New System.Drawing.Point(588, 90)
        Me.imgS.Name = "imgS"
        Me.imgS.Size = New System.Drawing.Size(25, 20)
        Me.imgS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgS.TabIndex = 18
        Me.imgS.TabStop = False
        Me.imgS.Visible = False
        'imgB
        Me.imgB.BackColor = System.Drawing.Color.Transparent
        Me.imgB.Image = CType(resources.GetObject("imgB.Image"), System.Drawing.Image)
        Me.imgB.Location = New System.Drawing.Point(470, 145)
        Me.imgB.Name = "imgB"
        Me.imgB.Size = New System.Drawing.Size(120, 119)
        Me.imgB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgB.TabIndex = 17
        Me.imgB.TabStop = False
        Me.imgB.Visible = False
        'imgG
        Me.imgG.BackColor = System.Drawing.Color.Transparent
        Me.imgG.Image = CType(resources.GetObject("imgG.Image"), System.Drawing.Image)
        Me.imgG.Location = New System.Drawing.Point(470, 145)
        Me.imgG.Name = "imgG"
        Me.imgG.Size = New System.Drawing.Size(120, 119)
        Me.imgG.TabIndex = 16
        Me.imgG.TabStop = False
        Me.imgG.Visible = False
        'TextBox10
        Me.TextBox10.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox10.Location = New System.Drawing.Point(326, 44)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(96, 20)
        Me.TextBox10.TabIndex = 15
        Me.TextBox10.Visible = False
        'TextBox9
        Me.TextBox9.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox9.Location = New System.Drawing.Point(110, 114)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(477, 20)
        Me.TextBox9.TabIndex = 14
        Me.TextBox9.Visible = False
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(27, 118)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(73, 13)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "title from Base"
        Me.Label9.Visible = False
        'LB1
        Me.LB1.BackColor = System.Drawing.Color.AliceBlue
        Me.LB1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB1.FormattingEnabled = True
        Me.LB1.Location = New System.Drawing.Point(110, 145)
        Me.LB1.Name = "LB1"
        Me.LB1.Size = New System.Drawing.Size(205, 106)
        Me.LB1.TabIndex = 12
        Me.LB1.Visible = False
        'TextBox7
        Me.TextBox7.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox7.Location = New System.Drawing.Point(219, 44)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(96, 20)
        Me.TextBox7.TabIndex = 11
        Me.TextBox7.Visible = False
        'TextBox6
        Me.TextBox6.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox6.Location = New System.Drawing.Point(219, 21)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(96, 20)
        Me.TextBox6.TabIndex = 10
        Me.TextBox6.Visible = False
        'TextBox5
        Me.TextBox5.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox5.Location = New System.Drawing.Point(110, 90)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(476, 20)
        Me.TextBox5.TabIndex = 9
        Me.TextBox5.Visible = False
        'TextBox4
        Me.TextBox4.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox4.Location = New System.Drawing.Point(110, 67)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(503, 20)
        Me.TextBox4.TabIndex = 8
        Me.TextBox4.Visible = False
        'TextBox3
        Me.TextBox3.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.Location = New System.Drawing.Point(110, 44)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3.TabIndex = 7
        Me.TextBox3.Visible = False
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(44, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "translate to"
        Me.Label2.Visible = False
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(40, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "original Title"
        Me.Label3.Visible = False
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(27, 94)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "translated Title"
        Me.Label4.Visible = False
        'TextBox2
        Me.TextBox2.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Location = New System.Drawing.Point(110, 21)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(96, 20)
        Me.TextBox2.TabIndex = 2
        Me.TextBox2.Visible = False
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(23, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "guide language"
        Me.Label1.Visible = False
        'cmdFlow
        Me.cmdFlow.BackColor = System.Drawing.Color.AliceBlue
        Me.cmdFlow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmdFlow.Location = New System.Drawing.Point(9, 11)
        Me.cmdFlow.Multiline = True
        Me.cmdFlow.Name = "cmdFlow"
        Me.cmdFlow.Size = New System.Drawing.Size(618, 256)
        Me.cmdFlow.TabIndex = 0
        'RibbonPanel4
        Me.RibbonPanel4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.RibbonPanel4.Controls.Add(Me.RibbonBar7)
        Me.RibbonPanel4.Controls.Add(Me.RibbonBar8)
        Me.RibbonPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel4.Location = New System.Drawing.Point(0, 54)
        Me.RibbonPanel4.Name = "RibbonPanel4"
        Me.RibbonPanel4.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.RibbonPanel4.Size = New System.Drawing.Size(645, 301)
        Me.RibbonPanel4.Style.Class = ""
        Me.RibbonPanel4.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel4.StyleMouseDown.Class = ""
        Me.RibbonPanel4.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel4.StyleMouseOver.Class = ""
        Me.RibbonPanel4.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel4.TabIndex = 5
        Me.RibbonPanel4.Visible = False
        'RibbonBar7
        Me.RibbonBar7.AutoOverflowEnabled = True
        Me.RibbonBar7.BackgroundMouseOverStyle.Class = ""
        Me.RibbonBar7.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar7.BackgroundStyle.Class = ""
        Me.RibbonBar7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar7.ContainerControlProcessDialogKey = True
        Me.RibbonBar7.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar7.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer7})
        Me.RibbonBar7.Location = New System.Drawing.Point(162, 0)
        Me.RibbonBar7.MaximumSize = New System.Drawing.Size(350, 0)
        Me.RibbonBar7.MinimumSize = New System.Drawing.Size(350, 0)
        Me.RibbonBar7.Name = "RibbonBar7"
        Me.RibbonBar7.Size = New System.Drawing.Size(350, 298)
        Me.RibbonBar7.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.RibbonBar7.TabIndex = 43
        Me.RibbonBar7.Text = "injector Settings"
        Me.RibbonBar7.TitleStyle.Class = ""
        Me.RibbonBar7.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar7.TitleStyleMouseOver.Class = ""
        Me.RibbonBar7.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar7.Visible = False
        'ItemContainer7
        Me.ItemContainer7.BackgroundStyle.Class = ""
        Me.ItemContainer7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer7.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer7.Name = "ItemContainer7"
        Me.ItemContainer7.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer8, Me.ItemContainer36, Me.ItemContainer72})
        'ItemContainer8
        Me.ItemContainer8.BackgroundStyle.Class = ""
        Me.ItemContainer8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer8.MinimumSize = New System.Drawing.Size(0, 50)
        Me.ItemContainer8.MultiLine = True
        Me.ItemContainer8.Name = "ItemContainer8"
        Me.ItemContainer8.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem33})
        Me.ItemContainer8.Text = "Before using this option in the Channels tab, update the channels, make desired " & _
            "modifications and at the end save the changes, otherwise an Erros might occure !" & _
            "!!"
        'LabelItem33
        Me.LabelItem33.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.LabelItem33.Name = "LabelItem33"
        Me.LabelItem33.Text = vbCrLf & "<b>Before</b> using this option, in the Channels tab, update the channels, make d" & _
            "esired modifications and at the end save the changes, otherwise an Erros might o" & _
            "ccure !!!" & vbCrLf & vbCrLf
        Me.LabelItem33.TextAlignment = System.Drawing.StringAlignment.Center
        Me.LabelItem33.Width = 340
        Me.LabelItem33.WordWrap = True
        'ItemContainer36
        Me.ItemContainer36.BackgroundStyle.Class = ""
        Me.ItemContainer36.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer36.Name = "ItemContainer36"
        Me.ItemContainer36.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem10})
        'ButtonItem10
        Me.ButtonItem10.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem10.Icon = CType(resources.GetObject("ButtonItem10.Icon"), System.Drawing.Icon)
        Me.ButtonItem10.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.ButtonItem10.Name = "ButtonItem10"
        Me.ButtonItem10.Stretch = True
        Me.ButtonItem10.Text = "     Quick Reload  ( add new channels )"
        'ItemContainer72
        Me.ItemContainer72.BackgroundStyle.Class = ""
        Me.ItemContainer72.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer72.MinimumSize = New System.Drawing.Size(0, 50)
        Me.ItemContainer72.Name = "ItemContainer72"
        Me.ItemContainer72.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem34})
        'LabelItem34
        Me.LabelItem34.Name = "LabelItem34"
        'RibbonBar8
        Me.RibbonBar8.AutoOverflowEnabled = True
        Me.RibbonBar8.BackgroundMouseOverStyle.Class = ""
        Me.RibbonBar8.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar8.BackgroundStyle.Class = ""
        Me.RibbonBar8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar8.ContainerControlProcessDialogKey = True
        Me.RibbonBar8.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar8.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer3})
        Me.RibbonBar8.Location = New System.Drawing.Point(3, 0)
        Me.RibbonBar8.MinimumSize = New System.Drawing.Size(120, 0)
        Me.RibbonBar8.Name = "RibbonBar8"
        Me.RibbonBar8.Size = New System.Drawing.Size(159, 298)
        Me.RibbonBar8.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.RibbonBar8.TabIndex = 40
        Me.RibbonBar8.Text = "injector"
        Me.RibbonBar8.TitleStyle.Class = ""
        Me.RibbonBar8.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar8.TitleStyleMouseOver.Class = ""
        Me.RibbonBar8.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        'ItemContainer3
        Me.ItemContainer3.BackgroundStyle.Class = ""
        Me.ItemContainer3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer3.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer3.MinimumSize = New System.Drawing.Size(120, 0)
        Me.ItemContainer3.Name = "ItemContainer3"
        Me.ItemContainer3.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.CheckBoxItem20, Me.CheckBoxItem2, Me.ItemContainer5, Me.ItemContainer6})
        'CheckBoxItem20
        Me.CheckBoxItem20.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckBoxItem20.Name = "CheckBoxItem20"
        Me.CheckBoxItem20.Text = "use autoEPG"
        'CheckBoxItem2
        Me.CheckBoxItem2.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckBoxItem2.Name = "CheckBoxItem2"
        Me.CheckBoxItem2.Text = "use BigScreen EPG"
        'ItemContainer5
        Me.ItemContainer5.BackgroundStyle.Class = ""
        Me.ItemContainer5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer5.Name = "ItemContainer5"
        Me.ItemContainer5.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem8})
        'ButtonItem8
        Me.ButtonItem8.Enabled = False
        Me.ButtonItem8.FixedSize = New System.Drawing.Size(50, 1)
        Me.ButtonItem8.ImageFixedSize = New System.Drawing.Size(50, 0)
        Me.ButtonItem8.Name = "ButtonItem8"
        'ItemContainer6
        Me.ItemContainer6.BackgroundStyle.Class = ""
        Me.ItemContainer6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer6.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer6.MinimumSize = New System.Drawing.Size(150, 0)
        Me.ItemContainer6.Name = "ItemContainer6"
        Me.ItemContainer6.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem9})
        'ButtonItem9
        Me.ButtonItem9.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem9.Image = CType(resources.GetObject("ButtonItem9.Image"), System.Drawing.Image)
        Me.ButtonItem9.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.ButtonItem9.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.ButtonItem9.Name = "ButtonItem9"
        Me.ButtonItem9.Text = " configure bs EPG"
        'RibbonPanel8
        Me.RibbonPanel8.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.RibbonPanel8.Controls.Add(Me.RibbonBar17)
        Me.RibbonPanel8.Controls.Add(Me.RibbonBar14)
        Me.RibbonPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel8.Location = New System.Drawing.Point(0, 54)
        Me.RibbonPanel8.Name = "RibbonPanel8"
        Me.RibbonPanel8.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.RibbonPanel8.Size = New System.Drawing.Size(645, 301)
        Me.RibbonPanel8.Style.Class = ""
        Me.RibbonPanel8.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel8.StyleMouseDown.Class = ""
        Me.RibbonPanel8.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel8.StyleMouseOver.Class = ""
        Me.RibbonPanel8.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel8.TabIndex = 9
        Me.RibbonPanel8.Visible = False
        'RibbonBar17
        Me.RibbonBar17.AutoOverflowEnabled = True
        Me.RibbonBar17.BackgroundMouseOverStyle.Class = ""
        Me.RibbonBar17.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar17.BackgroundStyle.Class = ""
        Me.RibbonBar17.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar17.ContainerControlProcessDialogKey = True
        Me.RibbonBar17.Controls.Add(Me.lwhelp)
        Me.RibbonBar17.Controls.Add(Me.lvw1)
        Me.RibbonBar17.Controls.Add(Me.cboDay)
        Me.RibbonBar17.Controls.Add(Me.cboChannel)
        Me.RibbonBar17.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar17.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer77})
        Me.RibbonBar17.Location = New System.Drawing.Point(123, 0)
        Me.RibbonBar17.MinimumSize = New System.Drawing.Size(510, 0)
        Me.RibbonBar17.Name = "RibbonBar17"
        Me.RibbonBar17.Size = New System.Drawing.Size(520, 298)
        Me.RibbonBar17.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.RibbonBar17.TabIndex = 2
        Me.RibbonBar17.Text = "TV Program"
        Me.RibbonBar17.TitleStyle.Class = ""
        Me.RibbonBar17.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar17.TitleStyleMouseOver.Class = ""
        Me.RibbonBar17.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        'lwhelp
        Me.lwhelp.Location = New System.Drawing.Point(200, 101)
        Me.lwhelp.Name = "lwhelp"
        Me.lwhelp.Size = New System.Drawing.Size(121, 97)
        Me.lwhelp.TabIndex = 26
        Me.lwhelp.UseCompatibleStateImageBehavior = False
        Me.lwhelp.Visible = False
        'lvw1
        Me.lvw1.AllowUserToDeleteRows = False
        Me.lvw1.AllowUserToOrderColumns = True
        Me.lvw1.AllowUserToResizeColumns = False
        Me.lvw1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.lvw1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.lvw1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.lvw1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.columnHeader4})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.lvw1.DefaultCellStyle = DataGridViewCellStyle2
        Me.lvw1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvw1.Enabled = False
        Me.lvw1.GridColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.lvw1.HighlightSelectedColumnHeaders = False
        Me.lvw1.Location = New System.Drawing.Point(0, 0)
        Me.lvw1.MaximumSize = New System.Drawing.Size(506, 220)
        Me.lvw1.MinimumSize = New System.Drawing.Size(0, 100)
        Me.lvw1.MultiSelect = False
        Me.lvw1.Name = "lvw1"
        Me.lvw1.RowHeadersVisible = False
        Me.lvw1.RowHeadersWidth = 20
        Me.lvw1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.lvw1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lvw1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.lvw1.Size = New System.Drawing.Size(506, 220)
        Me.lvw1.TabIndex = 24
        'DataGridViewTextBoxColumn2
        Me.DataGridViewTextBoxColumn2.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.DataGridViewTextBoxColumn2.HeaderText = "Start"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewTextBoxColumn2.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.DataGridViewTextBoxColumn2.Text = Nothing
        Me.DataGridViewTextBoxColumn2.Width = 60
        'DataGridViewTextBoxColumn3
        Me.DataGridViewTextBoxColumn3.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.DataGridViewTextBoxColumn3.HeaderText = "End"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewTextBoxColumn3.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.DataGridViewTextBoxColumn3.Text = Nothing
        Me.DataGridViewTextBoxColumn3.Width = 60
        'DataGridViewTextBoxColumn4
        Me.DataGridViewTextBoxColumn4.HeaderText = "TV Show"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn4.Width = 390
        'columnHeader4
        Me.columnHeader4.HeaderText = "desc"
        Me.columnHeader4.Name = "columnHeader4"
        Me.columnHeader4.Visible = False
        'cboDay
        Me.cboDay.Enabled = False
        Me.cboDay.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboDay.ItemHeight = 13
        Me.cboDay.Location = New System.Drawing.Point(6, 258)
        Me.cboDay.MaxDropDownItems = 15
        Me.cboDay.Name = "cboDay"
        Me.cboDay.Size = New System.Drawing.Size(150, 21)
        Me.cboDay.TabIndex = 22
        'cboChannel
        Me.cboChannel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboChannel.Enabled = False
        Me.cboChannel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboChannel.Location = New System.Drawing.Point(172, 258)
        Me.cboChannel.Name = "cboChannel"
        Me.cboChannel.Size = New System.Drawing.Size(342, 21)
        Me.cboChannel.TabIndex = 20
        'ItemContainer77
        Me.ItemContainer77.BackgroundStyle.Class = ""
        Me.ItemContainer77.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer77.MinimumSize = New System.Drawing.Size(0, 200)
        Me.ItemContainer77.Name = "ItemContainer77"
        Me.ItemContainer77.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer80})
        'ItemContainer80
        Me.ItemContainer80.BackgroundStyle.Class = ""
        Me.ItemContainer80.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer80.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer80.Name = "ItemContainer80"
        Me.ItemContainer80.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer81, Me.ItemContainer82})
        'ItemContainer81
        Me.ItemContainer81.BackgroundStyle.Class = ""
        Me.ItemContainer81.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer81.Name = "ItemContainer81"
        Me.ItemContainer81.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer79})
        'ItemContainer79
        Me.ItemContainer79.BackgroundStyle.Class = ""
        Me.ItemContainer79.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer79.Name = "ItemContainer79"
        Me.ItemContainer79.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer78})
        'ItemContainer78
        Me.ItemContainer78.BackgroundStyle.Class = ""
        Me.ItemContainer78.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer78.Name = "ItemContainer78"
        Me.ItemContainer78.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem15})
        'LabelItem15
        Me.LabelItem15.Font = New System.Drawing.Font("Microsoft Sans Serif", 150.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.LabelItem15.Name = "LabelItem15"
        Me.LabelItem15.Text = "LLLL"
        'ItemContainer82
        Me.ItemContainer82.BackgroundStyle.Class = ""
        Me.ItemContainer82.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer82.Name = "ItemContainer82"
        Me.ItemContainer82.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.txtDescSearch})
        'txtDescSearch
        Me.txtDescSearch.Enabled = False
        Me.txtDescSearch.Name = "txtDescSearch"
        Me.txtDescSearch.Stretch = True
        Me.txtDescSearch.Text = " < only in pro version >"
        Me.txtDescSearch.TextBoxWidth = 500
        'RibbonBar14
        Me.RibbonBar14.AutoOverflowEnabled = True
        Me.RibbonBar14.BackgroundMouseOverStyle.Class = ""
        Me.RibbonBar14.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar14.BackgroundStyle.Class = ""
        Me.RibbonBar14.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar14.ContainerControlProcessDialogKey = True
        Me.RibbonBar14.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar14.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer23})
        Me.RibbonBar14.Location = New System.Drawing.Point(3, 0)
        Me.RibbonBar14.MaximumSize = New System.Drawing.Size(200, 0)
        Me.RibbonBar14.MinimumSize = New System.Drawing.Size(120, 296)
        Me.RibbonBar14.Name = "RibbonBar14"
        Me.RibbonBar14.Size = New System.Drawing.Size(120, 298)
        Me.RibbonBar14.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.RibbonBar14.TabIndex = 1
        Me.RibbonBar14.Text = "file/channel"
        Me.RibbonBar14.TitleStyle.Class = ""
        Me.RibbonBar14.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar14.TitleStyleMouseOver.Class = ""
        Me.RibbonBar14.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        'ItemContainer23
        Me.ItemContainer23.BackgroundStyle.Class = ""
        Me.ItemContainer23.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer23.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer23.Name = "ItemContainer23"
        Me.ItemContainer23.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer73, Me.ItemContainer74, Me.ItemContainer25})
        'ItemContainer73
        Me.ItemContainer73.BackgroundStyle.Class = ""
        Me.ItemContainer73.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer73.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer73.Name = "ItemContainer73"
        Me.ItemContainer73.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer24, Me.ButtonItem22})
        'ItemContainer24
        Me.ItemContainer24.BackgroundStyle.Class = ""
        Me.ItemContainer24.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer24.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer24.Name = "ItemContainer24"
        Me.ItemContainer24.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ComboBoxItem4})
        'ComboBoxItem4
        Me.ComboBoxItem4.Caption = "ComboBoxItem4"
        Me.ComboBoxItem4.ComboWidth = 106
        Me.ComboBoxItem4.DropDownHeight = 106
        Me.ComboBoxItem4.Enabled = False
        Me.ComboBoxItem4.Name = "ComboBoxItem4"
        Me.ComboBoxItem4.Stretch = True
        'ButtonItem22
        Me.ButtonItem22.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem22.Enabled = False
        Me.ButtonItem22.Image = CType(resources.GetObject("ButtonItem22.Image"), System.Drawing.Image)
        Me.ButtonItem22.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.ButtonItem22.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.ButtonItem22.Name = "ButtonItem22"
        Me.ButtonItem22.Text = "               next file"
        'ItemContainer74
        Me.ItemContainer74.BackgroundStyle.Class = ""
        Me.ItemContainer74.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer74.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer74.Name = "ItemContainer74"
        Me.ItemContainer74.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem23})
        'ButtonItem23
        Me.ButtonItem23.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem23.Enabled = False
        Me.ButtonItem23.Image = CType(resources.GetObject("ButtonItem23.Image"), System.Drawing.Image)
        Me.ButtonItem23.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.ButtonItem23.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.ButtonItem23.Name = "ButtonItem23"
        Me.ButtonItem23.Text = "                refresh"
        'ItemContainer25
        Me.ItemContainer25.BackgroundStyle.Class = ""
        Me.ItemContainer25.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer25.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer25.Name = "ItemContainer25"
        Me.ItemContainer25.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem25})
        'ButtonItem25
        Me.ButtonItem25.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem25.Enabled = False
        Me.ButtonItem25.Image = CType(resources.GetObject("ButtonItem25.Image"), System.Drawing.Image)
        Me.ButtonItem25.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.ButtonItem25.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.ButtonItem25.Name = "ButtonItem25"
        Me.ButtonItem25.Text = "        previous file"
        'RibbonPanel6
        Me.RibbonPanel6.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.RibbonPanel6.Controls.Add(Me.RibbonBar12)
        Me.RibbonPanel6.Controls.Add(Me.RibbonBar11)
        Me.RibbonPanel6.Controls.Add(Me.RibbonBar10)
        Me.RibbonPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel6.Location = New System.Drawing.Point(0, 54)
        Me.RibbonPanel6.Name = "RibbonPanel6"
        Me.RibbonPanel6.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.RibbonPanel6.Size = New System.Drawing.Size(645, 301)
        Me.RibbonPanel6.Style.Class = ""
        Me.RibbonPanel6.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel6.StyleMouseDown.Class = ""
        Me.RibbonPanel6.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel6.StyleMouseOver.Class = ""
        Me.RibbonPanel6.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel6.TabIndex = 7
        Me.RibbonPanel6.Visible = False
        'RibbonBar12
        Me.RibbonBar12.AutoOverflowEnabled = True
        Me.RibbonBar12.BackgroundMouseOverStyle.Class = ""
        Me.RibbonBar12.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar12.BackgroundStyle.Class = ""
        Me.RibbonBar12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar12.ContainerControlProcessDialogKey = True
        Me.RibbonBar12.Controls.Add(Me.ListBox2)
        Me.RibbonBar12.Controls.Add(Me.CheckedListBox1)
        Me.RibbonBar12.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar12.Location = New System.Drawing.Point(203, 0)
        Me.RibbonBar12.MinimumSize = New System.Drawing.Size(430, 0)
        Me.RibbonBar12.Name = "RibbonBar12"
        Me.RibbonBar12.Size = New System.Drawing.Size(430, 298)
        Me.RibbonBar12.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.RibbonBar12.TabIndex = 2
        Me.RibbonBar12.Text = "Color-coded Categories"
        Me.RibbonBar12.TitleStyle.Class = ""
        Me.RibbonBar12.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar12.TitleStyleMouseOver.Class = ""
        Me.RibbonBar12.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        'ListBox2
        Me.ListBox2.BackColor = System.Drawing.Color.AliceBlue
        Me.ListBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(242, 6)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(180, 262)
        Me.ListBox2.TabIndex = 14
        'CheckedListBox1
        Me.CheckedListBox1.BackColor = System.Drawing.Color.AliceBlue
        Me.CheckedListBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CheckedListBox1.FormattingEnabled = True
        Me.CheckedListBox1.Location = New System.Drawing.Point(6, 8)
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(227, 257)
        Me.CheckedListBox1.TabIndex = 1
        'RibbonBar11
        Me.RibbonBar11.AutoOverflowEnabled = True
        Me.RibbonBar11.BackgroundMouseOverStyle.Class = ""
        Me.RibbonBar11.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar11.BackgroundStyle.Class = ""
        Me.RibbonBar11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar11.ContainerControlProcessDialogKey = True
        Me.RibbonBar11.Controls.Add(Me.ListBox1)
        Me.RibbonBar11.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar11.Location = New System.Drawing.Point(103, 0)
        Me.RibbonBar11.MinimumSize = New System.Drawing.Size(100, 0)
        Me.RibbonBar11.Name = "RibbonBar11"
        Me.RibbonBar11.Size = New System.Drawing.Size(100, 298)
        Me.RibbonBar11.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.RibbonBar11.TabIndex = 1
        Me.RibbonBar11.Text = "files"
        Me.RibbonBar11.TitleStyle.Class = ""
        Me.RibbonBar11.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar11.TitleStyleMouseOver.Class = ""
        Me.RibbonBar11.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        'ListBox1
        Me.ListBox1.BackColor = System.Drawing.Color.AliceBlue
        Me.ListBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(7, 7)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(87, 262)
        Me.ListBox1.TabIndex = 13
        'RibbonBar10
        Me.RibbonBar10.AutoOverflowEnabled = True
        Me.RibbonBar10.BackgroundMouseOverStyle.Class = ""
        Me.RibbonBar10.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar10.BackgroundStyle.Class = ""
        Me.RibbonBar10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar10.ContainerControlProcessDialogKey = True
        Me.RibbonBar10.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar10.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer9})
        Me.RibbonBar10.Location = New System.Drawing.Point(3, 0)
        Me.RibbonBar10.Name = "RibbonBar10"
    End Sub
End Class

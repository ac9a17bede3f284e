Partial Class frmMain
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    'NOTE: Wymagana jest następująca procedura przez Projektanta formularzy systemu Windows
    'Projektant formularzy systemu Windows można używać do jej modyfikacji.  
    'Nie należy wprowadzać zmian przy użyciu edytora kodu.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        'RibbonBar16
        Me.RibbonBar16.TabIndex = 43
        Me.RibbonBar16.Text = "additional info"
        Me.RibbonBar16.TitleStyle.Class = ""
        Me.RibbonBar16.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar16.TitleStyleMouseOver.Class = ""
        Me.RibbonBar16.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        'dropXML
        Me.dropXML.BackColor = System.Drawing.Color.Transparent
        Me.dropXML.Image = CType(resources.GetObject("dropXML.Image"), System.Drawing.Image)
        Me.dropXML.InitialImage = Nothing
        Me.dropXML.Location = New System.Drawing.Point(155, 120)
        Me.dropXML.Name = "dropXML"
        Me.dropXML.Size = New System.Drawing.Size(46, 46)
        Me.dropXML.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.dropXML.TabIndex = 43
        Me.dropXML.TabStop = False
        Me.dropXML.Visible = False
        'ItemContainer50
        Me.ItemContainer50.BackgroundStyle.Class = ""
        Me.ItemContainer50.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer50.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer50.MinimumSize = New System.Drawing.Size(200, 0)
        Me.ItemContainer50.Name = "ItemContainer50"
        Me.ItemContainer50.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer51, Me.ItemContainer52, Me.ItemContainer53, Me.ItemContainer54, Me.ItemContainer55, Me.ItemContainer56, Me.ItemContainer58, Me.ItemContainer57, Me.ItemContainer59, Me.ItemContainer60, Me.ItemContainer61})
        'ItemContainer51
        Me.ItemContainer51.BackgroundStyle.Class = ""
        Me.ItemContainer51.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer51.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Center
        Me.ItemContainer51.Name = "ItemContainer51"
        Me.ItemContainer51.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem22})
        'LabelItem22
        Me.LabelItem22.Name = "LabelItem22"
        Me.LabelItem22.Text = "FTP server information"
        'ItemContainer52
        Me.ItemContainer52.BackgroundStyle.Class = ""
        Me.ItemContainer52.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer52.Name = "ItemContainer52"
        Me.ItemContainer52.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ftpURL})
        'ftpURL
        Me.ftpURL.Caption = "TextBoxItem2"
        Me.ftpURL.Name = "ftpURL"
        Me.ftpURL.TextBoxWidth = 200
        Me.ftpURL.Tooltip = "FTP server adress <ftp....>"
        'ItemContainer53
        Me.ItemContainer53.BackgroundStyle.Class = ""
        Me.ItemContainer53.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer53.Name = "ItemContainer53"
        Me.ItemContainer53.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ftpUSER})
        'ftpUSER
        Me.ftpUSER.Caption = "TextBoxItem3"
        Me.ftpUSER.Name = "ftpUSER"
        Me.ftpUSER.TextBoxWidth = 200
        Me.ftpUSER.Tooltip = "login information <user id>"
        'ItemContainer54
        Me.ItemContainer54.BackgroundStyle.Class = ""
        Me.ItemContainer54.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer54.Name = "ItemContainer54"
        Me.ItemContainer54.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ftpPASS})
        'ftpPASS
        Me.ftpPASS.Caption = "TextBoxItem3"
        Me.ftpPASS.Name = "ftpPASS"
        Me.ftpPASS.TextBoxWidth = 200
        Me.ftpPASS.Tooltip = "password"
        'ItemContainer55
        Me.ItemContainer55.BackgroundStyle.Class = ""
        Me.ItemContainer55.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer55.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Center
        Me.ItemContainer55.Name = "ItemContainer55"
        Me.ItemContainer55.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem23})
        'LabelItem23
        Me.LabelItem23.Name = "LabelItem23"
        Me.LabelItem23.Text = "additional information (optinal)"
        'ItemContainer56
        Me.ItemContainer56.BackgroundStyle.Class = ""
        Me.ItemContainer56.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer56.Name = "ItemContainer56"
        Me.ItemContainer56.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ftpPORT, Me.LabelItem24, Me.ftpDIR})
        'ftpPORT
        Me.ftpPORT.Caption = "TextBoxItem4"
        Me.ftpPORT.Name = "ftpPORT"
        Me.ftpPORT.Tooltip = "port"
        'LabelItem24
        Me.LabelItem24.Name = "LabelItem24"
        'ftpDIR
        Me.ftpDIR.Caption = "TextBoxItem5"
        Me.ftpDIR.Name = "ftpDIR"
        Me.ftpDIR.TextBoxWidth = 125
        Me.ftpDIR.Tooltip = "remote folder"
        'ItemContainer58
        Me.ItemContainer58.BackgroundStyle.Class = ""
        Me.ItemContainer58.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer58.Name = "ItemContainer58"
        Me.ItemContainer58.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.dropLABEL, Me.ControlContainerItem4})
        'dropLABEL
        Me.dropLABEL.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.dropLABEL.Name = "dropLABEL"
        Me.dropLABEL.Text = "for portable mode drop folder containing XMLTV files"
        Me.dropLABEL.Width = 150
        Me.dropLABEL.WordWrap = True
        'ControlContainerItem4
        Me.ControlContainerItem4.AllowItemResize = False
        Me.ControlContainerItem4.Control = Me.dropXML
        Me.ControlContainerItem4.MenuVisibility = DevComponents.DotNetBar.eMenuVisibility.VisibleAlways
        Me.ControlContainerItem4.Name = "ControlContainerItem4"
        'ItemContainer57
        Me.ItemContainer57.BackgroundStyle.Class = ""
        Me.ItemContainer57.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer57.Name = "ItemContainer57"
        Me.ItemContainer57.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem27})
        'ButtonItem27
        Me.ButtonItem27.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem27.FixedSize = New System.Drawing.Size(200, 42)
        Me.ButtonItem27.Image = CType(resources.GetObject("ButtonItem27.Image"), System.Drawing.Image)
        Me.ButtonItem27.ImageFixedSize = New System.Drawing.Size(42, 40)
        Me.ButtonItem27.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.ButtonItem27.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Center
        Me.ButtonItem27.Name = "ButtonItem27"
        Me.ButtonItem27.SubItemsExpandWidth = 50
        Me.ButtonItem27.Text = "   Sinc Server / Client Settings"
        'ItemContainer59
        Me.ItemContainer59.BackgroundStyle.Class = ""
        Me.ItemContainer59.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer59.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Center
        Me.ItemContainer59.Name = "ItemContainer59"
        Me.ItemContainer59.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem25})
        'LabelItem25
        Me.LabelItem25.Name = "LabelItem25"
        Me.LabelItem25.Text = "offLine base options"
        'ItemContainer60
        Me.ItemContainer60.BackgroundStyle.Class = ""
        Me.ItemContainer60.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer60.Name = "ItemContainer60"
        Me.ItemContainer60.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.CheckBoxItem18})
        'CheckBoxItem18
        Me.CheckBoxItem18.Name = "CheckBoxItem18"
        Me.CheckBoxItem18.Text = "periodically reload the base"
        'ItemContainer61
        Me.ItemContainer61.BackgroundStyle.Class = ""
        Me.ItemContainer61.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer61.Name = "ItemContainer61"
        Me.ItemContainer61.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem26, Me.TextBoxItem6, Me.LabelItem27, Me.TextBoxItem7})
        Me.ItemContainer61.Text = "  every "
        'LabelItem26
        Me.LabelItem26.Name = "LabelItem26"
        Me.LabelItem26.Text = " every"
        'TextBoxItem6
        Me.TextBoxItem6.Caption = "TextBoxItem6"
        Me.TextBoxItem6.Enabled = False
        Me.TextBoxItem6.Name = "TextBoxItem6"
        Me.TextBoxItem6.Text = "3"
        Me.TextBoxItem6.TextBoxWidth = 30
        'LabelItem27
        Me.LabelItem27.Name = "LabelItem27"
        Me.LabelItem27.Text = "days / days til reload"
        'TextBoxItem7
        Me.TextBoxItem7.Caption = "TextBoxItem7"
        Me.TextBoxItem7.Name = "TextBoxItem7"
        Me.TextBoxItem7.TextBoxWidth = 30
        'RibbonBar5
        Me.RibbonBar5.AutoOverflowEnabled = True
        Me.RibbonBar5.BackgroundMouseOverStyle.Class = ""
        Me.RibbonBar5.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar5.BackgroundStyle.Class = ""
        Me.RibbonBar5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar5.ContainerControlProcessDialogKey = True
        Me.RibbonBar5.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar5.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer37})
        Me.RibbonBar5.Location = New System.Drawing.Point(148, 0)
        Me.RibbonBar5.MinimumSize = New System.Drawing.Size(125, 0)
        Me.RibbonBar5.Name = "RibbonBar5"
        Me.RibbonBar5.Size = New System.Drawing.Size(145, 298)
        Me.RibbonBar5.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.RibbonBar5.TabIndex = 42
        Me.RibbonBar5.Text = "automation"
        Me.RibbonBar5.TitleStyle.Class = ""
        Me.RibbonBar5.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar5.TitleStyleMouseOver.Class = ""
        Me.RibbonBar5.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        'ItemContainer37
        Me.ItemContainer37.BackgroundStyle.Class = ""
        Me.ItemContainer37.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer37.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer37.MinimumSize = New System.Drawing.Size(120, 0)
        Me.ItemContainer37.Name = "ItemContainer37"
        Me.ItemContainer37.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer39, Me.ItemContainer38, Me.ItemContainer40, Me.ItemContainer41, Me.ItemContainer43, Me.ItemContainer44, Me.ItemContainer46, Me.ItemContainer47, Me.ItemContainer48})
        'ItemContainer39
        Me.ItemContainer39.BackgroundStyle.Class = ""
        Me.ItemContainer39.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer39.Name = "ItemContainer39"
        Me.ItemContainer39.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.CheckBoxItem7})
        'CheckBoxItem7
        Me.CheckBoxItem7.Name = "CheckBoxItem7"
        Me.CheckBoxItem7.Text = "auto Grabb"
        'ItemContainer38
        Me.ItemContainer38.BackgroundStyle.Class = ""
        Me.ItemContainer38.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer38.Name = "ItemContainer38"
        Me.ItemContainer38.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.CheckBoxItem8})
        'CheckBoxItem8
        Me.CheckBoxItem8.Name = "CheckBoxItem8"
        Me.CheckBoxItem8.Text = "auto Translate"
        'ItemContainer40
        Me.ItemContainer40.BackgroundStyle.Class = ""
        Me.ItemContainer40.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer40.Name = "ItemContainer40"
        Me.ItemContainer40.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.autoInject})
        'autoInject
        Me.autoInject.Name = "autoInject"
        Me.autoInject.Text = "auto Inject"
        'ItemContainer41
        Me.ItemContainer41.BackgroundStyle.Class = ""
        Me.ItemContainer41.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer41.Name = "ItemContainer41"
        Me.ItemContainer41.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer42})
        'ItemContainer42
        Me.ItemContainer42.BackgroundStyle.Class = ""
        Me.ItemContainer42.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer42.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer42.Name = "ItemContainer42"
        Me.ItemContainer42.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.CheckBoxItem10, Me.CheckBoxItem11, Me.CheckBoxItem19})
        'CheckBoxItem10
        Me.CheckBoxItem10.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckBoxItem10.Checked = True
        Me.CheckBoxItem10.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxItem10.Name = "CheckBoxItem10"
        Me.CheckBoxItem10.Text = "Full Window"
        'CheckBoxItem11
        Me.CheckBoxItem11.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckBoxItem11.Enabled = False
        Me.CheckBoxItem11.Name = "CheckBoxItem11"
        Me.CheckBoxItem11.Text = "mini GUI"
        Me.CheckBoxItem11.Tooltip = "only Pro version"
        'CheckBoxItem19
        Me.CheckBoxItem19.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckBoxItem19.Name = "CheckBoxItem19"
        Me.CheckBoxItem19.Text = "Tray Mode"
        'ItemContainer43
        Me.ItemContainer43.BackgroundStyle.Class = ""
        Me.ItemContainer43.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer43.Name = "ItemContainer43"
        Me.ItemContainer43.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.CheckBoxItem9, Me.ComboBoxItem5})
        'CheckBoxItem9
        Me.CheckBoxItem9.Enabled = False
        Me.CheckBoxItem9.Name = "CheckBoxItem9"
        Me.CheckBoxItem9.Tooltip = "only Pro version"
        'ComboBoxItem5
        Me.ComboBoxItem5.Caption = "ComboBoxItem5"
        Me.ComboBoxItem5.ComboWidth = 90
        Me.ComboBoxItem5.DropDownHeight = 106
        Me.ComboBoxItem5.Enabled = False
        Me.ComboBoxItem5.Name = "ComboBoxItem5"
        Me.ComboBoxItem5.Tooltip = "only Pro version"
        'ItemContainer44
        Me.ItemContainer44.BackgroundStyle.Class = ""
        Me.ItemContainer44.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer44.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Center
        Me.ItemContainer44.Name = "ItemContainer44"
        Me.ItemContainer44.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer45})
        'ItemContainer45
        Me.ItemContainer45.BackgroundStyle.Class = ""
        Me.ItemContainer45.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer45.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Center
        Me.ItemContainer45.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer45.Name = "ItemContainer45"
        Me.ItemContainer45.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.CheckBoxItem12, Me.CheckBoxItem13})
        'CheckBoxItem12
        Me.CheckBoxItem12.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckBoxItem12.Enabled = False
        Me.CheckBoxItem12.Name = "CheckBoxItem12"
        Me.CheckBoxItem12.Text = "act as  server"
        Me.CheckBoxItem12.Tooltip = "only Pro version"
        'CheckBoxItem13
        Me.CheckBoxItem13.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckBoxItem13.Enabled = False
        Me.CheckBoxItem13.Name = "CheckBoxItem13"
        Me.CheckBoxItem13.Text = "act as client"
        Me.CheckBoxItem13.Tooltip = "only Pro version"
        'ItemContainer46
        Me.ItemContainer46.BackgroundStyle.Class = ""
        Me.ItemContainer46.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer46.Name = "ItemContainer46"
        Me.ItemContainer46.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.CheckBoxItem14})
        'CheckBoxItem14
        Me.CheckBoxItem14.Name = "CheckBoxItem14"
        Me.CheckBoxItem14.Text = "LEDS driver"
        'ItemContainer47
        Me.ItemContainer47.BackgroundStyle.Class = ""
        Me.ItemContainer47.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer47.Name = "ItemContainer47"
        Me.ItemContainer47.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.CheckBoxItem15})
        'CheckBoxItem15
        Me.CheckBoxItem15.Name = "CheckBoxItem15"
        Me.CheckBoxItem15.Text = "power Controll"
        'ItemContainer48
        Me.ItemContainer48.BackgroundStyle.Class = ""
        Me.ItemContainer48.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer48.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Center
        Me.ItemContainer48.Name = "ItemContainer48"
        Me.ItemContainer48.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer49})
        'ItemContainer49
        Me.ItemContainer49.BackgroundStyle.Class = ""
        Me.ItemContainer49.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer49.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Center
        Me.ItemContainer49.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer49.Name = "ItemContainer49"
        Me.ItemContainer49.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.CheckBoxItem16, Me.CheckBoxItem17})
        'CheckBoxItem16
        Me.CheckBoxItem16.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckBoxItem16.Name = "CheckBoxItem16"
        Me.CheckBoxItem16.Text = "power off"
        'CheckBoxItem17
        Me.CheckBoxItem17.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckBoxItem17.Name = "CheckBoxItem17"
        Me.CheckBoxItem17.Text = "hibernate"
        'RibbonBar15
        Me.RibbonBar15.AutoOverflowEnabled = True
        Me.RibbonBar15.BackgroundMouseOverStyle.Class = ""
        Me.RibbonBar15.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar15.BackgroundStyle.Class = ""
        Me.RibbonBar15.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar15.ContainerControlProcessDialogKey = True
        Me.RibbonBar15.Controls.Add(Me.XMLfiles)
        Me.RibbonBar15.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar15.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer28})
        Me.RibbonBar15.Location = New System.Drawing.Point(3, 0)
        Me.RibbonBar15.MinimumSize = New System.Drawing.Size(125, 0)
        Me.RibbonBar15.Name = "RibbonBar15"
        Me.RibbonBar15.Size = New System.Drawing.Size(145, 298)
        Me.RibbonBar15.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.RibbonBar15.TabIndex = 41
        Me.RibbonBar15.Text = "translation"
        Me.RibbonBar15.TitleStyle.Class = ""
        Me.RibbonBar15.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar15.TitleStyleMouseOver.Class = ""
        Me.RibbonBar15.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        'XMLfiles
        Me.XMLfiles.BackColor = System.Drawing.Color.AliceBlue
        Me.XMLfiles.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.XMLfiles.FormattingEnabled = True
        Me.XMLfiles.Location = New System.Drawing.Point(4, 158)
        Me.XMLfiles.Name = "XMLfiles"
        Me.XMLfiles.Size = New System.Drawing.Size(135, 77)
        Me.XMLfiles.TabIndex = 19
        'ItemContainer28
        Me.ItemContainer28.BackgroundStyle.Class = ""
        Me.ItemContainer28.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer28.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer28.MinimumSize = New System.Drawing.Size(120, 0)
        Me.ItemContainer28.Name = "ItemContainer28"
        Me.ItemContainer28.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer29, Me.ItemContainer30, Me.ItemContainer32, Me.ItemContainer31, Me.ItemContainer33, Me.ItemContainer34, Me.LabelItem21, Me.ControlContainerItem5, Me.ItemContainer35})
        'ItemContainer29
        Me.ItemContainer29.BackgroundStyle.Class = ""
        Me.ItemContainer29.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer29.Name = "ItemContainer29"
        Me.ItemContainer29.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.dennovi, Me.LabelItem20})
        'dennovi
        Me.dennovi.Caption = "ComboBoxItem5"
        Me.dennovi.DropDownHeight = 106
        Me.dennovi.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Center
        Me.dennovi.Name = "dennovi"
        Me.dennovi.Tooltip = "Pro version 7 days grabbing"
        'LabelItem20
        Me.LabelItem20.Name = "LabelItem20"
        Me.LabelItem20.Text = "days to grabb"
        'ItemContainer30
        Me.ItemContainer30.BackgroundStyle.Class = ""
        Me.ItemContainer30.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer30.Name = "ItemContainer30"
        Me.ItemContainer30.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.onLinetr})
        'onLinetr
        Me.onLinetr.Name = "onLinetr"
        Me.onLinetr.Text = "onLine Translation"
        'ItemContainer32
        Me.ItemContainer32.BackgroundStyle.Class = ""
        Me.ItemContainer32.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer32.Name = "ItemContainer32"
        Me.ItemContainer32.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.locTrans})
        'locTrans
        Me.locTrans.Name = "locTrans"
        Me.locTrans.Text = "local Translation"
        'ItemContainer31
        Me.ItemContainer31.BackgroundStyle.Class = ""
        Me.ItemContainer31.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer31.Name = "ItemContainer31"
        Me.ItemContainer31.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.transDesc})
        Me.ItemContainer31.Text = "remove Descriptions"
        'transDesc
        Me.transDesc.Enabled = False
        Me.transDesc.Name = "transDesc"
        Me.transDesc.Text = "translate Descriptions"
        Me.transDesc.Tooltip = "only Pro version"
        'ItemContainer33
        Me.ItemContainer33.BackgroundStyle.Class = ""
        Me.ItemContainer33.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer33.Name = "ItemContainer33"
        Me.ItemContainer33.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.remDesc})
        'remDesc
        Me.remDesc.Enabled = False
        Me.remDesc.Name = "remDesc"
        Me.remDesc.Text = "remove Descriptions"
        Me.remDesc.Tooltip = "only Pro version"
        'ItemContainer34
        Me.ItemContainer34.BackgroundStyle.Class = ""
        Me.ItemContainer34.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer34.Name = "ItemContainer34"
        Me.ItemContainer34.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.lannG})
        'lannG
        Me.lannG.Caption = "ComboBoxItem5"
        Me.lannG.ComboWidth = 130
        Me.lannG.DropDownHeight = 106
        Me.lannG.Name = "lannG"
        'LabelItem21
        Me.LabelItem21.Name = "LabelItem21"
        Me.LabelItem21.Text = "select data to translate" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "lite version is limited to 4"
        'ControlContainerItem5
        Me.ControlContainerItem5.AllowItemResize = False
        Me.ControlContainerItem5.Control = Me.XMLfiles
        Me.ControlContainerItem5.MenuVisibility = DevComponents.DotNetBar.eMenuVisibility.VisibleAlways
        Me.ControlContainerItem5.Name = "ControlContainerItem5"
        'ItemContainer35
        Me.ItemContainer35.BackgroundStyle.Class = ""
        Me.ItemContainer35.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer35.Name = "ItemContainer35"
        Me.ItemContainer35.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.fixERR})
        'fixERR
        Me.fixERR.Name = "fixERR"
        Me.fixERR.Text = "fix Traslation ERROS"
        'RibbonPanel7
        Me.RibbonPanel7.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.RibbonPanel7.Controls.Add(Me.RibbonBar13)
        Me.RibbonPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel7.Location = New System.Drawing.Point(0, 54)
        Me.RibbonPanel7.Name = "RibbonPanel7"
        Me.RibbonPanel7.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.RibbonPanel7.Size = New System.Drawing.Size(645, 301)
        Me.RibbonPanel7.Style.Class = ""
        Me.RibbonPanel7.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel7.StyleMouseDown.Class = ""
        Me.RibbonPanel7.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel7.StyleMouseOver.Class = ""
        Me.RibbonPanel7.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel7.TabIndex = 8
        Me.RibbonPanel7.Visible = False
        'RibbonBar13
        Me.RibbonBar13.AutoOverflowEnabled = True
        Me.RibbonBar13.BackgroundMouseOverStyle.Class = ""
        Me.RibbonBar13.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar13.BackgroundStyle.Class = ""
        Me.RibbonBar13.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar13.ContainerControlProcessDialogKey = True
        Me.RibbonBar13.Controls.Add(Me.tempBOX)
        Me.RibbonBar13.Controls.Add(Me.logoBox)
        Me.RibbonBar13.Controls.Add(Me.chGridd)
        Me.RibbonBar13.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar13.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer18, Me.ItemContainer20, Me.ItemContainer21, Me.ItemContainer19, Me.ItemContainer12, Me.ItemContainer22})
        Me.RibbonBar13.Location = New System.Drawing.Point(3, 0)
        Me.RibbonBar13.MinimumSize = New System.Drawing.Size(638, 0)
        Me.RibbonBar13.Name = "RibbonBar13"
        Me.RibbonBar13.Size = New System.Drawing.Size(638, 298)
        Me.RibbonBar13.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.RibbonBar13.TabIndex = 5
        Me.RibbonBar13.Text = "edit Channels"
        Me.RibbonBar13.TitleStyle.Class = ""
        Me.RibbonBar13.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar13.TitleStyleMouseOver.Class = ""
        Me.RibbonBar13.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        'tempBOX
        Me.tempBOX.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tempBOX.Location = New System.Drawing.Point(217, 227)
        Me.tempBOX.Name = "tempBOX"
        Me.tempBOX.Size = New System.Drawing.Size(77, 13)
        Me.tempBOX.TabIndex = 10001
        Me.tempBOX.Visible = False
        'logoBox
        Me.logoBox.BackColor = System.Drawing.Color.Transparent
        Me.logoBox.ErrorImage = CType(resources.GetObject("logoBox.ErrorImage"), System.Drawing.Image)
        Me.logoBox.Image = CType(resources.GetObject("logoBox.Image"), System.Drawing.Image)
        Me.logoBox.InitialImage = CType(resources.GetObject("logoBox.InitialImage"), System.Drawing.Image)
        Me.logoBox.Location = New System.Drawing.Point(107, 225)
        Me.logoBox.Name = "logoBox"
        Me.logoBox.Size = New System.Drawing.Size(101, 40)
        Me.logoBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.logoBox.TabIndex = 10000
        Me.logoBox.TabStop = False
        Me.logoBox.Visible = False
        'chGridd
        Me.chGridd.AutoGenerateColumns = False
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.chGridd.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.chGridd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.chGridd.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.ChannelDataGridViewTextBoxColumn, Me.ChannelIDDataGridViewTextBoxColumn, Me.HDTVDataGridViewCheckBoxColumn, Me.LogoDataGridViewTextBoxColumn, Me.CATDataGridViewTextBoxColumn})
        Me.chGridd.DataSource = Me.CHBindingSource5
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.chGridd.DefaultCellStyle = DataGridViewCellStyle14
        Me.chGridd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chGridd.GridColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.chGridd.Location = New System.Drawing.Point(0, 0)
        Me.chGridd.MaximumSize = New System.Drawing.Size(633, 200)
        Me.chGridd.MinimumSize = New System.Drawing.Size(0, 10)
        Me.chGridd.Name = "chGridd"
        Me.chGridd.RowHeadersVisible = False
        Me.chGridd.RowHeadersWidth = 20
        Me.chGridd.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.chGridd.Size = New System.Drawing.Size(633, 200)
        Me.chGridd.TabIndex = 14
        'DataGridViewTextBoxColumn1
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "No"
        Me.DataGridViewTextBoxColumn1.Frozen = True
        Me.DataGridViewTextBoxColumn1.HeaderText = "No"
        Me.DataGridViewTextBoxColumn1.MaxInputLength = 4
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 30
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.Width = 30
        'ChannelDataGridViewTextBoxColumn
        Me.ChannelDataGridViewTextBoxColumn.DataPropertyName = "Channel"
        Me.ChannelDataGridViewTextBoxColumn.Frozen = True
        Me.ChannelDataGridViewTextBoxColumn.HeaderText = "Channel"
        Me.ChannelDataGridViewTextBoxColumn.MinimumWidth = 150
        Me.ChannelDataGridViewTextBoxColumn.Name = "ChannelDataGridViewTextBoxColumn"
        Me.ChannelDataGridViewTextBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ChannelDataGridViewTextBoxColumn.Width = 150
        'ChannelIDDataGridViewTextBoxColumn
        Me.ChannelIDDataGridViewTextBoxColumn.DataPropertyName = "Channel ID"
        Me.ChannelIDDataGridViewTextBoxColumn.HeaderText = "Channel ID"
        Me.ChannelIDDataGridViewTextBoxColumn.MinimumWidth = 185
        Me.ChannelIDDataGridViewTextBoxColumn.Name = "ChannelIDDataGridViewTextBoxColumn"
        Me.ChannelIDDataGridViewTextBoxColumn.Width = 185
        'HDTVDataGridViewCheckBoxColumn
        Me.HDTVDataGridViewCheckBoxColumn.DataPropertyName = "HDTV"
        Me.HDTVDataGridViewCheckBoxColumn.HeaderText = "HDTV"
        Me.HDTVDataGridViewCheckBoxColumn.MinimumWidth = 50
        Me.HDTVDataGridViewCheckBoxColumn.Name = "HDTVDataGridViewCheckBoxColumn"
        Me.HDTVDataGridViewCheckBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.HDTVDataGridViewCheckBoxColumn.Width = 50
        'LogoDataGridViewTextBoxColumn
        Me.LogoDataGridViewTextBoxColumn.DataPropertyName = "logo"
        Me.LogoDataGridViewTextBoxColumn.HeaderText = "logo"
        Me.LogoDataGridViewTextBoxColumn.Name = "LogoDataGridViewTextBoxColumn"
        'CATDataGridViewTextBoxColumn
        Me.CATDataGridViewTextBoxColumn.DataPropertyName = "CAT"
        Me.CATDataGridViewTextBoxColumn.HeaderText = "CAT"
        Me.CATDataGridViewTextBoxColumn.MinimumWidth = 100
        Me.CATDataGridViewTextBoxColumn.Name = "CATDataGridViewTextBoxColumn"
        Me.CATDataGridViewTextBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        'CHBindingSource5
        Me.CHBindingSource5.DataMember = "CH"
        Me.CHBindingSource5.DataSource = Me.ChannelsDataSet2
        'ChannelsDataSet2
        Me.ChannelsDataSet2.DataSetName = "ChannelsDataSet"
        Me.ChannelsDataSet2.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        'ItemContainer18
        Me.ItemContainer18.BackgroundStyle.Class = ""
        Me.ItemContainer18.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer18.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer18.Name = "ItemContainer18"
        Me.ItemContainer18.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem5, Me.LabelItem9, Me.LabelItem11, Me.LabelItem12, Me.CheckBoxItem6})
        'LabelItem5
        Me.LabelItem5.Font = New System.Drawing.Font("Microsoft Sans Serif", 135.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.LabelItem5.Height = 300
        Me.LabelItem5.Name = "LabelItem5"
        Me.LabelItem5.Stretch = True
        Me.LabelItem5.Text = "L"
        'LabelItem9
        Me.LabelItem9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.LabelItem9.Name = "LabelItem9"
        Me.LabelItem9.Text = "Channel Info"
        'LabelItem11
        Me.LabelItem11.Name = "LabelItem11"
        Me.LabelItem11.Stretch = True
        Me.LabelItem11.Width = 100
        'LabelItem12
        Me.LabelItem12.Name = "LabelItem12"
        Me.LabelItem12.Stretch = True
        Me.LabelItem12.Width = 100
        'CheckBoxItem6
        Me.CheckBoxItem6.Enabled = False
        Me.CheckBoxItem6.Name = "CheckBoxItem6"
        Me.CheckBoxItem6.Text = "HDTV"
        'ItemContainer20
        Me.ItemContainer20.BackgroundStyle.Class = ""
        Me.ItemContainer20.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer20.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer20.Name = "ItemContainer20"
        Me.ItemContainer20.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem6, Me.LabelItem10, Me.LabelItem13})
        'LabelItem6
        Me.LabelItem6.Font = New System.Drawing.Font("Microsoft Sans Serif", 135.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.LabelItem6.Height = 300
        Me.LabelItem6.Name = "LabelItem6"
        Me.LabelItem6.Stretch = True
        Me.LabelItem6.Text = "L"
        'LabelItem10
        Me.LabelItem10.Name = "LabelItem10"
        Me.LabelItem10.Visible = False
        'LabelItem13
        Me.LabelItem13.Name = "LabelItem13"
        Me.LabelItem13.Visible = False
        'ItemContainer21
        Me.ItemContainer21.BackgroundStyle.Class = ""
        Me.ItemContainer21.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer21.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer21.Name = "ItemContainer21"
        Me.ItemContainer21.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem7, Me.LabelItem14, Me.ComboBoxItem3, Me.ButtonItem20})
        'LabelItem7
        Me.LabelItem7.Font = New System.Drawing.Font("Microsoft Sans Serif", 135.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.LabelItem7.Height = 300
        Me.LabelItem7.Name = "LabelItem7"
        Me.LabelItem7.Stretch = True
        Me.LabelItem7.Text = "L"
        'LabelItem14
        Me.LabelItem14.Name = "LabelItem14"
        'ComboBoxItem3
        Me.ComboBoxItem3.Caption = "ComboBoxItem3"
        Me.ComboBoxItem3.DropDownHeight = 106
        Me.ComboBoxItem3.Items.AddRange(New Object() {Me.ComboItem20, Me.ComboItem15, Me.ComboItem16, Me.ComboItem17, Me.ComboItem18, Me.ComboItem19})
        Me.ComboBoxItem3.Name = "ComboBoxItem3"
        'ComboItem15
        Me.ComboItem15.BackColor = System.Drawing.Color.Orchid
        Me.ComboItem15.ForeColor = System.Drawing.Color.White
        Me.ComboItem15.Text = "Movies"
        'ComboItem16
        Me.ComboItem16.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ComboItem16.Text = "Family/Kids"
        'ComboItem17
        Me.ComboItem17.BackColor = System.Drawing.Color.DarkBlue
        Me.ComboItem17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboItem17.Text = "Sport"
        'ComboItem18
        Me.ComboItem18.BackColor = System.Drawing.Color.MediumAquamarine
        Me.ComboItem18.Text = "News"
        'ComboItem19
        Me.ComboItem19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ComboItem19.Text = "Special"
        'ButtonItem20
        Me.ButtonItem20.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem20.Image = CType(resources.GetObject("ButtonItem20.Image"), System.Drawing.Image)
        Me.ButtonItem20.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.ButtonItem20.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Center
        Me.ButtonItem20.Name = "ButtonItem20"
        Me.ButtonItem20.Text = "             update"
        'ItemContainer19
        Me.ItemContainer19.BackgroundStyle.Class = ""
        Me.ItemContainer19.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer19.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer19.Name = "ItemContainer19"
        Me.ItemContainer19.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.labelspace, Me.ButtonItem16})
        'labelspace
        Me.labelspace.Font = New System.Drawing.Font("Microsoft Sans Serif", 135.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.labelspace.Height = 300
        Me.labelspace.Name = "labelspace"
        Me.labelspace.Stretch = True
        Me.labelspace.Text = "L"
        'ButtonItem16
        Me.ButtonItem16.Image = CType(resources.GetObject("ButtonItem16.Image"), System.Drawing.Image)
        Me.ButtonItem16.ImageFixedSize = New System.Drawing.Size(36, 36)
        Me.ButtonItem16.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem16.Name = "ButtonItem16"
        Me.ButtonItem16.Text = "update Channels"
        'ItemContainer12
        Me.ItemContainer12.BackgroundStyle.Class = ""
        Me.ItemContainer12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer12.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer12.Name = "ItemContainer12"
        Me.ItemContainer12.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem3, Me.ButtonItem17})
        'LabelItem3
        Me.LabelItem3.Font = New System.Drawing.Font("Microsoft Sans Serif", 135.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.LabelItem3.Height = 300
        Me.LabelItem3.Name = "LabelItem3"
        Me.LabelItem3.Stretch = True
        Me.LabelItem3.Text = "L"
        'ButtonItem17
        Me.ButtonItem17.Image = CType(resources.GetObject("ButtonItem17.Image"), System.Drawing.Image)
        Me.ButtonItem17.ImageFixedSize = New System.Drawing.Size(36, 36)
        Me.ButtonItem17.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem17.Name = "ButtonItem17"
        Me.ButtonItem17.Text = "celar Channels"
        'ItemContainer22
        Me.ItemContainer22.BackgroundStyle.Class = ""
        Me.ItemContainer22.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer22.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer22.Name = "ItemContainer22"
        Me.ItemContainer22.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem8, Me.ButtonItem24})
        'LabelItem8
        Me.LabelItem8.Font = New System.Drawing.Font("Microsoft Sans Serif", 135.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.LabelItem8.Height = 300
        Me.LabelItem8.Name = "LabelItem8"
        Me.LabelItem8.Stretch = True
        Me.LabelItem8.Text = "L"
        'ButtonItem24
        Me.ButtonItem24.Image = CType(resources.GetObject("ButtonItem24.Image"), System.Drawing.Image)
        Me.ButtonItem24.ImageFixedSize = New System.Drawing.Size(36, 36)
        Me.ButtonItem24.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem24.Name = "ButtonItem24"
        Me.ButtonItem24.Text = "save Changes"
        'RibbonPanel2
        Me.RibbonPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.RibbonPanel2.Controls.Add(Me.RibbonBar4)
        Me.RibbonPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel2.Location = New System.Drawing.Point(0, 54)
        Me.RibbonPanel2.Name = "RibbonPanel2"
        Me.RibbonPanel2.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.RibbonPanel2.Size = New System.Drawing.Size(645, 301)
        Me.RibbonPanel2.Style.Class = ""
        Me.RibbonPanel2.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel2.StyleMouseDown.Class = ""
        Me.RibbonPanel2.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel2.StyleMouseOver.Class = ""
        Me.RibbonPanel2.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel2.TabIndex = 4
        Me.RibbonPanel2.Visible = False
        'RibbonBar4
        Me.RibbonBar4.AutoOverflowEnabled = True
        Me.RibbonBar4.BackgroundMouseOverStyle.Class = ""
        Me.RibbonBar4.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar4.BackgroundStyle.Class = ""
        Me.RibbonBar4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar4.ContainerControlProcessDialogKey = True
        Me.RibbonBar4.Controls.Add(Me.TextBox11)
        Me.RibbonBar4.Controls.Add(Me.modeHDD)
        Me.RibbonBar4.Controls.Add(Me.modeUSB)
        Me.RibbonBar4.Controls.Add(Me.imgCMD)
        Me.RibbonBar4.Controls.Add(Me.imgCopy)
        Me.RibbonBar4.Controls.Add(Me.imgS)
        Me.RibbonBar4.Controls.Add(Me.imgB)
        Me.RibbonBar4.Controls.Add(Me.imgG)
        Me.RibbonBar4.Controls.Add(Me.TextBox10)
        Me.RibbonBar4.Controls.Add(Me.TextBox9)
    End Sub
End Class

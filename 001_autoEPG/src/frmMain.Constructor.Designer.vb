Partial Class frmMain
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    Friend WithEvents StyleManager1 As DevComponents.DotNetBar.StyleManager
Private WithEvents buttonChangeStyle As DevComponents.DotNetBar.ButtonItem
Private WithEvents ButtonStyleOffice2010Blue As DevComponents.DotNetBar.ButtonItem
Private WithEvents ButtonItem54 As DevComponents.DotNetBar.ButtonItem
Private WithEvents ButtonStyleOffice2010Black As DevComponents.DotNetBar.ButtonItem
Private WithEvents ButtonItem55 As DevComponents.DotNetBar.ButtonItem
Private WithEvents buttonStyleOffice2007Blue As DevComponents.DotNetBar.ButtonItem
Private WithEvents buttonStyleOffice2007Black As DevComponents.DotNetBar.ButtonItem
Private WithEvents buttonStyleOffice2007Silver As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ItemContainer71 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents CPU_7 As DevComponents.DotNetBar.CheckBoxItem
    Friend WithEvents CPU_8 As DevComponents.DotNetBar.CheckBoxItem
    Friend WithEvents CheckBoxItem20 As DevComponents.DotNetBar.CheckBoxItem
    Friend WithEvents RibbonBar7 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents ItemContainer7 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ItemContainer8 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents LabelItem33 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents ItemContainer36 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ButtonItem10 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ItemContainer72 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents LabelItem34 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents RibbonBar17 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents ItemContainer77 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ItemContainer80 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ItemContainer81 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ItemContainer79 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ItemContainer78 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents LabelItem15 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents ItemContainer82 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents txtDescSearch As DevComponents.DotNetBar.TextBoxItem
    Private WithEvents ItemContainer73 As DevComponents.DotNetBar.ItemContainer
    Private WithEvents ItemContainer74 As DevComponents.DotNetBar.ItemContainer
    Private WithEvents backgroundWorker1 As System.ComponentModel.BackgroundWorker
    Private WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Public WithEvents cboChannel As System.Windows.Forms.ComboBox
    Private WithEvents cboDay As System.Windows.Forms.ComboBox
    Friend WithEvents lvw1 As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents lwhelp As System.Windows.Forms.ListView
    Friend WithEvents DataGridViewTextBoxColumn2 As DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents columnHeader4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

    Public Sub New()
        strFileNameOnly = ""
        FileToLoad = ""
        strCurrentFile = ""
        m_ColorSelected = False
        m_BaseColorScheme = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Blue
        InitializeComponent()
    End Sub

    Public Sub StartDetection()
        Dim query As String = "SELECT * FROM __InstanceOperationEvent WITHIN 10 WHERE TargetInstance ISA ""Win32_DiskDrive"""
        m_MediaConnectWatcher = New System.Management.ManagementEventWatcher(query)
        m_MediaConnectWatcher.Start()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents imageList1 As System.Windows.Forms.ImageList
    Private WithEvents barStatus As DevComponents.DotNetBar.Bar
    Friend WithEvents ribbonControl1 As DevComponents.DotNetBar.RibbonControl
    Private WithEvents ribbonPanel1 As DevComponents.DotNetBar.RibbonPanel
    Private WithEvents ribbonBar1 As DevComponents.DotNetBar.RibbonBar
    Private WithEvents buttonNew As DevComponents.DotNetBar.ButtonItem
    Private WithEvents buttonSave As DevComponents.DotNetBar.ButtonItem
    Private WithEvents z As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ribbonTabItem1 As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents RibbonTabItemGroup1 As DevComponents.DotNetBar.RibbonTabItemGroup
    Friend WithEvents ComboItem1 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem2 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem3 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem4 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem5 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem6 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem7 As DevComponents.Editors.ComboItem
    Friend WithEvents QatCustomizeItem1 As DevComponents.DotNetBar.QatCustomizeItem
End Class

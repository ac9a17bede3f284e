Partial Class frmMain
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    Private WithEvents buttonItem47 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents buttonItem48 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents buttonItem49 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem18 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem19 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem21 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents lista As System.Windows.Forms.CheckedListBox
    Private WithEvents RibbonBar2 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents preConfig As System.Windows.Forms.ListBox
    Friend WithEvents config As System.Windows.Forms.CheckedListBox
    Private WithEvents RibbonBar3 As DevComponents.DotNetBar.RibbonBar
    Private WithEvents ItemContainer1 As DevComponents.DotNetBar.ItemContainer
    Private WithEvents ButtonItem2 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem3 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem4 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem5 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonPanel2 As DevComponents.DotNetBar.RibbonPanel
    Private WithEvents RibbonTabItem2 As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents RibbonPanel4 As DevComponents.DotNetBar.RibbonPanel
    Private WithEvents RibbonTabItem4 As DevComponents.DotNetBar.RibbonTabItem
End Class

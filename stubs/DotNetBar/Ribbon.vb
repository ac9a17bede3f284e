' Stand-in for DevComponents DotNetBar: the ribbon form, the ribbon with its tabs and panels, the
' ribbon bars and the status bar, laid out with plain Windows Forms controls.
Namespace DevComponents.DotNetBar

    ''' <summary>A form whose ribbon buttons answer their keyboard shortcuts.</summary>
    Public Class Office2007RibbonForm
        Inherits Form

        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
            For Each item As BaseItem In ItemHost.ItemsOf(Me)
                Dim button As ButtonItem = TryCast(item, ButtonItem)
                If button IsNot Nothing AndAlso button.Shortcuts.Contains(CType(keyData, eShortcut)) Then
                    button.PerformClick()
                    Return True
                End If
            Next
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function
    End Class

    ''' <summary>A control that shows a list of items in a row at its top left.</summary>
    Public Class ItemHost
        Inherits ContainerControl
        Implements ISupportInitialize

        Protected ReadOnly Row As New FlowLayoutPanel With {.AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink, .WrapContents = False, .Location = New Point(2, 2)}

        Public ReadOnly Property Items As SubItemsCollection
        Public ReadOnly Property BackgroundStyle As New ElementStyle()
        Public Property Style As eDotNetBarStyle
        Public Property AntiAlias As Boolean

        Public Sub New()
            Items = New SubItemsCollection(AddressOf OnItemsChanged)
            Controls.Add(Row)
        End Sub

        Protected Overridable Sub OnItemsChanged()
            ShowItems(Row, Items)
        End Sub

        ''' <summary>The row shows the items' controls, in their order.</summary>
        Protected Shared Sub ShowItems(row As FlowLayoutPanel, items As IEnumerable(Of BaseItem))
            row.Controls.Clear()
            For Each item As BaseItem In items
                row.Controls.Add(item.HostControl)
            Next
        End Sub

        ''' <summary>The items this host shows.</summary>
        Protected Overridable Function ShownItems() As IEnumerable(Of BaseItem)
            Return Items
        End Function

        ''' <summary>Every item shown by the item hosts inside a control.</summary>
        Public Shared Iterator Function ItemsOf(parent As Control) As IEnumerable(Of BaseItem)
            For Each child As Control In parent.Controls
                Dim host As ItemHost = TryCast(child, ItemHost)
                If host IsNot Nothing Then
                    For Each item As BaseItem In host.ShownItems()
                        For Each inner As BaseItem In item.AllItems()
                            Yield inner
                        Next
                    Next
                End If
                For Each inner As BaseItem In ItemsOf(child)
                    Yield inner
                Next
            Next
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A group of items with its title below them.</summary>
    Public Class RibbonBar
        Inherits ItemHost

        Private ReadOnly m_Title As New Label With {.Dock = DockStyle.Bottom, .Height = 16, .TextAlign = ContentAlignment.MiddleCenter}

        Public ReadOnly Property TitleStyle As New ElementStyle()
        Public ReadOnly Property TitleStyleMouseOver As New ElementStyle()
        Public ReadOnly Property BackgroundMouseOverStyle As New ElementStyle()
        ''' <summary>
        ''' This and the next four properties are only stored. The bar never collapses its items
        ''' when it is too narrow and never shows a dialog launcher button, which DotNetBar's ribbon
        ''' bar does when these are set.
        ''' </summary>
        Public Property AutoOverflowEnabled As Boolean
        Public Property AutoSizeItems As Boolean
        Public Property ContainerControlProcessDialogKey As Boolean
        Public Property DialogLauncherVisible As Boolean
        Public Property MaximumOverflowTextLength As Integer

        Public Sub New()
            Controls.Add(m_Title)
            BorderStyleLine()
        End Sub

        Private Sub BorderStyleLine()
            AddHandler Paint, Sub(s, e) ControlPaint.DrawBorder(e.Graphics, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid)
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            m_Title.Text = Text
        End Sub
    End Class

    ''' <summary>The status bar: its items in a row along the bottom of the form.</summary>
    Public Class Bar
        Inherits ItemHost

        Public Property BarType As eBarType
        Public Property GrabHandleStyle As eGrabHandleStyle
        Public Property ItemSpacing As Integer
        Public Property Stretch As Boolean
    End Class

    Public Class RibbonPanel
        Inherits Panel

        Public Property ColorSchemeStyle As eDotNetBarStyle
        Public ReadOnly Property Style As New ElementStyle()
        Public ReadOnly Property StyleMouseDown As New ElementStyle()
        Public ReadOnly Property StyleMouseOver As New ElementStyle()
    End Class

    ''' <summary>A tab of the ribbon: selecting it shows its panel.</summary>
    Public Class RibbonTabItem
        Inherits BaseItem

        Private m_Checked As Boolean
        Friend Owner As RibbonControl

        Public Property Panel As RibbonPanel

        Public Property Checked As Boolean
            Get
                Return m_Checked
            End Get
            Set(value As Boolean)
                m_Checked = value
                DirectCast(HostControl, RadioButton).Checked = value
                If value AndAlso Owner IsNot Nothing Then Owner.ShowTab(Me)
            End Set
        End Property

        Public Sub [Select]()
            Checked = True
        End Sub

        Protected Overrides Function CreateHostControl() As Control
            Dim tab As New RadioButton With {.Appearance = Appearance.Button, .AutoCheck = False, .AutoSize = True}
            AddHandler tab.Click, Sub()
                                      [Select]()
                                      RaiseClick()
                                  End Sub
            Return tab
        End Function
    End Class

    Public Class RibbonTabItemGroup
        Inherits BaseItem

        Public Property Color As eRibbonTabGroupColor
        Public Property GroupTitle As String
        Public ReadOnly Property Style As New ElementStyle()

        Protected Overrides Function CreateHostControl() As Control
            Return New Panel With {.Size = Size.Empty, .Visible = False}
        End Function
    End Class

    Public Class RibbonSystemText
        Public Property MaximizeRibbonText As String
        Public Property MinimizeRibbonText As String
        Public Property QatAddItemText As String
        Public Property QatCustomizeMenuLabel As String
        Public Property QatCustomizeText As String
        Public Property QatDialogAddButton As String
        Public Property QatDialogCancelButton As String
        Public Property QatDialogCaption As String
        Public Property QatDialogCategoriesLabel As String
        Public Property QatDialogOkButton As String
        Public Property QatDialogPlacementCheckbox As String
        Public Property QatDialogRemoveButton As String
        Public Property QatPlaceAboveRibbonText As String
        Public Property QatPlaceBelowRibbonText As String
        Public Property QatRemoveItemText As String
    End Class

    ''' <summary>
    ''' A strip at the top: the quick access toolbar in its first row, its items (the tabs first) in
    ''' the second; below it the panel of the selected tab.
    ''' </summary>
    Public Class RibbonControl
        Inherits ItemHost

        Private Const RowHeight As Integer = 28
        Private Const StripHeight As Integer = 2 * RowHeight
        Private ReadOnly QuickRow As New FlowLayoutPanel With {.AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink, .WrapContents = False, .Location = New Point(2, 2)}
        Private m_ColorTable As Rendering.eOffice2007ColorScheme
        Private m_TitleText As String

        Public ReadOnly Property QuickToolbarItems As New SubItemsCollection(Sub() ShowItems(QuickRow, QuickToolbarItems))
        ''' <summary>
        ''' Tab groups are kept, but changing them does nothing, and a group's host control is an
        ''' empty hidden panel, so no group title is ever drawn. DotNetBar draws each tab group's
        ''' title above its tabs.
        ''' </summary>
        Public ReadOnly Property TabGroups As New SubItemsCollection(Sub() Return)
        Public ReadOnly Property SystemText As New RibbonSystemText()
        Public Property AutoExpand As Boolean
        Public Property CaptionVisible As Boolean
        Public Property MdiSystemItemVisible As Boolean
        Public Property QatLayout As String
        Public Property TabGroupHeight As Integer
        Public Property TabGroupsVisible As Boolean

        ''' <summary>The title shows as the caption of the form.</summary>
        Public Property TitleText As String
            Get
                Return m_TitleText
            End Get
            Set(value As String)
                m_TitleText = value
                If FindForm() IsNot Nothing Then FindForm().Text = value
            End Set
        End Property

        Public Property Office2007ColorTable As Rendering.eOffice2007ColorScheme
            Get
                Return m_ColorTable
            End Get
            Set(value As Rendering.eOffice2007ColorScheme)
                m_ColorTable = value
                Dim target As Control = If(FindForm(), CType(Me, Control))
                StyleManager.Paint(target, Rendering.SchemeColor(value), Rendering.SchemeColor(value))
            End Set
        End Property

        Public Sub New()
            Row.Location = New Point(2, 2 + RowHeight)
            Controls.Add(QuickRow)
        End Sub

        ''' <summary>The quick access toolbar's items answer their shortcuts as the others do.</summary>
        Protected Overrides Function ShownItems() As IEnumerable(Of BaseItem)
            Return Items.Concat(QuickToolbarItems)
        End Function

        Protected Overrides Sub OnParentChanged(e As EventArgs)
            MyBase.OnParentChanged(e)
            If m_TitleText IsNot Nothing AndAlso FindForm() IsNot Nothing Then FindForm().Text = m_TitleText
        End Sub

        Protected Overrides Sub OnItemsChanged()
            MyBase.OnItemsChanged()
            For Each tab As RibbonTabItem In Tabs()
                tab.Owner = Me
                If tab.Checked Then ShowTab(tab)
            Next
        End Sub

        Private Iterator Function Tabs() As IEnumerable(Of RibbonTabItem)
            For Each item As BaseItem In Items
                If TypeOf item Is RibbonTabItem Then Yield DirectCast(item, RibbonTabItem)
            Next
        End Function

        Friend Sub ShowTab(selected As RibbonTabItem)
            For Each tab As RibbonTabItem In Tabs()
                If tab IsNot selected Then tab.Checked = False
            Next
            For Each tab As RibbonTabItem In Tabs()
                If tab.Panel IsNot Nothing Then tab.Panel.Visible = tab Is selected
            Next
            PerformLayout()
        End Sub

        ''' <summary>The selected tab, or Nothing.</summary>
        Public ReadOnly Property SelectedRibbonTabItem As RibbonTabItem
            Get
                Return Tabs().FirstOrDefault(Function(t) t.Checked)
            End Get
        End Property

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            For Each c As Control In Controls
                If TypeOf c Is RibbonPanel Then
                    c.Dock = DockStyle.None
                    c.Bounds = New Rectangle(0, StripHeight, ClientSize.Width, Math.Max(0, ClientSize.Height - StripHeight))
                End If
            Next
        End Sub

        Friend Shared Iterator Function PanelsOf(parent As Control) As IEnumerable(Of RibbonPanel)
            For Each child As Control In parent.Controls
                If TypeOf child Is RibbonPanel Then Yield DirectCast(child, RibbonPanel)
                For Each inner As RibbonPanel In PanelsOf(child)
                    Yield inner
                Next
            Next
        End Function
    End Class
End Namespace

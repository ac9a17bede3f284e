' Stand-in for DevComponents DotNetBar: the ribbon items. Each item shows itself as a real Windows
' Forms control and raises the events that the program handles.
Imports System.Collections.ObjectModel

Namespace DevComponents.DotNetBar

    ''' <summary>A list of items that tells its owner when it changes, so the owner lays them out again.</summary>
    Public Class SubItemsCollection
        Inherits Collection(Of BaseItem)

        Private ReadOnly m_Changed As Action

        Public Sub New(changed As Action)
            m_Changed = changed
        End Sub

        Public Sub AddRange(items As BaseItem())
            For Each item As BaseItem In items
                Add(item)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As BaseItem)
            MyBase.InsertItem(index, item)
            item.Siblings = Me
            m_Changed()
        End Sub
    End Class

    ''' <summary>
    ''' Each item here is shown by a Windows Forms control of its own, made on first use. A
    ''' DotNetBar item is not a control: its container draws it and uses ItemAlignment, Stretch and
    ''' BeginGroup for placement and group separators. Here those values are only stored.
    ''' </summary>
    Public MustInherit Class BaseItem
        Inherits Component

        Public Event Click As EventHandler
        Public Event MouseDown As MouseEventHandler

        Private m_Control As Control
        Private m_Text As String = ""
        Private m_Visible As Boolean = True
        Private m_Enabled As Boolean = True
        Private m_Tooltip As String
        Private ReadOnly m_Tip As New ToolTip()

        Public Property Name As String
        Friend Property Siblings As SubItemsCollection
        Public Property ItemAlignment As eItemAlignment
        Public Property Stretch As Boolean
        Public Property BeginGroup As Boolean
        Public ReadOnly Property SubItems As SubItemsCollection

        Protected Sub New()
            SubItems = New SubItemsCollection(AddressOf OnSubItemsChanged)
        End Sub

        ''' <summary>The control that shows this item, made once.</summary>
        Public ReadOnly Property HostControl As Control
            Get
                If m_Control Is Nothing Then
                    m_Control = CreateHostControl()
                    m_Control.Text = m_Text
                    m_Control.Visible = m_Visible
                    m_Control.Enabled = m_Enabled
                    AddHandler m_Control.MouseDown, Sub(s, e) RaiseEvent MouseDown(Me, e)
                End If
                Return m_Control
            End Get
        End Property

        Protected MustOverride Function CreateHostControl() As Control

        Protected Overridable Sub OnSubItemsChanged()
        End Sub

        Public Overridable Property Text As String
            Get
                Return m_Text
            End Get
            Set(value As String)
                m_Text = If(value, "")
                HostControl.Text = m_Text
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return m_Visible
            End Get
            Set(value As Boolean)
                m_Visible = value
                HostControl.Visible = value
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return m_Enabled
            End Get
            Set(value As Boolean)
                m_Enabled = value
                HostControl.Enabled = value
            End Set
        End Property

        Public Property Tooltip As String
            Get
                Return m_Tooltip
            End Get
            Set(value As String)
                m_Tooltip = value
                m_Tip.SetToolTip(HostControl, value)
            End Set
        End Property

        Protected Sub RaiseClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Clicks the item as the user would.</summary>
        Public Overridable Sub PerformClick()
            If m_Enabled Then RaiseClick()
        End Sub

        ''' <summary>This item and all the items below it.</summary>
        Public Iterator Function AllItems() As IEnumerable(Of BaseItem)
            Yield Me
            For Each item As BaseItem In SubItems
                For Each inner As BaseItem In item.AllItems()
                    Yield inner
                Next
            Next
        End Function
    End Class

    ''' <summary>Lays its sub-items out in a row, or in a column when vertical.</summary>
    Public Class ItemContainer
        Inherits BaseItem

        Private m_Orientation As eOrientation

        Public ReadOnly Property BackgroundStyle As New ElementStyle()
        Public Property HorizontalItemAlignment As eHorizontalItemsAlignment
        Public Property MinimumSize As Size
        ''' <summary>
        ''' MultiLine has no effect here because the panel never wraps, whereas a horizontal
        ''' DotNetBar container with MultiLine set moves items that do not fit onto a new line.
        ''' </summary>
        Public Property MultiLine As Boolean
        Public Property ResizeItemsToFit As Boolean = True

        Public Property LayoutOrientation As eOrientation
            Get
                Return m_Orientation
            End Get
            Set(value As eOrientation)
                m_Orientation = value
                Panel.FlowDirection = If(value = eOrientation.Vertical, FlowDirection.TopDown, FlowDirection.LeftToRight)
            End Set
        End Property

        Private ReadOnly Property Panel As FlowLayoutPanel
            Get
                Return DirectCast(HostControl, FlowLayoutPanel)
            End Get
        End Property

        Protected Overrides Function CreateHostControl() As Control
            Return New FlowLayoutPanel With {.AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink, .WrapContents = False, .Margin = New Padding(0)}
        End Function

        Protected Overrides Sub OnSubItemsChanged()
            Panel.Controls.Clear()
            For Each item As BaseItem In SubItems
                Panel.Controls.Add(item.HostControl)
            Next
        End Sub
    End Class

    Public Class ButtonItem
        Inherits BaseItem
        Implements ICommandSource

        Private m_Image As Image
        Private m_Checked As Boolean

        Public Property ButtonStyle As eButtonStyle
        Public Property ColorTable As eButtonColor
        Public Property CommandParameter As Object Implements ICommandSource.CommandParameter
        Public Property CustomColorName As String
        Public Property FixedSize As Size
        Public Property Icon As Icon
        Public Property ImageFixedSize As Size
        Public Property ImagePosition As eImagePosition
        ''' <summary>
        ''' OptionGroup is only stored, so checking one button leaves the other buttons of its group
        ''' checked, whereas DotNetBar unchecks them.
        ''' </summary>
        Public Property OptionGroup As String
        Public Property RibbonWordWrap As Boolean = True
        Public Property SubItemsExpandWidth As Integer
        Public Property AutoExpandOnClick As Boolean
        Public ReadOnly Property Shortcuts As New List(Of eShortcut)

        Public Property Image As Image
            Get
                Return m_Image
            End Get
            Set(value As Image)
                m_Image = value
                DirectCast(HostControl, Button).Image = value
            End Set
        End Property

        Public Property Checked As Boolean
            Get
                Return m_Checked
            End Get
            Set(value As Boolean)
                ' A checked button is shown here only in bold type, whereas DotNetBar draws it in
                ' its checked, pressed state.
                m_Checked = value
                HostControl.Font = New Font(HostControl.Font, If(value, FontStyle.Bold, FontStyle.Regular))
            End Set
        End Property

        Protected Overrides Function CreateHostControl() As Control
            Dim b As New Button With {.AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink, .TextImageRelation = TextImageRelation.ImageBeforeText}
            AddHandler b.Click, Sub() PerformClick()
            Return b
        End Function

        ''' <summary>A button with sub-items opens them as a menu; any other raises Click.</summary>
        Public Overrides Sub PerformClick()
            If Not Enabled Then Return
            ' AutoExpandOnClick is not consulted, so a button with sub-items always opens the menu
            ' and never raises its own Click. In DotNetBar, with AutoExpandOnClick off, only the
            ' expand part shows the sub-items and a click elsewhere raises Click.
            If SubItems.Count = 0 Then
                RaiseClick()
                Return
            End If
            Dim menu As New ContextMenuStrip()
            For Each item As BaseItem In SubItems
                Dim entry As BaseItem = item
                menu.Items.Add(entry.Text, Nothing, Sub() entry.PerformClick())
            Next
            menu.Show(HostControl, New Point(0, HostControl.Height))
        End Sub
    End Class

    Public Class CheckBoxItem
        Inherits BaseItem

        Public Event CheckedChanged As EventHandler

        Private m_Checked As Boolean
        Private m_Style As eCheckBoxStyle
        Private m_Control As CheckBox
        Private m_Radio As RadioButton

        ''' <summary>Radio-button items beside each other exclude each other, as radio buttons do.</summary>
        Public Property CheckBoxStyle As eCheckBoxStyle
            Get
                Return m_Style
            End Get
            Set(value As eCheckBoxStyle)
                m_Style = value
                m_Control.Visible = value = eCheckBoxStyle.CheckBox
                m_Radio.Visible = value = eCheckBoxStyle.RadioButton
            End Set
        End Property

        Public Property Checked As Boolean
            Get
                Return m_Checked
            End Get
            Set(value As Boolean)
                If m_Checked = value Then Return
                m_Checked = value
                m_Control.Checked = value
                m_Radio.Checked = value
                If value AndAlso m_Style = eCheckBoxStyle.RadioButton AndAlso Siblings IsNot Nothing Then UncheckSiblings(Siblings)
                RaiseEvent CheckedChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property CheckState As CheckState
            Get
                Return If(m_Checked, CheckState.Checked, CheckState.Unchecked)
            End Get
            Set(value As CheckState)
                Checked = value <> CheckState.Unchecked
            End Set
        End Property

        Protected Overrides Function CreateHostControl() As Control
            m_Control = New CheckBox With {.AutoSize = True}
            m_Radio = New RadioButton With {.AutoSize = True, .Visible = False}
            Dim host As New FlowLayoutPanel With {.AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink, .WrapContents = False, .Margin = New Padding(0)}
            host.Controls.Add(m_Control)
            host.Controls.Add(m_Radio)
            AddHandler host.TextChanged, Sub()
                                             m_Control.Text = host.Text
                                             m_Radio.Text = host.Text
                                         End Sub
            AddHandler m_Control.CheckedChanged, Sub() Checked = m_Control.Checked
            AddHandler m_Radio.CheckedChanged, Sub() Checked = m_Radio.Checked
            AddHandler m_Control.Click, Sub() RaiseClick()
            AddHandler m_Radio.Click, Sub() RaiseClick()
            Return host
        End Function

        ''' <summary>A radio item unchecks the radio items beside it when it is checked.</summary>
        Private Sub UncheckSiblings(siblings As IEnumerable(Of BaseItem))
            For Each item As BaseItem In siblings
                Dim other As CheckBoxItem = TryCast(item, CheckBoxItem)
                If other IsNot Nothing AndAlso other IsNot Me AndAlso other.m_Style = eCheckBoxStyle.RadioButton Then other.Checked = False
            Next
        End Sub
    End Class

    Public Class LabelItem
        Inherits BaseItem

        Public Property ImagePosition As eImagePosition
        Public Property PaddingLeft As Integer
        Public Property PaddingRight As Integer
        Public Property SingleLineColor As Color
        Public Property TextAlignment As StringAlignment
        Public Property WordWrap As Boolean

        Public Property Font As Font
            Get
                Return HostControl.Font
            End Get
            Set(value As Font)
                HostControl.Font = value
            End Set
        End Property

        Public Property Image As Image
            Get
                Return DirectCast(HostControl, Label).Image
            End Get
            Set(value As Image)
                DirectCast(HostControl, Label).Image = value
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return HostControl.Width
            End Get
            Set(value As Integer)
                DirectCast(HostControl, Label).AutoSize = False
                HostControl.Width = value
            End Set
        End Property

        Public Property Height As Integer
            Get
                Return HostControl.Height
            End Get
            Set(value As Integer)
                DirectCast(HostControl, Label).AutoSize = False
                HostControl.Height = value
            End Set
        End Property

        Protected Overrides Function CreateHostControl() As Control
            Return New Label With {.AutoSize = True, .TextAlign = ContentAlignment.MiddleLeft}
        End Function
    End Class

    Public Class ComboBoxItem
        Inherits BaseItem

        Public Event SelectedIndexChanged As EventHandler

        Public Property Caption As String
        Public Property ItemHeight As Integer

        Private ReadOnly Property Combo As ComboBox
            Get
                Return DirectCast(HostControl, ComboBox)
            End Get
        End Property

        Public ReadOnly Property Items As ComboBox.ObjectCollection
            Get
                Return Combo.Items
            End Get
        End Property

        Public Property SelectedIndex As Integer
            Get
                Return Combo.SelectedIndex
            End Get
            Set(value As Integer)
                Combo.SelectedIndex = value
            End Set
        End Property

        Public Property SelectedItem As Object
            Get
                Return Combo.SelectedItem
            End Get
            Set(value As Object)
                Combo.SelectedItem = value
            End Set
        End Property

        Public Property ComboWidth As Integer
            Get
                Return Combo.Width
            End Get
            Set(value As Integer)
                Combo.Width = value
            End Set
        End Property

        Public Property DropDownHeight As Integer
            Get
                Return Combo.DropDownHeight
            End Get
            Set(value As Integer)
                Combo.DropDownHeight = value
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return Combo.Text
            End Get
            Set(value As String)
                Combo.Text = value
            End Set
        End Property

        ''' <summary>Choosing an item from the list is the item's Click.</summary>
        Protected Overrides Function CreateHostControl() As Control
            Dim c As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 120}
            AddHandler c.SelectedIndexChanged, Sub() RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
            AddHandler c.SelectionChangeCommitted, Sub() RaiseClick()
            Return c
        End Function
    End Class

    Public Class TextBoxItem
        Inherits BaseItem

        Public Property Caption As String
        Public ReadOnly Property TextBox As New TextBox()

        Public Property TextBoxWidth As Integer
            Get
                Return TextBox.Width
            End Get
            Set(value As Integer)
                TextBox.Width = value
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return TextBox.Text
            End Get
            Set(value As String)
                TextBox.Text = value
            End Set
        End Property

        Protected Overrides Function CreateHostControl() As Control
            Return TextBox
        End Function
    End Class

    Public Class ProgressBarItem
        Inherits BaseItem

        Public ReadOnly Property BackStyle As New ElementStyle()
        Public Property ChunkGradientAngle As Integer
        Public Property MenuVisibility As eMenuVisibility
        Public Property RecentlyUsed As Boolean

        Private ReadOnly Property Bar As ProgressBar
            Get
                Return DirectCast(HostControl, ProgressBar)
            End Get
        End Property

        Public Event ValueChanged As EventHandler

        ''' <summary>A value past either end of the bar stops at that end.</summary>
        Public Property Value As Integer
            Get
                Return Bar.Value
            End Get
            Set(value As Integer)
                Dim clamped As Integer = Math.Max(Bar.Minimum, Math.Min(Bar.Maximum, value))
                If clamped = Bar.Value Then Return
                Bar.Value = clamped
                RaiseEvent ValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property Maximum As Integer
            Get
                Return Bar.Maximum
            End Get
            Set(value As Integer)
                Bar.Maximum = value
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return Bar.Width
            End Get
            Set(value As Integer)
                Bar.Width = value
            End Set
        End Property

        Public Sub Refresh()
            Bar.Refresh()
        End Sub

        Protected Overrides Function CreateHostControl() As Control
            Return New ProgressBar With {.Width = 120, .Height = 16}
        End Function
    End Class

    ''' <summary>Keeps the value it is given; the track shows it within its range.</summary>
    Public Class SliderItem
        Inherits BaseItem

        Public Event ValueChanged As EventHandler

        Private m_Value As Integer
        Public Property LabelVisible As Boolean = True

        Private ReadOnly Property Track As TrackBar
            Get
                Return DirectCast(HostControl, TrackBar)
            End Get
        End Property

        Public Property Minimum As Integer
            Get
                Return Track.Minimum
            End Get
            Set(value As Integer)
                Track.Minimum = value
            End Set
        End Property

        Public Property Maximum As Integer
            Get
                Return Track.Maximum
            End Get
            Set(value As Integer)
                Track.Maximum = value
            End Set
        End Property

        Public Property Value As Integer
            Get
                Return m_Value
            End Get
            Set(value As Integer)
                If m_Value = value Then Return
                m_Value = value
                Track.Value = Math.Max(Track.Minimum, Math.Min(Track.Maximum, value))
                RaiseEvent ValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return Track.Width
            End Get
            Set(value As Integer)
                Track.Width = value
            End Set
        End Property

        Protected Overrides Function CreateHostControl() As Control
            Dim t As New TrackBar With {.Width = 120, .TickStyle = TickStyle.None, .AutoSize = False, .Height = 24}
            AddHandler t.Scroll, Sub() Value = t.Value
            Return t
        End Function
    End Class

    ''' <summary>Shows a control of the form's own among the items.</summary>
    Public Class ControlContainerItem
        Inherits BaseItem

        Private ReadOnly m_Host As New Panel With {.AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink}
        Private m_Inner As Control

        Public Property AllowItemResize As Boolean
        Public Property MenuVisibility As eMenuVisibility

        Public Property Control As Control
            Get
                Return m_Inner
            End Get
            Set(value As Control)
                m_Inner = value
                m_Host.Controls.Clear()
                If value IsNot Nothing Then
                    value.Location = Point.Empty
                    m_Host.Controls.Add(value)
                End If
            End Set
        End Property

        Protected Overrides Function CreateHostControl() As Control
            Return m_Host
        End Function
    End Class

    ''' <summary>Quick access toolbar customisation: nothing to show.</summary>
    Public Class QatCustomizeItem
        Inherits BaseItem

        ''' <summary>
        ''' Nothing is shown here, whereas in DotNetBar this item shows the quick access toolbar's
        ''' customize button and its menu.
        ''' </summary>
        Protected Overrides Function CreateHostControl() As Control
            Return New Panel With {.Size = Size.Empty, .Visible = False}
        End Function
    End Class
End Namespace

Namespace DevComponents.Editors
    ''' <summary>An entry of a ComboBoxItem: the list shows its Text.</summary>
    Public Class ComboItem
        Inherits System.ComponentModel.Component

        Public Property Text As String
        Public Property BackColor As Color
        Public Property ForeColor As Color

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class
End Namespace

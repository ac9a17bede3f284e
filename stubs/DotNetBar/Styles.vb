' Stand-in for DevComponents DotNetBar: the enumerations, style objects and event arguments that
' autoEPG names. Properties that only style the look are kept and do nothing more.
Namespace DevComponents.DotNetBar

    Public Enum eCornerType
        [Default]
        Square
        Rounded
    End Enum

    Public Enum eOrientation
        Horizontal
        Vertical
    End Enum

    Public Enum eButtonStyle
        [Default]
        ImageAndText
        TextOnlyAlways
    End Enum

    Public Enum eDotNetBarStyle
        Office2007
        Office2010
        Windows7
        StyleManagerControlled
    End Enum

    Public Enum eItemAlignment
        Near
        Center
        Far
    End Enum

    Public Enum eHorizontalItemsAlignment
        Left
        Center
        Right
    End Enum

    Public Enum eCheckBoxStyle
        CheckBox
        RadioButton
    End Enum

    Public Enum eStyleBorderType
        None
        Solid
    End Enum

    Public Enum eMenuVisibility
        VisibleAlways
        VisibleIfRecentlyUsed
    End Enum

    Public Enum eImagePosition
        Left
        Top
        Right
        Bottom
    End Enum

    Public Enum eStyleTextAlignment
        Near
        Center
        Far
    End Enum

    Public Enum eStyle
        Office2007Blue
        Office2007Silver
        Office2007Black
        Office2007VistaGlass
        Office2010Silver
        Office2010Blue
        Office2010Black
        Windows7Blue
    End Enum

    Public Enum eRibbonTabGroupColor
        [Default]
        Green
    End Enum

    Public Enum eButtonColor
        [Default]
        Orange
        OrangeWithBackground
        BlueWithBackground
        BlueOrb
    End Enum

    ''' <summary>Each shortcut is the key combination that clicks its button.</summary>
    Public Enum eShortcut
        None = 0
        CtrlI = Keys.Control Or Keys.I
        CtrlN = Keys.Control Or Keys.N
        CtrlS = Keys.Control Or Keys.S
    End Enum

    Public Enum eGrabHandleStyle
        None
        ResizeHandle
    End Enum

    Public Enum eBarType
        Toolbar
        StatusBar
    End Enum

    Public Class ElementStyle
        Public Property [Class] As String = ""
        Public Property CornerType As eCornerType
        Public Property BackColor As Color
        Public Property BackColor2 As Color
        Public Property BackColorGradientAngle As Integer
        Public Property BorderBottom As eStyleBorderType
        Public Property BorderBottomWidth As Integer
        Public Property BorderLeft As eStyleBorderType
        Public Property BorderLeftWidth As Integer
        Public Property BorderRight As eStyleBorderType
        Public Property BorderRightWidth As Integer
        Public Property BorderTop As eStyleBorderType
        Public Property BorderTopWidth As Integer
        Public Property BorderColor As Color
        Public Property TextAlignment As eStyleTextAlignment
        Public Property TextColor As Color
        Public Property TextLineAlignment As eStyleTextAlignment
    End Class

    Public Class RibbonPopupCloseEventArgs
        Inherits EventArgs
    End Class

    Public Class MarkupLinkClickEventArgs
        Inherits EventArgs
    End Class

    Public Class ColorPreviewEventArgs
        Inherits EventArgs
        Public Property Color As Color
    End Class

    Public Interface ICommandSource
        Property CommandParameter As Object
    End Interface

    ''' <summary>Applies a style by colouring every open ribbon form.</summary>
    Public Class StyleManager
        Inherits Component

        Private m_Style As eStyle

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        ''' <summary>
        ''' Setting the style only stores it in this stub. In DotNetBar setting it restyles the
        ''' application's controls at once; here only a call to ChangeStyle changes anything, by
        ''' colouring the open ribbon forms.
        ''' </summary>
        Public Property ManagerStyle As eStyle
            Get
                Return m_Style
            End Get
            Set(value As eStyle)
                m_Style = value
            End Set
        End Property

        Public Shared Sub ChangeStyle(style As eStyle, baseColor As Color)
            For Each f As Form In Application.OpenForms
                If TypeOf f Is Office2007RibbonForm Then Paint(f, BaseColorOf(style), baseColor)
            Next
        End Sub

        Friend Shared Function BaseColorOf(style As eStyle) As Color
            Select Case style
                Case eStyle.Office2010Silver, eStyle.Office2007Silver : Return Color.FromArgb(208, 212, 221)
                Case eStyle.Office2010Black, eStyle.Office2007Black : Return Color.FromArgb(83, 83, 83)
                Case eStyle.Windows7Blue : Return Color.FromArgb(223, 233, 245)
                Case Else : Return Color.FromArgb(175, 201, 235)
            End Select
        End Function

        ''' <summary>The form takes the style colour blended half with the given one; its ribbon panels a lighter shade of it.</summary>
        Friend Shared Sub Paint(target As Control, styleColor As Color, blend As Color)
            Dim back As Color = Color.FromArgb((CInt(styleColor.R) + blend.R) \ 2, (CInt(styleColor.G) + blend.G) \ 2, (CInt(styleColor.B) + blend.B) \ 2)
            target.BackColor = back
            For Each panel As RibbonPanel In RibbonControl.PanelsOf(target)
                panel.BackColor = ControlPaint.Light(back)
            Next
        End Sub
    End Class

    Public NotInheritable Class RibbonPredefinedColorSchemes
        Private Sub New()
        End Sub

        Public Shared Sub ChangeOffice2007ColorTable(target As Control, scheme As Rendering.eOffice2007ColorScheme, color As Color)
            StyleManager.Paint(target, Rendering.SchemeColor(scheme), color)
        End Sub
    End Class
End Namespace

Namespace DevComponents.DotNetBar.Rendering
    Public Enum eOffice2007ColorScheme
        Blue
        Black
        Silver
        VistaGlass
    End Enum

    Friend Module Schemes
        Friend Function SchemeColor(scheme As eOffice2007ColorScheme) As Color
            Select Case scheme
                Case eOffice2007ColorScheme.Black : Return StyleManager.BaseColorOf(eStyle.Office2007Black)
                Case eOffice2007ColorScheme.Silver : Return StyleManager.BaseColorOf(eStyle.Office2007Silver)
                Case Else : Return StyleManager.BaseColorOf(eStyle.Office2007Blue)
            End Select
        End Function
    End Module
End Namespace

' Stand-in for the MetroFramework UI library (not served by any registry): each Metro control is
' the matching Windows Forms control, with the style properties that the project's designers set.
Imports System.ComponentModel

Namespace MetroFramework

    Public Enum MetroColorStyle
        [Default]
        Black
        White
        Silver
        Blue
        Green
        Lime
        Teal
        Orange
        Brown
        Pink
        Magenta
        Purple
        Red
        Yellow
    End Enum

    Public Enum MetroThemeStyle
        [Default]
        Light
        Dark
    End Enum

    Public Enum MetroTileTextSize
        Small
        Medium
        Tall
    End Enum

    Public Enum MetroTileTextWeight
        Light
        Regular
        Bold
    End Enum

    Public Enum MetroTextBoxSize
        Small
        Medium
        Tall
    End Enum

    Public Enum MetroButtonSize
        Small
        Medium
        Tall
    End Enum

    Public Enum MetroComboBoxSize
        Small
        Medium
        Tall
    End Enum

    Public Enum MetroLabelSize
        Small
        Medium
        Tall
    End Enum

    Public NotInheritable Class MetroMessageBox
        Public Shared Function Show(owner As IWin32Window, message As String) As DialogResult
            Return MessageBox.Show(owner, message)
        End Function
        Public Shared Function Show(owner As IWin32Window, message As String, title As String) As DialogResult
            Return MessageBox.Show(owner, message, title)
        End Function
        Public Shared Function Show(owner As IWin32Window, message As String, title As String, buttons As MessageBoxButtons) As DialogResult
            Return MessageBox.Show(owner, message, title, buttons)
        End Function
        Public Shared Function Show(owner As IWin32Window, message As String, title As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
            Return MessageBox.Show(owner, message, title, buttons, icon)
        End Function
        Public Shared Function Show(owner As IWin32Window, message As String, title As String, buttons As MessageBoxButtons, icon As MessageBoxIcon, defaultButton As MessageBoxDefaultButton) As DialogResult
            Return MessageBox.Show(owner, message, title, buttons, icon, defaultButton)
        End Function
    End Class

End Namespace

Namespace MetroFramework.Components

    ''' <summary>Holds the colour style and theme that the owner form and its Metro controls share.</summary>
    Public Class MetroStyleManager
        Inherits Component
        Implements ISupportInitialize

        Public Property Owner As ContainerControl
        Public Property Style As MetroColorStyle = MetroColorStyle.Blue
        Public Property Theme As MetroThemeStyle = MetroThemeStyle.Light

        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace MetroFramework.Forms

    Public Enum MetroFormShadowType
        None
        Flat
        DropShadow
        SystemShadow
        AeroShadow
    End Enum

    Public Class MetroForm
        Inherits Form
        Private _manager As MetroFramework.Components.MetroStyleManager
        Public Property Style As MetroColorStyle = MetroColorStyle.Blue
        Public Property Theme As MetroThemeStyle = MetroThemeStyle.Light
        Public Property ShadowType As MetroFormShadowType
        Public Property Resizable As Boolean = True
        Public Property Movable As Boolean = True
        Public Property DisplayHeader As Boolean = True
        Public Property StyleManager As MetroFramework.Components.MetroStyleManager
            Get
                Return _manager
            End Get
            Set(value As MetroFramework.Components.MetroStyleManager)
                _manager = value
                If value IsNot Nothing Then
                    Style = value.Style
                    Theme = value.Theme
                End If
            End Set
        End Property
    End Class

End Namespace

Namespace MetroFramework.Controls

    ''' <summary>The button that a MetroTextBox can show at its right end.</summary>
    Public Class MetroTextButton
        Inherits Button
        Public Property Image2 As Image
        Public Property Style As MetroColorStyle
        Public Property Theme As MetroThemeStyle
        Public Property UseSelectable As Boolean
    End Class

    Public Class MetroButton
        Inherits Button
        Public Property Style As MetroColorStyle
        Public Property Theme As MetroThemeStyle
        Public Property FontSize As MetroButtonSize = MetroButtonSize.Small
        Public Property UseCustomBackColor As Boolean
        Public Property UseCustomForeColor As Boolean
        Public Property UseSelectable As Boolean
        Public Property UseStyleColors As Boolean
        Public Property Highlight As Boolean
    End Class

    Public Class MetroLabel
        Inherits Label
        Public Property Style As MetroColorStyle
        Public Property Theme As MetroThemeStyle
        Public Property FontSize As MetroLabelSize = MetroLabelSize.Medium
        Public Property UseCustomBackColor As Boolean
        Public Property UseCustomForeColor As Boolean
        Public Property UseStyleColors As Boolean
    End Class

    Public Class MetroTextBox
        Inherits TextBox
        Public ReadOnly Property CustomButton As New MetroTextButton
        Public Property Style As MetroColorStyle
        Public Property Theme As MetroThemeStyle
        Public Property FontSize As MetroTextBoxSize = MetroTextBoxSize.Small
        Public Property PromptText As String = ""
        Public Property WaterMark As String = ""
        Public Property WaterMarkColor As Color
        Public Property WaterMarkFont As Font
        Public Property UseSelectable As Boolean
        Public Property UseCustomBackColor As Boolean
        Public Property UseCustomForeColor As Boolean
    End Class

    Public Class MetroComboBox
        Inherits ComboBox
        Public Property Style As MetroColorStyle
        Public Property Theme As MetroThemeStyle
        Public Property FontSize As MetroComboBoxSize = MetroComboBoxSize.Medium
        Public Property UseSelectable As Boolean
    End Class

    Public Class MetroCheckBox
        Inherits CheckBox
        Public Property Style As MetroColorStyle
        Public Property Theme As MetroThemeStyle
        Public Property UseSelectable As Boolean
    End Class

    Public Class MetroPanel
        Inherits Panel
        Public Property Style As MetroColorStyle
        Public Property Theme As MetroThemeStyle
        Public Property HorizontalScrollbarBarColor As Boolean
        Public Property HorizontalScrollbarHighlightOnWheel As Boolean
        Public Property HorizontalScrollbarSize As Integer
        Public Property VerticalScrollbarBarColor As Boolean
        Public Property VerticalScrollbarHighlightOnWheel As Boolean
        Public Property VerticalScrollbarSize As Integer
        Public Property UseCustomBackColor As Boolean
    End Class

    Public Class MetroTabControl
        Inherits TabControl
        Public Property Style As MetroColorStyle
        Public Property Theme As MetroThemeStyle
        Public Property UseSelectable As Boolean
        Public Property StyleManager As MetroFramework.Components.MetroStyleManager
    End Class

    Public Class MetroTabPage
        Inherits TabPage
        Public Property Style As MetroColorStyle
        Public Property Theme As MetroThemeStyle
        Public Property HorizontalScrollbarBarColor As Boolean
        Public Property HorizontalScrollbarHighlightOnWheel As Boolean
        Public Property HorizontalScrollbarSize As Integer
        Public Property VerticalScrollbarBarColor As Boolean
        Public Property VerticalScrollbarHighlightOnWheel As Boolean
        Public Property VerticalScrollbarSize As Integer
    End Class

    Public Class MetroTile
        Inherits Button
        Public Property Style As MetroColorStyle
        Public Property Theme As MetroThemeStyle
        Public Property TileTextFontSize As MetroTileTextSize = MetroTileTextSize.Medium
        Public Property TileTextFontWeight As MetroTileTextWeight = MetroTileTextWeight.Light
        Public Property PaintTileCount As Boolean = True
        Public Property UseStyleColors As Boolean
        Public Property UseSelectable As Boolean
        Public Property ActiveControl As Control
    End Class

    Public Class MetroTrackBar
        Inherits TrackBar
        Public Property Style As MetroColorStyle
        Public Property Theme As MetroThemeStyle
        Public Property UseSelectable As Boolean
        ' Like MetroTrackBar: a transparent back colour is allowed and Scroll carries ScrollEventArgs.
        Public Shadows Event Scroll As ScrollEventHandler
        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        End Sub
        Protected Overrides Sub OnScroll(e As EventArgs)
            MyBase.OnScroll(e)
            RaiseEvent Scroll(Me, New ScrollEventArgs(ScrollEventType.ThumbPosition, Value))
        End Sub
    End Class

    Public Class MetroProgressBar
        Inherits ProgressBar
        Public Property Theme As MetroThemeStyle
    End Class

    ''' <summary>A round busy indicator: a progress bar that runs as a marquee when it has no value.</summary>
    Public Class MetroProgressSpinner
        Inherits ProgressBar
        Public Property Speed As Single = 1
        Public Property Theme As MetroThemeStyle
        Public Property UseSelectable As Boolean
    End Class

    Public Class MetroContextMenu
        Inherits ContextMenuStrip
        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class MetroGrid
        Inherits DataGridView
        Public Property Style As MetroColorStyle
        Public Property Theme As MetroThemeStyle
        Public Property UseCustomBackColor As Boolean
        Public Property UseCustomForeColor As Boolean
        Public Property UseStyleColors As Boolean
        Public Property HighLightPercentage As Single = 1
    End Class

End Namespace

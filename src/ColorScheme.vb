' Supplies a fixed palette to the WinForms professional renderer: each property overrides a
' ProfessionalColorTable color that ToolStripProfessionalRenderer reads when painting menus,
' toolbars, buttons, margins and separators. None of it takes effect until an instance is passed
' to a ToolStripProfessionalRenderer and that renderer is assigned to a strip or to
' ToolStripManager.Renderer. Most getters return a fixed RGB triple, and several triples are
' shared across related properties so the pieces blend. A few overrides return the base value and
' so keep the default table's colors.
Option Strict On
Option Explicit On

Imports System.Windows.Forms

Public Class ColorScheme : Inherits ProfessionalColorTable

    ''' <summary>
    ''' The checked-button Begin, Middle and End share one value, so a checked button gets a flat
    ''' fill rather than a visible gradient. The same triple is reused for selected buttons and
    ''' selected menu items, so a checked button and a hovered one look alike.
    ''' </summary>
    Public Overrides ReadOnly Property ButtonCheckedGradientBegin() As System.Drawing.Color
        Get
            Return Color.FromArgb(193, 210, 238)
        End Get
    End Property

    Public Overrides ReadOnly Property ButtonCheckedGradientEnd() As System.Drawing.Color
        Get
            Return Color.FromArgb(193, 210, 238)
        End Get
    End Property

    Public Overrides ReadOnly Property ButtonCheckedGradientMiddle() As System.Drawing.Color
        Get
            Return Color.FromArgb(193, 210, 238)
        End Get
    End Property

    ''' <summary>
    ''' The pressed border repeats the triple used by MenuItemBorder, CheckPressedBackground and
    ''' CheckSelectedBackground, which ties pressed buttons, menu highlights and check boxes to one
    ''' accent; change them together to keep that match.
    ''' </summary>
    Public Overrides ReadOnly Property ButtonPressedBorder() As System.Drawing.Color
        Get
            Return Color.FromArgb(49, 106, 197)
        End Get
    End Property

    ''' <summary>
    ''' All three pressed stops are equal, so pressing also gives a flat fill, with its own value
    ''' distinct from the checked and selected fill.
    ''' </summary>
    Public Overrides ReadOnly Property ButtonPressedGradientBegin() As System.Drawing.Color
        Get
            Return Color.FromArgb(152, 181, 226)
        End Get
    End Property

    Public Overrides ReadOnly Property ButtonPressedGradientEnd() As System.Drawing.Color
        Get
            Return Color.FromArgb(152, 181, 226)
        End Get
    End Property

    Public Overrides ReadOnly Property ButtonPressedGradientMiddle() As System.Drawing.Color
        Get
            Return Color.FromArgb(152, 181, 226)
        End Get
    End Property

    ''' <summary>
    ''' Returns the base value, so the selected-button border keeps whatever the default table
    ''' provides.
    ''' </summary>
    Public Overrides ReadOnly Property ButtonSelectedBorder() As System.Drawing.Color
        Get
            Return MyBase.ButtonSelectedBorder
        End Get
    End Property

    Public Overrides ReadOnly Property ButtonSelectedGradientBegin() As System.Drawing.Color
        Get
            Return Color.FromArgb(193, 210, 238)
        End Get
    End Property

    Public Overrides ReadOnly Property ButtonSelectedGradientEnd() As System.Drawing.Color
        Get
            Return Color.FromArgb(193, 210, 238)
        End Get
    End Property

    Public Overrides ReadOnly Property ButtonSelectedGradientMiddle() As System.Drawing.Color
        Get
            Return Color.FromArgb(193, 210, 238)
        End Get
    End Property

    ''' <summary>
    ''' Background behind a check mark; the pressed and selected states switch to the accent triple.
    ''' </summary>
    Public Overrides ReadOnly Property CheckBackground() As System.Drawing.Color
        Get
            Return Color.FromArgb(225, 230, 232)
        End Get
    End Property

    Public Overrides ReadOnly Property CheckPressedBackground() As System.Drawing.Color
        Get
            Return Color.FromArgb(49, 106, 197)
        End Get
    End Property

    Public Overrides ReadOnly Property CheckSelectedBackground() As System.Drawing.Color
        Get
            Return Color.FromArgb(49, 106, 197)
        End Get
    End Property

    ''' <summary>
    ''' GripDark and GripLight are used as a pair for the grip dots; the light value is pure white,
    ''' as is SeparatorLight.
    ''' </summary>
    Public Overrides ReadOnly Property GripDark() As System.Drawing.Color
        Get
            Return Color.FromArgb(193, 190, 179)
        End Get
    End Property

    Public Overrides ReadOnly Property GripLight() As System.Drawing.Color
        Get
            Return Color.FromArgb(255, 255, 255)
        End Get
    End Property

    ''' <summary>
    ''' The image margin of drop-down menus uses three different stops, so unlike the button fills
    ''' it shows a real gradient.
    ''' </summary>
    Public Overrides ReadOnly Property ImageMarginGradientBegin() As System.Drawing.Color
        Get
            Return Color.FromArgb(254, 254, 251)
        End Get
    End Property

    Public Overrides ReadOnly Property ImageMarginGradientEnd() As System.Drawing.Color
        Get
            Return Color.FromArgb(189, 189, 163)
        End Get
    End Property

    Public Overrides ReadOnly Property ImageMarginGradientMiddle() As System.Drawing.Color
        Get
            Return Color.FromArgb(236, 231, 224)
        End Get
    End Property

    ''' <summary>
    ''' The revealed-margin stops are identical to ToolStripGradient Begin, Middle and End, so a
    ''' revealed image margin matches the toolbar background.
    ''' </summary>
    Public Overrides ReadOnly Property ImageMarginRevealedGradientBegin() As System.Drawing.Color
        Get
            Return Color.FromArgb(247, 246, 239)
        End Get
    End Property

    Public Overrides ReadOnly Property ImageMarginRevealedGradientEnd() As System.Drawing.Color
        Get
            Return Color.FromArgb(230, 227, 210)
        End Get
    End Property

    Public Overrides ReadOnly Property ImageMarginRevealedGradientMiddle() As System.Drawing.Color
        Get
            Return Color.FromArgb(242, 240, 228)
        End Get
    End Property

    Public Overrides ReadOnly Property MenuBorder() As System.Drawing.Color
        Get
            Return Color.FromArgb(138, 134, 122)
        End Get
    End Property

    Public Overrides ReadOnly Property MenuItemBorder() As System.Drawing.Color
        Get
            Return Color.FromArgb(49, 106, 197)
        End Get
    End Property

    ''' <summary>
    ''' The three pressed menu-item stops defer to the base table, so an open top-level menu item
    ''' keeps the default look.
    ''' </summary>
    Public Overrides ReadOnly Property MenuItemPressedGradientBegin() As System.Drawing.Color
        Get
            Return MyBase.MenuItemPressedGradientBegin
        End Get
    End Property

    Public Overrides ReadOnly Property MenuItemPressedGradientEnd() As System.Drawing.Color
        Get
            Return MyBase.MenuItemPressedGradientEnd
        End Get
    End Property

    Public Overrides ReadOnly Property MenuItemPressedGradientMiddle() As System.Drawing.Color
        Get
            Return MyBase.MenuItemPressedGradientMiddle
        End Get
    End Property

    ''' <summary>
    ''' MenuItemSelected fills highlighted drop-down items, while the Selected gradient pair colors
    ''' highlighted top-level items; all three use one value, so both look the same.
    ''' </summary>
    Public Overrides ReadOnly Property MenuItemSelected() As System.Drawing.Color
        Get
            Return Color.FromArgb(193, 210, 238)
        End Get
    End Property

    Public Overrides ReadOnly Property MenuItemSelectedGradientBegin() As System.Drawing.Color
        Get
            Return Color.FromArgb(193, 210, 238)
        End Get
    End Property

    Public Overrides ReadOnly Property MenuItemSelectedGradientEnd() As System.Drawing.Color
        Get
            Return Color.FromArgb(193, 210, 238)
        End Get
    End Property

    ''' <summary>
    ''' MenuStrip and RaftingContainer gradients use the same two values, so a menu strip and the
    ''' container around it run into each other without a seam.
    ''' </summary>
    Public Overrides ReadOnly Property MenuStripGradientBegin() As System.Drawing.Color
        Get
            Return Color.FromArgb(229, 229, 215)
        End Get
    End Property

    Public Overrides ReadOnly Property MenuStripGradientEnd() As System.Drawing.Color
        Get
            Return Color.FromArgb(244, 242, 232)
        End Get
    End Property

    ''' <summary>
    ''' The overflow button uses three different stops, so it stands out against the flat button
    ''' fills.
    ''' </summary>
    Public Overrides ReadOnly Property OverflowButtonGradientBegin() As System.Drawing.Color
        Get
            Return Color.FromArgb(243, 242, 240)
        End Get
    End Property

    Public Overrides ReadOnly Property OverflowButtonGradientEnd() As System.Drawing.Color
        Get
            Return Color.FromArgb(146, 146, 118)
        End Get
    End Property

    Public Overrides ReadOnly Property OverflowButtonGradientMiddle() As System.Drawing.Color
        Get
            Return Color.FromArgb(226, 225, 219)
        End Get
    End Property

    Public Overrides ReadOnly Property RaftingContainerGradientBegin() As System.Drawing.Color
        Get
            Return Color.FromArgb(229, 229, 215)
        End Get
    End Property

    Public Overrides ReadOnly Property RaftingContainerGradientEnd() As System.Drawing.Color
        Get
            Return Color.FromArgb(244, 242, 232)
        End Get
    End Property

    Public Overrides ReadOnly Property SeparatorDark() As System.Drawing.Color
        Get
            Return Color.FromArgb(197, 194, 184)
        End Get
    End Property

    Public Overrides ReadOnly Property SeparatorLight() As System.Drawing.Color
        Get
            Return Color.FromArgb(255, 255, 255)
        End Get
    End Property

    ''' <summary>
    ''' Border around the tool strip, separate from MenuBorder, which frames drop-down menus.
    ''' </summary>
    Public Overrides ReadOnly Property ToolStripBorder() As System.Drawing.Color
        Get
            Return Color.FromArgb(163, 163, 124)
        End Get
    End Property

    Public Overrides ReadOnly Property ToolStripDropDownBackground() As System.Drawing.Color
        Get
            Return Color.FromArgb(252, 252, 249)
        End Get
    End Property

    Public Overrides ReadOnly Property ToolStripGradientBegin() As System.Drawing.Color
        Get
            Return Color.FromArgb(247, 246, 239)
        End Get
    End Property

    Public Overrides ReadOnly Property ToolStripGradientEnd() As System.Drawing.Color
        Get
            Return Color.FromArgb(230, 227, 210)
        End Get
    End Property

    Public Overrides ReadOnly Property ToolStripGradientMiddle() As System.Drawing.Color
        Get
            Return Color.FromArgb(242, 240, 228)
        End Get
    End Property
End Class

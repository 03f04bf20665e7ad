' Stand-in for the Infragistics Windows Forms controls that the forms name: the members that they
' call, built on Windows Forms controls. UltraTabControl shows its tabs' pages as a TabControl's
' tabs; UltraGroupBox is a panel that takes its Appearance's colours.
Namespace Infragistics.Win
    Public Enum GradientStyle
        None = 0
    End Enum

    Public Enum BackHatchStyle
        None = 0
    End Enum

    Public Enum UIElementBorderStyle
        None = 0
    End Enum

    Public Class FontData
        Public Property BoldAsString As String
        Public Property SizeInPoints As Single
    End Class

    Public Class Appearance
        Public Property BackColor As Color = Color.Empty
        Public Property BackColor2 As Color
        Public Property BackGradientStyle As GradientStyle
        Public Property BackHatchStyle As BackHatchStyle
        Public Property BorderColor As Color
        Public Property BorderColor2 As Color
        Public Property ForeColor As Color = Color.Empty
        Public Property TextHAlignAsString As String
        Public ReadOnly Property FontData As New FontData
    End Class

    Public Class DefaultableInteger
        Public ReadOnly Value As Integer
        Public Sub New(ByVal value As Integer)
            Me.Value = value
        End Sub
    End Class
End Namespace

Namespace Infragistics.Win.Misc
    Public Enum GroupBoxBorderStyle
        None = 0
    End Enum

    Public Enum GroupBoxHeaderPosition
        LeftOutsideBorder = 0
    End Enum

    Public Class UltraGroupBox
        Inherits Panel
        Implements ComponentModel.ISupportInitialize
        Private _appearance As Appearance

        Public Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
        End Sub

        Public Property Appearance As Appearance
            Get
                Return _appearance
            End Get
            Set(ByVal value As Appearance)
                _appearance = value
                ' Colours are copied once, when an Appearance is assigned, so changing that
                ' Appearance's colours later does not recolour the panel here, unlike
                ' Infragistics, whose controls follow later changes to an assigned Appearance.
                If value.BackColor <> Color.Empty Then BackColor = value.BackColor
                If value.ForeColor <> Color.Empty Then ForeColor = value.ForeColor
            End Set
        End Property
        Public Shadows Property BorderStyle As GroupBoxBorderStyle
        Public Property HeaderAppearance As Appearance
        Public Property HeaderBorderStyle As UIElementBorderStyle
        Public Property HeaderPosition As GroupBoxHeaderPosition
    End Class
End Namespace

Namespace Infragistics.Win.UltraWinTabs
    Public Enum TabOrientation
        LeftTop = 0
    End Enum

    Public Enum TextOrientation
        Horizontal = 0
    End Enum
End Namespace

Namespace Infragistics.Win.UltraWinTabControl
    Public Enum ViewStyle
        Standard = 0
    End Enum

    Public Class UltraTabPageControl
        Inherits TabPage
    End Class

    Public Class UltraTabSharedControlsPage
        Inherits TabPage
    End Class

    Public Class UltraTab
        Public Property ActiveAppearance As Appearance
        Public Property Appearance As Appearance
        Public Property ClientAreaAppearance As Appearance
        Public Property TabPage As UltraTabPageControl
        Public Property Text As String
    End Class

    ''' <summary>
    ''' The tabs added here become the control's tab pages, in their order; pages that no tab
    ''' names, such as the shared controls page, are taken out.
    ''' </summary>
    Public Class UltraTabsCollection
        Inherits List(Of UltraTab)
        Private ReadOnly _owner As UltraTabControl

        Public Sub New(ByVal owner As UltraTabControl)
            _owner = owner
        End Sub

        ''' <summary>
        ''' Only this AddRange turns tabs into pages; tabs added or removed through the inherited
        ''' List methods never reach the TabControl here, unlike Infragistics, whose Tabs collection
        ''' updates the control on each change.
        ''' </summary>
        Public Shadows Sub AddRange(ByVal tabs As UltraTab())
            MyBase.AddRange(tabs)
            _owner.TabPages.Clear()
            For Each tab As UltraTab In Me
                tab.TabPage.Text = tab.Text
                _owner.TabPages.Add(tab.TabPage)
            Next
        End Sub
    End Class

    Public Class UltraTabControl
        Inherits TabControl
        Implements ComponentModel.ISupportInitialize

        Public Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
        End Sub

        Public Sub New()
            Tabs = New UltraTabsCollection(Me)
            ' The designer gives the tabs no text, so they get a fixed size to stay clickable.
            SizeMode = TabSizeMode.Fixed
            ItemSize = New Size(70, 24)
        End Sub

        Public ReadOnly Property Tabs As UltraTabsCollection
        ''' <summary>
        ''' These appearance, orientation and style properties are only stored, and nothing here
        ''' reads them, so setting them changes nothing on screen, unlike Infragistics, where they
        ''' set how the tabs are drawn.
        ''' </summary>
        Public Property ActiveTabAppearance As Appearance
        Public Shadows Property Appearance As Appearance
        Public Property ClientAreaAppearance As Appearance
        Public Property HotTrackAppearance As Appearance
        Public Property HotTrackCloseButtonAppearance As Appearance
        Public Property SelectedTabAppearance As Appearance
        Public Property TabHeaderAreaAppearance As Appearance
        Public Property SharedControlsPage As UltraTabSharedControlsPage
        Public Property SpaceAfterTabs As DefaultableInteger
        Public Property SpaceBeforeTabs As DefaultableInteger
        Public Property TabOrientation As UltraWinTabs.TabOrientation
        Public Property TextOrientation As UltraWinTabs.TextOrientation
        Public Property ViewStyle As ViewStyle
    End Class

    Public Class SelectedTabChangedEventArgs
        Inherits EventArgs
    End Class
End Namespace

Namespace Infragistics.Win.UltraWinDock
    Public Class BeforeDockChangeEventArgs
        Inherits EventArgs
    End Class
End Namespace

' Stand-in for the Ribbon control library (System.Windows.Forms.Ribbon and its tabs, panels and
' buttons) that MainFRM uses; no package registry serves it. Only the members that MainFRM calls
' are here. It docks at the top of its form and shows each tab as a page, each panel as a box with
' its caption under its items, and each button as a real button with its image. What only sets the
' look of the original is kept as a plain property.
Namespace Global.System.Windows.Forms

    Public Enum RibbonWindowMode
        InsideWindow
    End Enum

    Public Enum RibbonOrbStyle
        Office_2013
    End Enum

    Public Enum RibbonTheme
        Blue
    End Enum

    Public Enum RibbonElementSizeMode
        Large
    End Enum

    ''' <summary>
    ''' A list that hands each added element on to the control that shows it.
    ''' </summary>
    Public Class RibbonCollection(Of T)
        Inherits Collection(Of T)

        Private ReadOnly shown As Action(Of T)

        Public Sub New(ByVal shown As Action(Of T))
            Me.shown = shown
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As T)
            MyBase.InsertItem(index, item)
            shown(item)
        End Sub
    End Class

    Public Class Ribbon
        Inherits Control

        Private ReadOnly pages As New TabControl With {.Dock = DockStyle.Fill}

        Public Sub New()
            Dock = DockStyle.Top
            Controls.Add(pages)
        End Sub

        Public ReadOnly Property Tabs As New RibbonCollection(Of RibbonTab)(Sub(tab) pages.TabPages.Add(tab.Page))
        Public ReadOnly Property OrbDropDown As New RibbonOrbDropDown
        Public ReadOnly Property QuickAcessToolbar As New RibbonQuickAccessToolbar
        Public Property BorderMode As RibbonWindowMode
        Public Property CaptionBarVisible As Boolean
        Public Property Minimized As Boolean
        Public Property OrbImage As Image
        Public Property OrbStyle As RibbonOrbStyle
        Public Property OrbText As String
        Public Property OrbVisible As Boolean
        Public Property RibbonTabFont As Font
        Public Property TabsMargin As Padding
        Public Property ThemeColor As RibbonTheme
    End Class

    Public Class RibbonOrbDropDown
        Inherits Control

        Public Property BorderRoundness As Integer
    End Class

    Public Class RibbonQuickAccessToolbar
        Public Property Visible As Boolean
    End Class

    Public Class RibbonTab
        Friend ReadOnly Page As New TabPage
        Private ReadOnly strip As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .WrapContents = False}

        Public Sub New()
            Page.Controls.Add(strip)
        End Sub

        Public ReadOnly Property Panels As New RibbonCollection(Of RibbonPanel)(Sub(panel) strip.Controls.Add(panel.Box))
        Public Property Tag As Object

        Public Property Text As String
            Get
                Return Page.Text
            End Get
            Set(ByVal value As String)
                Page.Text = value
            End Set
        End Property
    End Class

    Public Class RibbonPanel
        Friend ReadOnly Box As New Panel With {.Size = New Size(150, 110), .BorderStyle = BorderStyle.FixedSingle}
        Private ReadOnly caption As New Label With {.Dock = DockStyle.Bottom, .TextAlign = ContentAlignment.MiddleCenter}
        Private ReadOnly buttons As New FlowLayoutPanel With {.Dock = DockStyle.Fill}

        Public Sub New()
            Box.Controls.Add(buttons)
            Box.Controls.Add(caption)
        End Sub

        Public ReadOnly Property Items As New RibbonCollection(Of RibbonItem)(Sub(item) buttons.Controls.Add(item.Button))
        Public Property ButtonMoreEnabled As Boolean
        Public Property ButtonMoreVisible As Boolean

        Public Property Text As String
            Get
                Return caption.Text
            End Get
            Set(ByVal value As String)
                caption.Text = value
            End Set
        End Property
    End Class

    Public Class RibbonItem
        Public Enum RibbonItemTextAlignment
            Far
        End Enum

        Friend ReadOnly Button As New Button With {.Size = New Size(60, 60), .FlatStyle = FlatStyle.Flat}
        Public Property TextAlignment As RibbonItemTextAlignment

        Public Property Text As String
            Get
                Return Button.Text
            End Get
            Set(ByVal value As String)
                Button.Text = value
            End Set
        End Property

        Public Property Image As Image
            Get
                Return Button.Image
            End Get
            Set(ByVal value As Image)
                Button.Image = value
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return Button.Enabled
            End Get
            Set(ByVal value As Boolean)
                Button.Enabled = value
            End Set
        End Property
    End Class

    Public Class RibbonButton
        Inherits RibbonItem

        ''' <summary>
        ''' Raised by a click on the button; a disabled button raises nothing.
        ''' </summary>
        Public Event Click As EventHandler

        Public Sub New()
            AddHandler Button.Click, Sub(sender, e) RaiseEvent Click(Me, e)
        End Sub

        Public Property SmallImage As Image
        Public Property MaxSizeMode As RibbonElementSizeMode
        Public Property MinSizeMode As RibbonElementSizeMode
    End Class
End Namespace

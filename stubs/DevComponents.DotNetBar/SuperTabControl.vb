' Stand-in for DevComponents.DotNetBar, which no package registry serves: a plain tab strip down the
' left edge with only the members that inCrypto's window calls, written from those callers.

Public Enum eTabStripAlignment
    Left
End Enum

Public Enum eSuperTabStyle
    Office2010BackstageBlue
End Enum

Public Class BaseItem
    Public Property Name As String
    Public Property Text As String
End Class

Public Class SuperTabItem
    Inherits BaseItem
    Public Property AttachedControl As Control
    Public Property GlobalItem As Boolean
    Public Property IsSelected As Boolean
End Class

Public Class SuperTabControlBox
    Inherits BaseItem
    Public ReadOnly Property CloseBox As New BaseItem
    Public ReadOnly Property MenuBox As New BaseItem
    Public ReadOnly Property SubItems As New List(Of BaseItem)
End Class

Public Class SuperTabControlPanel
    Inherits Panel
    Public Property TabItem As SuperTabItem

    Public Sub New()
        BackColor = Color.White
    End Sub
End Class

Public Class SuperTabStripSelectedTabChangedEventArgs
    Inherits EventArgs
End Class

''' <summary>
''' Shows one button per item of Tabs down its left edge; the selected item's AttachedControl fills the rest.
''' </summary>
Public Class SuperTabControl
    Inherits Control
    Implements System.ComponentModel.ISupportInitialize

    Private _selectedTabIndex As Integer = -1

    Public Event SelectedTabChanged As EventHandler(Of SuperTabStripSelectedTabChangedEventArgs)

    Public ReadOnly Property ControlBox As New SuperTabControlBox
    Public ReadOnly Property Tabs As New List(Of BaseItem)
    Public Property FixedTabSize As Size
    Public Property ReorderTabsEnabled As Boolean
    Public Property SelectedTabFont As Font
    Public Property TabFont As Font
    Public Property TabAlignment As eTabStripAlignment
    Public Property TabStyle As eSuperTabStyle

    ''' <summary>
    ''' Selecting another tab shows its panel, hides the others and raises SelectedTabChanged.
    ''' </summary>
    Public Property SelectedTabIndex As Integer
        Get
            Return _selectedTabIndex
        End Get
        Set(ByVal value As Integer)
            If value = _selectedTabIndex Then Return
            _selectedTabIndex = value
            For i As Integer = 0 To Tabs.Count - 1
                Dim item As SuperTabItem = Tabs(i)
                item.IsSelected = (i = value)
                item.AttachedControl.Visible = item.IsSelected
            Next
            RaiseEvent SelectedTabChanged(Me, New SuperTabStripSelectedTabChangedEventArgs())
        End Set
    End Property

    ''' <summary>
    ''' The panels fill what the tab strip leaves free.
    ''' </summary>
    Public Overrides ReadOnly Property DisplayRectangle As Rectangle
        Get
            Dim stripWidth As Integer = FixedTabSize.Width + 2
            Return New Rectangle(stripWidth, 0, Math.Max(0, Width - stripWidth), Height)
        End Get
    End Property

    Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        For i As Integer = 0 To Tabs.Count - 1
            Dim index As Integer = i
            Dim tab As New Button With {.Text = Tabs(i).Text, .Font = TabFont, .FlatStyle = FlatStyle.Flat,
                                        .Bounds = New Rectangle(New Point(0, i * FixedTabSize.Height), FixedTabSize)}
            AddHandler tab.Click, Sub() SelectedTabIndex = index
            Controls.Add(tab)
            ' Mono paints a ToolStrip with a transparent BackColor black, so a strip on a panel takes the panel's colour.
            Dim panel As Control = CType(Tabs(i), SuperTabItem).AttachedControl
            For Each strip As ToolStrip In panel.Controls.OfType(Of ToolStrip)()
                If strip.BackColor = Color.Transparent Then strip.BackColor = panel.BackColor
            Next
        Next
        Dim selected As Integer = _selectedTabIndex
        _selectedTabIndex = -1
        SelectedTabIndex = selected
    End Sub
End Class

Public Class MessageBoxEx
    Public Shared Function Show(ByVal text As String) As DialogResult
        Return MessageBox.Show(text)
    End Function
End Class

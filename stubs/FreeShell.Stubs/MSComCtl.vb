' Stand-in for the MSCOMCTL.OCX ActiveX controls (ListView, Toolbar, StatusBar, ImageList) and their
' mscomctl types. There is no COM here, and Mono's AxHost creates no control, so each one is a
' Windows Forms control that hands the work to the Windows Forms control of the same kind. Only the
' members that FreeShell calls are here; indexes are 1-based, as in MSCOMCTL.
Imports System.ComponentModel

Namespace Axmscomctl
    ''' <summary>What the designer sets on each ActiveX control. OcxState carries nothing here.</summary>
    Public Class AxStandIn
        Inherits Control
        Implements ISupportInitialize

        Public Property OcxState As AxHost.State
        Public Property ContainingControl As ContainerControl

        ''' <summary>
        ''' BeginInit and EndInit do nothing here, so the OcxState the designer sets is never
        ''' applied. AxHost, by contrast, loads that state into its ActiveX control.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class AxListView
        Inherits AxStandIn

        Private ReadOnly List As New ListView
        Private mSorted As Boolean
        Private mSortKey As Short
        Private mSortOrder As mscomctl.ListSortOrderConstants

        Public Event ItemClick(ByVal sender As Object, ByVal e As ListViewEvents_ItemClickEvent)
        Public Event ColumnClick(ByVal sender As Object, ByVal e As ListViewEvents_ColumnClickEvent)
        Public Event BeforeLabelEdit(ByVal sender As Object, ByVal e As ListViewEvents_BeforeLabelEditEvent)

        Public Sub New()
            List.Dock = DockStyle.Fill
            List.View = View.Details
            List.FullRowSelect = True
            List.MultiSelect = False
            List.HideSelection = False
            Controls.Add(List)
            ListItems = New mscomctl.ListItems(List)
            ColumnHeaders = New mscomctl.ColumnHeaders(List)
            AddHandler List.ItemSelectionChanged,
                Sub(s, e) If e.IsSelected Then RaiseEvent ItemClick(Me, New ListViewEvents_ItemClickEvent(New mscomctl.ListItem(e.Item)))
            AddHandler List.ColumnClick,
                Sub(s, e) RaiseEvent ColumnClick(Me, New ListViewEvents_ColumnClickEvent(New mscomctl.ColumnHeader(e.Column + 1)))
            AddHandler List.BeforeLabelEdit,
                Sub(s, e)
                    Dim args As New ListViewEvents_BeforeLabelEditEvent
                    RaiseEvent BeforeLabelEdit(Me, args)
                    e.CancelEdit = args.cancel <> 0
                End Sub
        End Sub

        Public ReadOnly Property ListItems As mscomctl.ListItems
        Public ReadOnly Property ColumnHeaders As mscomctl.ColumnHeaders

        ''' <summary>The selected item; with none selected, the first item; Nothing for an empty list.</summary>
        Public ReadOnly Property SelectedItem As mscomctl.ListItem
            Get
                If List.SelectedItems.Count > 0 Then Return New mscomctl.ListItem(List.SelectedItems(0))
                If List.Items.Count > 0 Then Return New mscomctl.ListItem(List.Items(0))
                Return Nothing
            End Get
        End Property

        Public Property Sorted As Boolean
            Get
                Return mSorted
            End Get
            Set(ByVal value As Boolean)
                mSorted = value
                Sort()
            End Set
        End Property

        ''' <summary>The column to sort by, from 0.</summary>
        Public Property SortKey As Short
            Get
                Return mSortKey
            End Get
            Set(ByVal value As Short)
                mSortKey = value
                Sort()
            End Set
        End Property

        Public Property SortOrder As mscomctl.ListSortOrderConstants
            Get
                Return mSortOrder
            End Get
            Set(ByVal value As mscomctl.ListSortOrderConstants)
                mSortOrder = value
                Sort()
            End Set
        End Property

        ''' <summary>Puts the rows in the order of the sort column's text, so ListItems follows it.</summary>
        Private Sub Sort()
            If Not mSorted Then Return
            Dim rows As ListViewItem() = List.Items.Cast(Of ListViewItem)().OrderBy(
                Function(row) New mscomctl.ListItem(row).SubItems(mSortKey), StringComparer.CurrentCultureIgnoreCase).ToArray()
            If mSortOrder = mscomctl.ListSortOrderConstants.lvwDescending Then Array.Reverse(rows)
            List.Items.Clear()
            List.Items.AddRange(rows)
        End Sub
    End Class

    Public Class AxToolbar
        Inherits AxStandIn

        Private ReadOnly Bar As New ToolBar

        Public Event ButtonClick(ByVal sender As Object, ByVal e As IToolbarEvents_ButtonClickEvent)

        Public Sub New()
            Bar.Dock = DockStyle.Fill
            Bar.Appearance = ToolBarAppearance.Flat
            Controls.Add(Bar)
            Buttons = New mscomctl.Buttons(Bar)
            AddHandler Bar.ButtonClick,
                Sub(s, e) RaiseEvent ButtonClick(Me, New IToolbarEvents_ButtonClickEvent(New mscomctl.Button(e.Button)))
        End Sub

        Public ReadOnly Property Buttons As mscomctl.Buttons
    End Class

    Public Class AxStatusBar
        Inherits AxStandIn

        Public Sub New()
            Controls.Add(New StatusBar With {.Dock = DockStyle.Fill})
        End Sub
    End Class

    ''' <summary>An image list is not shown at run time.</summary>
    Public Class AxImageList
        Inherits AxStandIn

        Public Sub New()
            Visible = False
        End Sub
    End Class

    Public Class ListViewEvents_ItemClickEvent
        Public item As mscomctl.ListItem

        Public Sub New(ByVal item As mscomctl.ListItem)
            Me.item = item
        End Sub
    End Class

    Public Class ListViewEvents_ColumnClickEvent
        Public columnHeader As mscomctl.ColumnHeader

        Public Sub New(ByVal columnHeader As mscomctl.ColumnHeader)
            Me.columnHeader = columnHeader
        End Sub
    End Class

    Public Class ListViewEvents_BeforeLabelEditEvent
        Public cancel As Short
    End Class

    Public Class IToolbarEvents_ButtonClickEvent
        Public button As mscomctl.Button

        Public Sub New(ByVal button As mscomctl.Button)
            Me.button = button
        End Sub
    End Class
End Namespace

Namespace mscomctl
    Public Enum ListSortOrderConstants
        lvwAscending = 0
        lvwDescending = 1
    End Enum

    Public Enum ButtonStyleConstants
        tbrDefault = 0
        tbrSeparator = 3
    End Enum

    Public Class ListItems
        Private ReadOnly List As ListView

        Friend Sub New(ByVal list As ListView)
            Me.List = list
        End Sub

        Public Function Add() As ListItem
            Return New ListItem(List.Items.Add(""))
        End Function

        Public ReadOnly Property Item(ByVal index As Integer) As ListItem
            Get
                Return New ListItem(List.Items(index - 1))
            End Get
        End Property

        Public ReadOnly Property ControlDefault(ByVal index As Integer) As ListItem
            Get
                Return Item(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return List.Items.Count
            End Get
        End Property

        Public Sub Clear()
            List.Items.Clear()
        End Sub

        Public Sub Remove(ByVal index As Integer)
            List.Items.RemoveAt(index - 1)
        End Sub
    End Class

    Public Class ListItem
        Private ReadOnly Row As ListViewItem

        Friend Sub New(ByVal row As ListViewItem)
            Me.Row = row
        End Sub

        Public Property Text As String
            Get
                Return Row.Text
            End Get
            Set(ByVal value As String)
                Row.Text = value
            End Set
        End Property

        ''' <summary>Any column, also past the shown ones; an unset one reads as "".</summary>
        Public Property SubItems(ByVal index As Integer) As String
            Get
                If index < Row.SubItems.Count Then Return Row.SubItems(index).Text
                Return ""
            End Get
            Set(ByVal value As String)
                While Row.SubItems.Count <= index
                    Row.SubItems.Add("")
                End While
                Row.SubItems(index).Text = value
            End Set
        End Property

        Public ReadOnly Property Index As Integer
            Get
                Return Row.Index + 1
            End Get
        End Property

        Public Property Selected As Boolean
            Get
                Return Row.Selected
            End Get
            Set(ByVal value As Boolean)
                Row.Selected = value
            End Set
        End Property
    End Class

    Public Class ColumnHeaders
        Private ReadOnly List As ListView

        Friend Sub New(ByVal list As ListView)
            Me.List = list
        End Sub

        ''' <summary>
        ''' Index and Key are ignored, so each column is always appended and cannot be looked up by
        ''' key. MSCOMCTL's ColumnHeaders.Add inserts the column at Index and stores Key. The
        ''' returned header carries only the column's 1-based position.
        ''' </summary>
        Public Function Add(Optional ByVal Index As Object = Nothing, Optional ByVal Key As Object = Nothing,
                            Optional ByVal Text As String = "", Optional ByVal Width As Integer = 100) As ColumnHeader
            List.Columns.Add(Text, Width)
            Return New ColumnHeader(List.Columns.Count)
        End Function
    End Class

    Public Class ColumnHeader
        Public ReadOnly Property Index As Integer

        Public Sub New(ByVal index As Integer)
            Me.Index = index
        End Sub
    End Class

    Public Class Buttons
        Private ReadOnly Bar As ToolBar

        Friend Sub New(ByVal bar As ToolBar)
            Me.Bar = bar
        End Sub

        ''' <summary>
        ''' Index and Key are ignored, so each button is always appended to the end of the bar.
        ''' MSCOMCTL's Buttons.Add inserts the button at Index and keys it. Any Style other than
        ''' tbrSeparator gives a plain button, and this enum names only two of the toolbar's styles.
        ''' </summary>
        Public Function Add(Optional ByVal Index As Object = Nothing, Optional ByVal Key As Object = Nothing,
                            Optional ByVal Caption As String = "", Optional ByVal Style As ButtonStyleConstants = ButtonStyleConstants.tbrDefault) As Button
            Dim button As New ToolBarButton(Caption)
            If Style = ButtonStyleConstants.tbrSeparator Then button.Style = ToolBarButtonStyle.Separator
            Bar.Buttons.Add(button)
            Return New Button(button)
        End Function

        Public ReadOnly Property Item(ByVal index As Integer) As Button
            Get
                Return New Button(Bar.Buttons(index - 1))
            End Get
        End Property
    End Class

    Public Class Button
        Private ReadOnly ToolButton As ToolBarButton

        Friend Sub New(ByVal button As ToolBarButton)
            ToolButton = button
        End Sub

        Public Property Enabled As Boolean
            Get
                Return ToolButton.Enabled
            End Get
            Set(ByVal value As Boolean)
                ToolButton.Enabled = value
            End Set
        End Property

        Public ReadOnly Property Index As Integer
            Get
                Return ToolButton.Parent.Buttons.IndexOf(ToolButton) + 1
            End Get
        End Property
    End Class
End Namespace

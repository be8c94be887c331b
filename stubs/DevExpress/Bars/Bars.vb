' Stand-in for DevExpress XtraBars and XtraBars.Ribbon (bar items, ribbon, status bar), drawn with
' plain WinForms controls. Own code, written from the callers in src/.
Imports System.Collections.ObjectModel
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraBars

    ''' <summary>
    ''' Only Always and Never exist here, while DevExpress also has OnlyInCustomizing and
    ''' OnlyInRuntime.
    ''' </summary>
    Public Enum BarItemVisibility
        Always = 0
        Never = 1
    End Enum

    Public Enum BarItemLinkAlignment
        [Default] = 0
        Left = 1
        Right = 2
    End Enum

    ''' <summary>A list that takes AddRange and tells its owner when it changes.</summary>
    Partial Public Class BarCollection(Of T)
        Inherits Collection(Of T)
        Friend OnAdd As Action(Of T)
        Friend Notify As Action

        Public Sub AddRange(items As IEnumerable(Of T))
            For Each x In items
                Add(x)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            OnAdd?.Invoke(item)
            Notify?.Invoke()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            Notify?.Invoke()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Notify?.Invoke()
        End Sub
    End Class

    ''' <summary>A key combination that clicks a bar item.</summary>
    Partial Public Class BarShortcut
        ''' <summary>
        ''' Holds a single key, while a DevExpress BarShortcut can also take a second key for a
        ''' two-key chord.
        ''' </summary>
        Public ReadOnly Property Key As Keys
        Public Sub New(key As Keys)
            Me.Key = key
        End Sub
    End Class

    Partial Public Class ItemClickEventArgs
        Inherits EventArgs
        Public ReadOnly Property Item As BarItem
        Public ReadOnly Property Link As BarItemLink
        Public Sub New(item As BarItem, link As BarItemLink)
            Me.Item = item : Me.Link = link
        End Sub
    End Class

    Public Delegate Sub ItemClickEventHandler(sender As Object, e As ItemClickEventArgs)

    ''' <summary>A command of a ribbon or status bar; its links show it as buttons.</summary>
    Partial Public Class BarItem
        Inherits System.ComponentModel.Component

        Public Event ItemClick As ItemClickEventHandler
        Friend Event Changed As EventHandler
        Private mCaption As String = "", mEnabled As Boolean = True, mVis As BarItemVisibility
        Private mGlyph As Image, mLarge As Image

        Public Property Id As Integer
        Public Property Name As String
        Public Property ItemShortcut As BarShortcut
        Public Property Alignment As BarItemLinkAlignment

        Public Property Caption As String
            Get
                Return mCaption
            End Get
            Set(value As String)
                mCaption = value : OnChanged()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return mEnabled
            End Get
            Set(value As Boolean)
                mEnabled = value : OnChanged()
            End Set
        End Property

        Public Property Visibility As BarItemVisibility
            Get
                Return mVis
            End Get
            Set(value As BarItemVisibility)
                mVis = value : OnChanged()
            End Set
        End Property

        Public Property Glyph As Image
            Get
                Return mGlyph
            End Get
            Set(value As Image)
                mGlyph = value : OnChanged()
            End Set
        End Property

        Public Property LargeGlyph As Image
            Get
                Return mLarge
            End Get
            Set(value As Image)
                mLarge = value : OnChanged()
            End Set
        End Property

        Friend ReadOnly Property IsShown As Boolean
            Get
                Return mVis <> BarItemVisibility.Never
            End Get
        End Property

        ''' <summary>Raises ItemClick as a click on the item does (tests use it for hidden items too).</summary>
        Public Sub PerformClick()
            OnClick(Nothing)
        End Sub

        Friend Sub OnClick(link As BarItemLink)
            RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me, link))
        End Sub

        Protected Sub OnChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Keeps a view control up to date with this item until the control is disposed.</summary>
        Protected Sub Bind(c As Control, update As Action)
            update()
            Dim h As EventHandler = Sub(s, e) If Not c.IsDisposed Then update()
            AddHandler Changed, h
            AddHandler c.Disposed, Sub(s, e) RemoveHandler Changed, h
        End Sub

        ''' <summary>Makes the control that shows a link of this item: a large button on a ribbon
        ''' page, a small one on the status bar.</summary>
        Friend Overridable Function CreateView(link As BarItemLink, large As Boolean) As Control
            Dim b As New Button With {.FlatStyle = FlatStyle.Flat, .Tag = Me, .Margin = New Padding(1)}
            b.FlatAppearance.BorderSize = 0
            If large Then
                b.Size = New Size(78, 66)
                b.TextImageRelation = TextImageRelation.ImageAboveText
            Else
                b.AutoSize = True
                b.AutoSizeMode = AutoSizeMode.GrowAndShrink
                b.TextImageRelation = TextImageRelation.ImageBeforeText
            End If
            AddHandler b.Click, Sub(s, e) OnClick(link)
            Bind(b, Sub()
                        b.Text = Caption
                        b.Enabled = Enabled
                        b.Visible = IsShown
                        b.Image = If(large AndAlso LargeGlyph IsNot Nothing, LargeGlyph, Glyph)
                    End Sub)
            Return b
        End Function
    End Class

    Partial Public Class BarButtonItem
        Inherits BarItem
    End Class

    ''' <summary>A bar item that holds an editor (its Edit) and the editor's value.</summary>
    Partial Public Class BarEditItem
        Inherits BarItem

        Public Event EditValueChanged As EventHandler
        Private mValue As Object
        Public Property Edit As RepositoryItem
        Public Property Width As Integer = 100

        Public Property EditValue As Object
            Get
                Return mValue
            End Get
            Set(value As Object)
                If Object.Equals(mValue, value) Then Return
                mValue = value
                OnChanged()
                RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Friend Overrides Function CreateView(link As BarItemLink, large As Boolean) As Control
            Dim p As New FlowLayoutPanel With {.AutoSize = True, .WrapContents = False, .Margin = New Padding(0), .Tag = Me}
            Dim lbl As New Label With {.AutoSize = True, .Margin = New Padding(3, 4, 3, 0)}
            p.Controls.Add(lbl)
            Dim ed As DevExpress.XtraEditors.BaseEdit = If(Edit IsNot Nothing, Edit.CreateEditor(), New DevExpress.XtraEditors.TextEdit)
            ed.Size = New Size(Width, 21)
            p.Controls.Add(ed)
            AddHandler ed.EditValueChanged, Sub(s, e) EditValue = ed.EditValue
            Bind(p, Sub()
                        lbl.Text = Caption
                        p.Enabled = Enabled
                        p.Visible = IsShown
                        ed.EditValue = mValue
                    End Sub)
            Return p
        End Function
    End Class

    ''' <summary>One place where an item is shown (a ribbon group or the status bar).</summary>
    Partial Public Class BarItemLink
        Public ReadOnly Property Item As BarItem
        Public Property BeginGroup As Boolean
        Public Sub New(item As BarItem, beginGroup As Boolean)
            Me.Item = item : Me.BeginGroup = beginGroup
        End Sub
    End Class

    Partial Public Class BarItemLinkCollection
        Inherits BarCollection(Of BarItemLink)

        Public Overloads Function Add(item As BarItem) As BarItemLink
            Return Add(item, False)
        End Function

        Public Overloads Function Add(item As BarItem, beginGroup As Boolean) As BarItemLink
            Dim l As New BarItemLink(item, beginGroup)
            Add(l)
            Return l
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraBars.Ribbon

    Public Enum RibbonQuickAccessToolbarLocation
        [Default] = 0
        Above = 1
        Below = 2
        Hidden = 3
    End Enum

    Partial Public Class RibbonQuickAccessToolbar
        ''' <summary>
        ''' Stored only and never read here, so the customize item never appears.
        ''' </summary>
        Public Property ShowCustomizeItem As Boolean = True
    End Class

    ''' <summary>A group of item links on a ribbon page, shown as a row of buttons after its caption.</summary>
    Partial Public Class RibbonPageGroup
        Inherits System.ComponentModel.Component
        Friend Page As RibbonPage
        Private mText As String = "", mVisible As Boolean = True
        Public Property Name As String
        Public ReadOnly Property ItemLinks As New BarItemLinkCollection

        Public Sub New()
            ItemLinks.Notify = AddressOf Changed
        End Sub

        Public Property Text As String
            Get
                Return mText
            End Get
            Set(value As String)
                mText = value : Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(value As Boolean)
                mVisible = value : Changed()
            End Set
        End Property

        Private Sub Changed()
            If Page IsNot Nothing AndAlso Page.Ribbon IsNot Nothing Then Page.Ribbon.MarkDirty()
        End Sub

        Friend Function CreateView() As Control
            Dim p As New FlowLayoutPanel With {.AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink, .WrapContents = False,
                .BorderStyle = BorderStyle.FixedSingle, .Height = 70, .Tag = Me}
            p.Controls.Add(New Label With {.Text = mText, .Size = New Size(70, 66), .TextAlign = ContentAlignment.MiddleCenter, .ForeColor = Color.DimGray})
            For Each l In ItemLinks
                p.Controls.Add(l.Item.CreateView(l, True))
            Next
            Return p
        End Function
    End Class

    Partial Public Class RibbonPage
        Inherits System.ComponentModel.Component
        Friend Ribbon As RibbonControl
        Private mText As String = "", mVisible As Boolean = True
        Public Property Name As String
        Public ReadOnly Property Groups As New BarCollection(Of RibbonPageGroup)

        Public Sub New()
            Groups.OnAdd = Sub(g) g.Page = Me
            Groups.Notify = AddressOf Changed
        End Sub

        Public Property Text As String
            Get
                Return mText
            End Get
            Set(value As String)
                mText = value : Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(value As Boolean)
                mVisible = value : Changed()
            End Set
        End Property

        Private Sub Changed()
            If Ribbon IsNot Nothing Then Ribbon.MarkDirty()
        End Sub
    End Class

    ''' <summary>The ribbon: a tab per visible page, in it a row of visible groups and their item
    ''' buttons. A click raises the item's ItemClick; an item's shortcut works on the whole form.</summary>
    Partial Public Class RibbonControl
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Private ReadOnly tabs As New TabControl With {.Dock = DockStyle.Fill}
        Private mSelected As RibbonPage, mInit As Boolean, mPending As Boolean, mBuilding As Boolean
        Private mForm As Form

        Public ReadOnly Property Items As New BarCollection(Of BarItem)
        Public ReadOnly Property Pages As New BarCollection(Of RibbonPage)
        ''' <summary>
        ''' Stored only; the editors shown come from each BarEditItem's own Edit.
        ''' </summary>
        Public ReadOnly Property RepositoryItems As New BarCollection(Of RepositoryItem)
        ''' <summary>
        ''' Never shown here, while in DevExpress this item is the button that minimizes the ribbon.
        ''' </summary>
        Public ReadOnly Property ExpandCollapseItem As New BarButtonItem
        ''' <summary>
        ''' Toolbar, ApplicationButtonText, MaxItemId, ShowToolbarCustomizeItem and ToolbarLocation
        ''' are only stored and change nothing on screen, while the DevExpress ribbon draws its
        ''' application button and quick access toolbar from them.
        ''' </summary>
        Public ReadOnly Property Toolbar As New RibbonQuickAccessToolbar
        Public Property ApplicationButtonText As String
        Public Property MaxItemId As Integer
        Public Property ShowToolbarCustomizeItem As Boolean = True
        Public Property ToolbarLocation As RibbonQuickAccessToolbarLocation
        Public Property StatusBar As RibbonStatusBar

        Public Sub New()
            Dock = DockStyle.Top
            Height = 118
            Controls.Add(tabs)
            Pages.OnAdd = Sub(p) p.Ribbon = Me
            Pages.Notify = AddressOf MarkDirty
            AddHandler tabs.SelectedIndexChanged, Sub(s, e)
                                                      If Not mBuilding AndAlso tabs.SelectedTab IsNot Nothing Then mSelected = CType(tabs.SelectedTab.Tag, RibbonPage)
                                                  End Sub
        End Sub

        Public Property SelectedPage As RibbonPage
            Get
                Return mSelected
            End Get
            Set(value As RibbonPage)
                mSelected = value
                For Each tp As TabPage In tabs.TabPages
                    If tp.Tag Is value Then tabs.SelectedTab = tp
                Next
            End Set
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
            mInit = True
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            mInit = False
            MarkDirty()
        End Sub

        ''' <summary>Pages or groups changed: the tabs are built again once the current work is done.</summary>
        Friend Sub MarkDirty()
            If mInit OrElse mPending OrElse Not IsHandleCreated Then Return
            mPending = True
            BeginInvoke(New MethodInvoker(AddressOf Rebuild))
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            Rebuild()
        End Sub

        Private Sub Rebuild()
            mPending = False
            If IsDisposed Then Return
            mBuilding = True
            tabs.SuspendLayout()
            For Each tp In tabs.TabPages.Cast(Of TabPage).ToList()
                tp.Dispose()
            Next
            tabs.TabPages.Clear()
            For Each p In Pages
                If Not p.Visible Then Continue For
                Dim tp As New TabPage(p.Text) With {.Tag = p}
                Dim flow As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .WrapContents = False, .AutoScroll = True}
                For Each g In p.Groups
                    If g.Visible Then flow.Controls.Add(g.CreateView())
                Next
                tp.Controls.Add(flow)
                tabs.TabPages.Add(tp)
            Next
            tabs.ResumeLayout()
            mBuilding = False
            If mSelected Is Nothing OrElse Not mSelected.Visible Then
                If tabs.TabPages.Count > 0 Then mSelected = CType(tabs.TabPages(0).Tag, RibbonPage)
            End If
            SelectedPage = mSelected
        End Sub

        Protected Overrides Sub OnParentChanged(e As EventArgs)
            MyBase.OnParentChanged(e)
            Dim f = FindForm()
            If f Is Nothing OrElse f Is mForm Then Return
            If mForm IsNot Nothing Then RemoveHandler mForm.KeyDown, AddressOf FormKeyDown
            mForm = f
            f.KeyPreview = True
            AddHandler f.KeyDown, AddressOf FormKeyDown
        End Sub

        Private Sub FormKeyDown(sender As Object, e As KeyEventArgs)
            For Each it In Items
                If it.ItemShortcut IsNot Nothing AndAlso it.ItemShortcut.Key = e.KeyData AndAlso it.Enabled AndAlso it.IsShown Then
                    e.Handled = True
                    it.PerformClick()
                    Return
                End If
            Next
        End Sub
    End Class

    ''' <summary>The bar at the bottom of the form: its item links left, those aligned Right on the right.</summary>
    Partial Public Class RibbonStatusBar
        Inherits System.Windows.Forms.Control
        Private ReadOnly leftPanel As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .WrapContents = False}
        Private ReadOnly rightPanel As New FlowLayoutPanel With {.Dock = DockStyle.Right, .AutoSize = True, .WrapContents = False}
        Public ReadOnly Property ItemLinks As New BarItemLinkCollection
        ''' <summary>
        ''' Stored only and never read here, while DevExpress uses it to connect the status bar to
        ''' its ribbon; this bar builds its own buttons from ItemLinks.
        ''' </summary>
        Public Property Ribbon As RibbonControl

        Public Sub New()
            Dock = DockStyle.Bottom
            Height = 27
            Controls.Add(leftPanel)
            Controls.Add(rightPanel)
            ItemLinks.Notify = AddressOf Rebuild
        End Sub

        Private Sub Rebuild()
            For Each c In leftPanel.Controls.Cast(Of Control).Concat(rightPanel.Controls.Cast(Of Control)).ToList()
                c.Dispose()
            Next
            For Each l In ItemLinks
                Dim v = l.Item.CreateView(l, False)
                If l.Item.Alignment = BarItemLinkAlignment.Right Then rightPanel.Controls.Add(v) Else leftPanel.Controls.Add(v)
            Next
        End Sub
    End Class

End Namespace
